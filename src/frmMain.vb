' Declares every control of the main window as a form-level field, so that code in the same
' assembly can read and set them and bind their events. The designer attribute marks the class as
' produced by the Windows Forms designer, and inheriting Form makes the class the window itself.
' Every control field is Friend WithEvents, so a handler bound with a Handles clause follows the
' field: assigning a new control detaches the handler from the old one and attaches it to the new
' one. The fields form settings sections named by their mbc prefixes, made mostly of numeric
' spinners with labels, plus grid columns, status picture boxes and a language menu.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A NumericUpDown holds a Decimal Value kept between Minimum and Maximum, and setting Value
    ''' outside that range throws ArgumentOutOfRangeException, so any value loaded into these
    ''' spinners must be clamped first.
    ''' </summary>
    Friend WithEvents nud_mbc85_T_P05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_mbc85_P05 As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc85_P05a As System.Windows.Forms.Label
    Friend WithEvents nud_mbc85_T_P01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_mbc85_P01 As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc85_P01a As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is Decimal, so integer use needs a conversion; CInt rounds halves to even, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents nud_mbc85_S88ModNr As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_mbc85_ModulNr As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox also disables every control inside it.
    ''' </summary>
    Friend WithEvents gb_mbc85_Integrator As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These picture boxes show only what code assigns to their Image.
    ''' </summary>
    Friend WithEvents pic_Status_LED09 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Status_LED10 As System.Windows.Forms.PictureBox
    Friend WithEvents gb_mbc89_I2C As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_mbc89_frequenz As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc89_takt As System.Windows.Forms.Label
    Friend WithEvents nud_mbc89_i2c As System.Windows.Forms.NumericUpDown
    Friend WithEvents pic_Status_LED11 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected, so code must check for -1 before it indexes
    ''' Items.
    ''' </summary>
    Friend WithEvents cmb_mbc88_Halbmodul As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cell values in these text columns are Object and are Nothing in a cell that was never
    ''' filled, so reads must check before converting. A column can belong to only one DataGridView
    ''' at a time.
    ''' </summary>
    Friend WithEvents S88ColumnModNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S88ColumnS88Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S88ColumnS88Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S88ColumnS88Index As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The four MM columns match the four S88 columns: an identifier column, then Typ, Name and
    ''' Index.
    ''' </summary>
    Friend WithEvents MMColumnLocID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MMColumnLocIDTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MMColumnLocIDName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MMColumnLocIDIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These three fields are TextBox controls, not Labels, so their text can be selected and,
    ''' unless ReadOnly is set, edited by the user.
    ''' </summary>
    Friend WithEvents lbl_mbc82_LatenzBeschreibung_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mbc82_LatenzBeschreibung_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mbc82_GFPBeschreibung_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mbc81_Nutzung_Erlaeuterung_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc81_Nutzung_Erlaeuterung_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc81_Nutzung_Erlaeuterung_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three child items under this menu item do not uncheck each other, so code that marks one
    ''' language as checked must clear the other two itself.
    ''' </summary>
    Friend WithEvents ts_MenuSystemSprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts_MenuSystemSprache_Deutsch As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ä is a legal identifier character, and every reference must spell it exactly.
    ''' </summary>
    Friend WithEvents ts_MenuSystemSprache_Französisch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts_MenuSystemSprache_Englisch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_mbc85_DS_Integrator As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_mbc85_P11 As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc85_P11a As System.Windows.Forms.Label
    Friend WithEvents nud_mbc85_T_P11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb_mbc85_MMLok As System.Windows.Forms.GroupBox
    Friend WithEvents nud_mbc85_MMSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_mbc85_MMSpeed As System.Windows.Forms.Label
    Friend WithEvents lbl_mbc85_MMLok As System.Windows.Forms.Label
    Friend WithEvents nud_mbc85_MMLok As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A click reaches code only through a handler bound to this field's Click event.
    ''' </summary>
    Friend WithEvents btn_mbc85_Winkel As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls on this tab page exist and keep their values while another tab is shown, so code
    ''' can read them without selecting the tab.
    ''' </summary>
    Friend WithEvents tab_mbc92 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is an empty String when nothing is entered, so numeric use needs Integer.TryParse,
    ''' which returns False for empty or non-numeric text instead of throwing.
    ''' </summary>
    Friend WithEvents txt_mbc92_kontakt2cs2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc92_kontakt1cs2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_mbc92_busnr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_S88ModNr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_MMLok As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc92_MMSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc92_T_P05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The mbc86 fields have the same parts as the mbc92 fields: MMLok, two kontakt text boxes, a
    ''' bus number box, S88ModNr and T_P01 to T_P06. Only mbc92 has an MMSpeed spinner.
    ''' </summary>
    Friend WithEvents gb_mbc86_MMLok As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_mbc86_MMLok As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_MMLok As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txt_mbc86_kontakt2cs2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mbc86_kontakt1cs2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mbc86_Kontakte As System.Windows.Forms.Label
    Friend WithEvents txt_mbc86_BusNr As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mbc86_BusNr As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_S88ModNr As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_mbc86_ModulNr As System.Windows.Forms.Label
    Friend WithEvents gb_mbc86_Integrator As System.Windows.Forms.GroupBox
    Friend WithEvents nud_mbc86_T_P05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_T_P06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_T_P04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' T_P07 and T_P08 exist only in the mbc86 set, so code that handles both sets in one routine
    ''' must treat these two on their own.
    ''' </summary>
    Friend WithEvents nud_mbc86_T_P08 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_T_P03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mbc86_T_P07 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_T_P02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents nud_mbc86_T_P01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' The LabelN numbers in these fields skip some values, so they are not indices, and code must
    ''' not build control names from them.
    ''' </summary>
    Friend WithEvents Label33 As System.Windows.Forms.Label

End Class
