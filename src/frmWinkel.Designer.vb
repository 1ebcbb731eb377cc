<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWinkel
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWinkel))
        Me.btn_winkel_verwerfen = New System.Windows.Forms.Button()
        Me.btn_winkel_ok = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txt_mbc85_g1 = New System.Windows.Forms.TextBox()
        Me.nud_mbc85_g1 = New System.Windows.Forms.NumericUpDown()
        Me.txt_mbc85_g2 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g3 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g4 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g5 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g6 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g7 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g8 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g9 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g10 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g11 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g12 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g13 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g14 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g15 = New System.Windows.Forms.TextBox()
        Me.txt_mbc85_g16 = New System.Windows.Forms.TextBox()
        Me.nud_mbc85_g2 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g3 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g4 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g5 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g6 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g7 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g8 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g9 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g10 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g11 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g12 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g13 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g14 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g15 = New System.Windows.Forms.NumericUpDown()
        Me.nud_mbc85_g16 = New System.Windows.Forms.NumericUpDown()
        Me.btn_winkel_speichern = New System.Windows.Forms.Button()
        Me.lbl_mbc85_hinweis = New System.Windows.Forms.Label()
        Me.cb_mbc85_g1 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g6 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g8 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g9 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g10 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g11 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g12 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g13 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g14 = New System.Windows.Forms.CheckBox()
        Me.cb_mbc85_g15 = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mbc85_g16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_winkel_verwerfen
        '
        Me.btn_winkel_verwerfen.Location = New System.Drawing.Point(466, 402)
        Me.btn_winkel_verwerfen.Name = "btn_winkel_verwerfen"
        Me.btn_winkel_verwerfen.Size = New System.Drawing.Size(131, 28)
        Me.btn_winkel_verwerfen.TabIndex = 12
        Me.btn_winkel_verwerfen.Text = "Verwerfen"
        Me.btn_winkel_verwerfen.UseVisualStyleBackColor = True
        '
        'btn_winkel_ok
        '
        Me.btn_winkel_ok.Location = New System.Drawing.Point(625, 402)
        Me.btn_winkel_ok.Name = "btn_winkel_ok"
        Me.btn_winkel_ok.Size = New System.Drawing.Size(131, 28)
        Me.btn_winkel_ok.TabIndex = 11
        Me.btn_winkel_ok.Text = "Ok"
        Me.btn_winkel_ok.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.img_mbc_85_drehscheibe
        Me.PictureBox1.InitialImage = My.Resources.Resources.img_mbc_85_drehscheibe
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(782, 377)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'txt_mbc85_g1
        '
        Me.txt_mbc85_g1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g1.Location = New System.Drawing.Point(170, 191)
        Me.txt_mbc85_g1.Name = "txt_mbc85_g1"
        Me.txt_mbc85_g1.ReadOnly = True
        Me.txt_mbc85_g1.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g1.TabIndex = 14
        Me.txt_mbc85_g1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g1
        '
        Me.nud_mbc85_g1.Hexadecimal = True
        Me.nud_mbc85_g1.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nud_mbc85_g1.Location = New System.Drawing.Point(114, 191)
        Me.nud_mbc85_g1.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nud_mbc85_g1.Name = "nud_mbc85_g1"
        Me.nud_mbc85_g1.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g1.TabIndex = 15
        Me.nud_mbc85_g1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g2
        '
        Me.txt_mbc85_g2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g2.Location = New System.Drawing.Point(170, 144)
        Me.txt_mbc85_g2.Name = "txt_mbc85_g2"
        Me.txt_mbc85_g2.ReadOnly = True
        Me.txt_mbc85_g2.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g2.TabIndex = 32
        Me.txt_mbc85_g2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g3
        '
        Me.txt_mbc85_g3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g3.Location = New System.Drawing.Point(190, 110)
        Me.txt_mbc85_g3.Name = "txt_mbc85_g3"
        Me.txt_mbc85_g3.ReadOnly = True
        Me.txt_mbc85_g3.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g3.TabIndex = 33
        Me.txt_mbc85_g3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g4
        '
        Me.txt_mbc85_g4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g4.Location = New System.Drawing.Point(218, 74)
        Me.txt_mbc85_g4.Name = "txt_mbc85_g4"
        Me.txt_mbc85_g4.ReadOnly = True
        Me.txt_mbc85_g4.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g4.TabIndex = 34
        Me.txt_mbc85_g4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g5
        '
        Me.txt_mbc85_g5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g5.Location = New System.Drawing.Point(246, 45)
        Me.txt_mbc85_g5.Name = "txt_mbc85_g5"
        Me.txt_mbc85_g5.ReadOnly = True
        Me.txt_mbc85_g5.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g5.TabIndex = 35
        Me.txt_mbc85_g5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g6
        '
        Me.txt_mbc85_g6.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g6.Location = New System.Drawing.Point(390, 40)
        Me.txt_mbc85_g6.Name = "txt_mbc85_g6"
        Me.txt_mbc85_g6.ReadOnly = True
        Me.txt_mbc85_g6.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g6.TabIndex = 36
        Me.txt_mbc85_g6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g7
        '
        Me.txt_mbc85_g7.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g7.Location = New System.Drawing.Point(560, 111)
        Me.txt_mbc85_g7.Name = "txt_mbc85_g7"
        Me.txt_mbc85_g7.ReadOnly = True
        Me.txt_mbc85_g7.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g7.TabIndex = 37
        Me.txt_mbc85_g7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g8
        '
        Me.txt_mbc85_g8.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g8.Location = New System.Drawing.Point(583, 149)
        Me.txt_mbc85_g8.Name = "txt_mbc85_g8"
        Me.txt_mbc85_g8.ReadOnly = True
        Me.txt_mbc85_g8.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g8.TabIndex = 38
        Me.txt_mbc85_g8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g9
        '
        Me.txt_mbc85_g9.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g9.Location = New System.Drawing.Point(583, 193)
        Me.txt_mbc85_g9.Name = "txt_mbc85_g9"
        Me.txt_mbc85_g9.ReadOnly = True
        Me.txt_mbc85_g9.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g9.TabIndex = 39
        Me.txt_mbc85_g9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g10
        '
        Me.txt_mbc85_g10.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g10.Location = New System.Drawing.Point(583, 237)
        Me.txt_mbc85_g10.Name = "txt_mbc85_g10"
        Me.txt_mbc85_g10.ReadOnly = True
        Me.txt_mbc85_g10.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g10.TabIndex = 40
        Me.txt_mbc85_g10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g11
        '
        Me.txt_mbc85_g11.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g11.Location = New System.Drawing.Point(559, 279)
        Me.txt_mbc85_g11.Name = "txt_mbc85_g11"
        Me.txt_mbc85_g11.ReadOnly = True
        Me.txt_mbc85_g11.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g11.TabIndex = 41
        Me.txt_mbc85_g11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g12
        '
        Me.txt_mbc85_g12.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g12.Location = New System.Drawing.Point(527, 309)
        Me.txt_mbc85_g12.Name = "txt_mbc85_g12"
        Me.txt_mbc85_g12.ReadOnly = True
        Me.txt_mbc85_g12.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g12.TabIndex = 42
        Me.txt_mbc85_g12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g13
        '
        Me.txt_mbc85_g13.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g13.Location = New System.Drawing.Point(487, 339)
        Me.txt_mbc85_g13.Name = "txt_mbc85_g13"
        Me.txt_mbc85_g13.ReadOnly = True
        Me.txt_mbc85_g13.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g13.TabIndex = 43
        Me.txt_mbc85_g13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g14
        '
        Me.txt_mbc85_g14.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g14.Location = New System.Drawing.Point(314, 338)
        Me.txt_mbc85_g14.Name = "txt_mbc85_g14"
        Me.txt_mbc85_g14.ReadOnly = True
        Me.txt_mbc85_g14.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g14.TabIndex = 44
        Me.txt_mbc85_g14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g15
        '
        Me.txt_mbc85_g15.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g15.Location = New System.Drawing.Point(190, 279)
        Me.txt_mbc85_g15.Name = "txt_mbc85_g15"
        Me.txt_mbc85_g15.ReadOnly = True
        Me.txt_mbc85_g15.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g15.TabIndex = 45
        Me.txt_mbc85_g15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mbc85_g16
        '
        Me.txt_mbc85_g16.BackColor = System.Drawing.SystemColors.Window
        Me.txt_mbc85_g16.Location = New System.Drawing.Point(170, 239)
        Me.txt_mbc85_g16.Name = "txt_mbc85_g16"
        Me.txt_mbc85_g16.ReadOnly = True
        Me.txt_mbc85_g16.Size = New System.Drawing.Size(50, 20)
        Me.txt_mbc85_g16.TabIndex = 46
        Me.txt_mbc85_g16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g2
        '
        Me.nud_mbc85_g2.Hexadecimal = True
        Me.nud_mbc85_g2.Location = New System.Drawing.Point(114, 144)
        Me.nud_mbc85_g2.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g2.Name = "nud_mbc85_g2"
        Me.nud_mbc85_g2.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g2.TabIndex = 47
        Me.nud_mbc85_g2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g3
        '
        Me.nud_mbc85_g3.Hexadecimal = True
        Me.nud_mbc85_g3.Location = New System.Drawing.Point(134, 110)
        Me.nud_mbc85_g3.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g3.Name = "nud_mbc85_g3"
        Me.nud_mbc85_g3.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g3.TabIndex = 48
        Me.nud_mbc85_g3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g4
        '
        Me.nud_mbc85_g4.Hexadecimal = True
        Me.nud_mbc85_g4.Location = New System.Drawing.Point(162, 74)
        Me.nud_mbc85_g4.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g4.Name = "nud_mbc85_g4"
        Me.nud_mbc85_g4.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g4.TabIndex = 49
        Me.nud_mbc85_g4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g5
        '
        Me.nud_mbc85_g5.Hexadecimal = True
        Me.nud_mbc85_g5.Location = New System.Drawing.Point(190, 46)
        Me.nud_mbc85_g5.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g5.Name = "nud_mbc85_g5"
        Me.nud_mbc85_g5.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g5.TabIndex = 50
        Me.nud_mbc85_g5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g6
        '
        Me.nud_mbc85_g6.Hexadecimal = True
        Me.nud_mbc85_g6.Location = New System.Drawing.Point(334, 40)
        Me.nud_mbc85_g6.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g6.Name = "nud_mbc85_g6"
        Me.nud_mbc85_g6.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g6.TabIndex = 51
        Me.nud_mbc85_g6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g7
        '
        Me.nud_mbc85_g7.Hexadecimal = True
        Me.nud_mbc85_g7.Location = New System.Drawing.Point(504, 111)
        Me.nud_mbc85_g7.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g7.Name = "nud_mbc85_g7"
        Me.nud_mbc85_g7.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g7.TabIndex = 52
        Me.nud_mbc85_g7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g8
        '
        Me.nud_mbc85_g8.Hexadecimal = True
        Me.nud_mbc85_g8.Location = New System.Drawing.Point(528, 150)
        Me.nud_mbc85_g8.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g8.Name = "nud_mbc85_g8"
        Me.nud_mbc85_g8.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g8.TabIndex = 53
        Me.nud_mbc85_g8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g9
        '
        Me.nud_mbc85_g9.Hexadecimal = True
        Me.nud_mbc85_g9.Location = New System.Drawing.Point(528, 194)
        Me.nud_mbc85_g9.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g9.Name = "nud_mbc85_g9"
        Me.nud_mbc85_g9.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g9.TabIndex = 54
        Me.nud_mbc85_g9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g10
        '
        Me.nud_mbc85_g10.Hexadecimal = True
        Me.nud_mbc85_g10.Location = New System.Drawing.Point(528, 238)
        Me.nud_mbc85_g10.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g10.Name = "nud_mbc85_g10"
        Me.nud_mbc85_g10.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g10.TabIndex = 55
        Me.nud_mbc85_g10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g11
        '
        Me.nud_mbc85_g11.Hexadecimal = True
        Me.nud_mbc85_g11.Location = New System.Drawing.Point(503, 279)
        Me.nud_mbc85_g11.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g11.Name = "nud_mbc85_g11"
        Me.nud_mbc85_g11.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g11.TabIndex = 56
        Me.nud_mbc85_g11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g12
        '
        Me.nud_mbc85_g12.Hexadecimal = True
        Me.nud_mbc85_g12.Location = New System.Drawing.Point(471, 310)
        Me.nud_mbc85_g12.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g12.Name = "nud_mbc85_g12"
        Me.nud_mbc85_g12.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g12.TabIndex = 57
        Me.nud_mbc85_g12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g13
        '
        Me.nud_mbc85_g13.Hexadecimal = True
        Me.nud_mbc85_g13.Location = New System.Drawing.Point(431, 339)
        Me.nud_mbc85_g13.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g13.Name = "nud_mbc85_g13"
        Me.nud_mbc85_g13.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g13.TabIndex = 58
        Me.nud_mbc85_g13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g14
        '
        Me.nud_mbc85_g14.Hexadecimal = True
        Me.nud_mbc85_g14.Location = New System.Drawing.Point(258, 338)
        Me.nud_mbc85_g14.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g14.Name = "nud_mbc85_g14"
        Me.nud_mbc85_g14.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g14.TabIndex = 59
        Me.nud_mbc85_g14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g15
        '
        Me.nud_mbc85_g15.Hexadecimal = True
        Me.nud_mbc85_g15.Location = New System.Drawing.Point(134, 279)
        Me.nud_mbc85_g15.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g15.Name = "nud_mbc85_g15"
        Me.nud_mbc85_g15.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g15.TabIndex = 60
        Me.nud_mbc85_g15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nud_mbc85_g16
        '
        Me.nud_mbc85_g16.Hexadecimal = True
        Me.nud_mbc85_g16.Location = New System.Drawing.Point(114, 239)
        Me.nud_mbc85_g16.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.nud_mbc85_g16.Name = "nud_mbc85_g16"
        Me.nud_mbc85_g16.Size = New System.Drawing.Size(50, 20)
        Me.nud_mbc85_g16.TabIndex = 61
        Me.nud_mbc85_g16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_winkel_speichern
        '
        Me.btn_winkel_speichern.Location = New System.Drawing.Point(309, 402)
        Me.btn_winkel_speichern.Name = "btn_winkel_speichern"
        Me.btn_winkel_speichern.Size = New System.Drawing.Size(131, 28)
        Me.btn_winkel_speichern.TabIndex = 62
        Me.btn_winkel_speichern.Text = "Speichern..."
        Me.btn_winkel_speichern.UseVisualStyleBackColor = True
        '
        'lbl_mbc85_hinweis
        '
        Me.lbl_mbc85_hinweis.AutoSize = True
        Me.lbl_mbc85_hinweis.Location = New System.Drawing.Point(35, 402)
        Me.lbl_mbc85_hinweis.Name = "lbl_mbc85_hinweis"
        Me.lbl_mbc85_hinweis.Size = New System.Drawing.Size(220, 26)
        Me.lbl_mbc85_hinweis.TabIndex = 63
        Me.lbl_mbc85_hinweis.Text = "Angaben der Winkel im Hexadezimal-System " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "analog zur LCD-Anzeige auf" & _
            " dem mbc-94"
        '
        'cb_mbc85_g1
        '
        Me.cb_mbc85_g1.AutoSize = True
        Me.cb_mbc85_g1.Location = New System.Drawing.Point(246, 193)
        Me.cb_mbc85_g1.Name = "cb_mbc85_g1"
        Me.cb_mbc85_g1.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g1.TabIndex = 64
        Me.cb_mbc85_g1.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g6
        '
        Me.cb_mbc85_g6.AutoSize = True
        Me.cb_mbc85_g6.Location = New System.Drawing.Point(364, 76)
        Me.cb_mbc85_g6.Name = "cb_mbc85_g6"
        Me.cb_mbc85_g6.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g6.TabIndex = 65
        Me.cb_mbc85_g6.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g8
        '
        Me.cb_mbc85_g8.AutoSize = True
        Me.cb_mbc85_g8.Location = New System.Drawing.Point(480, 163)
        Me.cb_mbc85_g8.Name = "cb_mbc85_g8"
        Me.cb_mbc85_g8.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g8.TabIndex = 66
        Me.cb_mbc85_g8.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g9
        '
        Me.cb_mbc85_g9.AutoSize = True
        Me.cb_mbc85_g9.Location = New System.Drawing.Point(481, 194)
        Me.cb_mbc85_g9.Name = "cb_mbc85_g9"
        Me.cb_mbc85_g9.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g9.TabIndex = 67
        Me.cb_mbc85_g9.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g10
        '
        Me.cb_mbc85_g10.AutoSize = True
        Me.cb_mbc85_g10.Location = New System.Drawing.Point(478, 224)
        Me.cb_mbc85_g10.Name = "cb_mbc85_g10"
        Me.cb_mbc85_g10.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g10.TabIndex = 68
        Me.cb_mbc85_g10.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g11
        '
        Me.cb_mbc85_g11.AutoSize = True
        Me.cb_mbc85_g11.Location = New System.Drawing.Point(463, 259)
        Me.cb_mbc85_g11.Name = "cb_mbc85_g11"
        Me.cb_mbc85_g11.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g11.TabIndex = 69
        Me.cb_mbc85_g11.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g12
        '
        Me.cb_mbc85_g12.AutoSize = True
        Me.cb_mbc85_g12.Location = New System.Drawing.Point(444, 283)
        Me.cb_mbc85_g12.Name = "cb_mbc85_g12"
        Me.cb_mbc85_g12.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g12.TabIndex = 70
        Me.cb_mbc85_g12.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g13
        '
        Me.cb_mbc85_g13.AutoSize = True
        Me.cb_mbc85_g13.Location = New System.Drawing.Point(419, 302)
        Me.cb_mbc85_g13.Name = "cb_mbc85_g13"
        Me.cb_mbc85_g13.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g13.TabIndex = 71
        Me.cb_mbc85_g13.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g14
        '
        Me.cb_mbc85_g14.AutoSize = True
        Me.cb_mbc85_g14.Location = New System.Drawing.Point(364, 313)
        Me.cb_mbc85_g14.Name = "cb_mbc85_g14"
        Me.cb_mbc85_g14.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g14.TabIndex = 72
        Me.cb_mbc85_g14.UseVisualStyleBackColor = True
        '
        'cb_mbc85_g15
        '
        Me.cb_mbc85_g15.AutoSize = True
        Me.cb_mbc85_g15.Location = New System.Drawing.Point(261, 254)
        Me.cb_mbc85_g15.Name = "cb_mbc85_g15"
        Me.cb_mbc85_g15.Size = New System.Drawing.Size(15, 14)
        Me.cb_mbc85_g15.TabIndex = 73
        Me.cb_mbc85_g15.UseVisualStyleBackColor = True
        '
        'frmWinkel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.cb_mbc85_g15)
        Me.Controls.Add(Me.cb_mbc85_g14)
        Me.Controls.Add(Me.cb_mbc85_g13)
        Me.Controls.Add(Me.cb_mbc85_g12)
        Me.Controls.Add(Me.cb_mbc85_g11)
        Me.Controls.Add(Me.cb_mbc85_g10)
        Me.Controls.Add(Me.cb_mbc85_g9)
        Me.Controls.Add(Me.cb_mbc85_g8)
        Me.Controls.Add(Me.cb_mbc85_g6)
        Me.Controls.Add(Me.cb_mbc85_g1)
        Me.Controls.Add(Me.lbl_mbc85_hinweis)
        Me.Controls.Add(Me.btn_winkel_speichern)
        Me.Controls.Add(Me.nud_mbc85_g16)
        Me.Controls.Add(Me.nud_mbc85_g15)
        Me.Controls.Add(Me.nud_mbc85_g14)
        Me.Controls.Add(Me.nud_mbc85_g13)
        Me.Controls.Add(Me.nud_mbc85_g12)
        Me.Controls.Add(Me.nud_mbc85_g11)
        Me.Controls.Add(Me.nud_mbc85_g10)
        Me.Controls.Add(Me.nud_mbc85_g9)
        Me.Controls.Add(Me.nud_mbc85_g8)
        Me.Controls.Add(Me.nud_mbc85_g7)
        Me.Controls.Add(Me.nud_mbc85_g6)
        Me.Controls.Add(Me.nud_mbc85_g5)
        Me.Controls.Add(Me.nud_mbc85_g4)
        Me.Controls.Add(Me.nud_mbc85_g3)
        Me.Controls.Add(Me.nud_mbc85_g2)
        Me.Controls.Add(Me.txt_mbc85_g16)
        Me.Controls.Add(Me.txt_mbc85_g15)
        Me.Controls.Add(Me.txt_mbc85_g14)
        Me.Controls.Add(Me.txt_mbc85_g13)
        Me.Controls.Add(Me.txt_mbc85_g12)
        Me.Controls.Add(Me.txt_mbc85_g11)
        Me.Controls.Add(Me.txt_mbc85_g10)
        Me.Controls.Add(Me.txt_mbc85_g9)
        Me.Controls.Add(Me.txt_mbc85_g8)
        Me.Controls.Add(Me.txt_mbc85_g7)
        Me.Controls.Add(Me.txt_mbc85_g6)
        Me.Controls.Add(Me.txt_mbc85_g5)
        Me.Controls.Add(Me.txt_mbc85_g4)
        Me.Controls.Add(Me.txt_mbc85_g3)
        Me.Controls.Add(Me.txt_mbc85_g2)
        Me.Controls.Add(Me.nud_mbc85_g1)
        Me.Controls.Add(Me.txt_mbc85_g1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_winkel_verwerfen)
        Me.Controls.Add(Me.btn_winkel_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWinkel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FENVEZO - Zielwinkel der Drehscheibe"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mbc85_g16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_winkel_verwerfen As System.Windows.Forms.Button
    Friend WithEvents btn_winkel_ok As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_mbc85_g1 As System.Windows.Forms.TextBox
    Friend WithEvents nud_mbc85_g1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt_mbc85_g2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g11 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g12 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g13 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g14 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g15 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc85_g16 As System.Windows.Forms.TextBox
    Friend WithEvents nud_mbc85_g2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc85_g16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_winkel_speichern As System.Windows.Forms.Button
    Friend WithEvents lbl_mbc85_hinweis As System.Windows.Forms.Label
    Friend WithEvents cb_mbc85_g1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g6 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g8 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g9 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g10 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g11 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g12 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g13 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g14 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mbc85_g15 As System.Windows.Forms.CheckBox
End Class
