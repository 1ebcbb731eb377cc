''' <summary>
''' Dialog for editing one servo's 240-step path; values are edited on a 0 to 120 scale whose centre
''' 60 is the servo's middle position.
''' </summary>
Public Class frmServo
    ' Deklarationen
    ' -------------
    Public ServoWeg(240) As Integer

    Private ServoLMax As Integer
    Private ServoRMax As Integer
    ''' <summary>
    ''' Offset between stored values and the 0 to 120 chart scale; e.g. a centre of 90 gives 30.
    ''' </summary>
    Private ServoCenter As Integer

    ''' <summary>
    ''' Path start offset divided by 240; e.g. an offset of 480 gives servo 2.
    ''' </summary>
    Private ServoNr As Integer

    Public FLAG_Change As Boolean
    ''' <summary>
    ''' True only while step navigation sets the value, so that change is not counted as an edit.
    ''' </summary>
    Private FLAG_ChangeView As Boolean

    ' Form Load
    ' ---------
    Private Sub frmServo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The main form stays disabled until FormClosing re-enables it, so every close path must
        ' raise FormClosing.
        frmMain.Enabled = False
        ' Anhand der Adresse den Servo bestimmen
        ServoNr = (ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg - MBC_84_S_SVWEG) / 240

        ' Mittellage des Servos bestimmen 60 = [Mittelpunkt - 60]
        ' Die Konvertierung in Integer ist notwndig, da in der Servodatenbank die Mittelpunkte der Servos als INTEGER-WERTE stehen!
        ServoCenter = Convert.ToInt32(CStr(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_Center), 10) - 60

        ' Konfigurierten Linksanschlag ermitteln
        ServoLMax = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 2 * ServoNr), 16)

        ' Konfigurierten Rechtsanschlag ermitteln
        ServoRMax = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_84_S_SVMAX + 2 * ServoNr + 1), 16)

        ' Setzen der Anschlagswerte
        txt_servo_linksmax.Text = CStr(ServoLMax)
        ' The text boxes show the raw configured stops, so they must be filled before the
        ' conversion below.
        txt_servo_rechtsmax.Text = CStr(ServoRMax)

        ' Korrektur der konfigurierten Anschlagswerte vom Mittelpunkt des Servos aus gerechnet!
        ServoLMax = 60 - ServoLMax
        ' The stops become limits on the 0 to 120 scale; e.g. stops 40 and 50 give 20 and 110.
        ServoRMax = 60 + ServoRMax

        ' Zulässige Servowerte setzen
        nud_servo_wert.Minimum = ServoLMax
        ' Changing the limits can clamp the current value and raise nud_servo_wert_ValueChanged;
        ' the flags are cleared at the end of Load for that reason.
        nud_servo_wert.Maximum = ServoRMax

        ' Array ServoWeg füllen
        servoweg_init()

        ' Default-Einstellung der Werte setzen
        nud_servo_step.Value = 1


        ' Wert des 1. Servopunktes setzen
        Dim ServoPunkt As Integer = ServoWeg(nud_servo_step.Value - 1)

        If ServoPunkt >= ServoLMax And ServoPunkt <= ServoRMax Then
            nud_servo_wert.Value = ServoPunkt
        Else
            If ServoPunkt < ServoLMax Then
                nud_servo_wert.Value = ServoLMax
            Else
                nud_servo_wert.Value = ServoRMax
            End If
        End If

        ' Diagramm füllen
        servoweg_chart_fuellen(CInt(nud_servo_step.Value))

        ' Alle Flags löschen
        FLAG_Change = False
        ' Events raised during Load would otherwise mark the path as changed.
        FLAG_ChangeView = False
        ' Revert-Button deaktivieren
        btn_servo_verwerfen.Enabled = FLAG_Change
        ' Update-Button "Ok" ändern
        btn_servo_ok.Text = "Ok"

    End Sub
    ' Routine für das Schließen des Forms
    ' -----------------------------------
    Private Sub frmLoks_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        frmMain.Enabled = True
    End Sub
    ' Übernahme der aktuellen Servowerte
    ' ----------------------------------
    Private Sub servoweg_init()
        Dim ServoPunkt As Integer

        Dim i As Integer
        For i = 0 To 240 - 1 Step 1
            ' Stored hex value minus ServoCenter, clamped to the stops; e.g. "5A" (90) with
            ' ServoCenter 30 gives 60.
            ServoPunkt = Convert.ToInt32(ModulGlobal(AktTyp, AktNr).SYS_ARRAY(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg + i), 16) - ServoCenter
            If ServoPunkt >= ServoLMax And ServoPunkt <= ServoRMax Then
                ServoWeg(i) = ServoPunkt
            Else
                If ServoPunkt < ServoLMax Then
                    ServoWeg(i) = ServoLMax
                Else
                    ServoWeg(i) = ServoRMax
                End If
            End If
        Next i

    End Sub
    ' Füllen des Diagramms mit guten Koordinaten, Legenden und Anspielereien
    ' ----------------------------------------------------------------------
    Private Sub servoweg_chart_fuellen(ByVal schritt As Integer)
        Dim i As Integer

        With chart_servo
            ' The chart is rebuilt on every call, and the code below addresses the series by index
            ' 0 to 3, so their order must stay as added.
            .Series.Clear()

            .Series.Add(New DataVisualization.Charting.Series("Nulllinie"))
            .Series.Add(New DataVisualization.Charting.Series("Richtung"))
            .Series.Add(New DataVisualization.Charting.Series("Servo"))
            .Series.Add(New DataVisualization.Charting.Series("Lineal"))

            ' Diagramm formatieren
            .ChartAreas(0).AxisX.Minimum = 0
            .ChartAreas(0).AxisX.Maximum = 240
            .ChartAreas(0).AxisX.Interval = 10
            .ChartAreas(0).AxisX.TitleAlignment = StringAlignment.Near
            .ChartAreas(0).AxisX.MinorGrid.LineColor = Drawing.Color.Gray
            .ChartAreas(0).AxisX.MajorGrid.LineColor = Drawing.Color.Gray
            .ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Thahoma", 8, System.Drawing.FontStyle.Regular)
            .ChartAreas(0).AxisX.LabelStyle.Angle = -45
            .ChartAreas(0).AxisY.Minimum = 0
            .ChartAreas(0).AxisY.Maximum = 120
            .ChartAreas(0).AxisY.Interval = 10
            .ChartAreas(0).AxisY.TitleAlignment = StringAlignment.Near
            .ChartAreas(0).AxisY.MinorGrid.LineColor = Drawing.Color.Gray
            .ChartAreas(0).AxisY.MajorGrid.LineColor = Drawing.Color.Gray
            .ChartAreas(0).AxisY.LabelStyle.Font = New System.Drawing.Font("Thahoma", 8, System.Drawing.FontStyle.Regular)

            ' Orange horizontal line at the middle position 60.
            .Series(0).Points.AddXY(0, 60)
            .Series(0).Points.AddXY(239, 60)
            .Series(0).BorderWidth = 2
            .Series(0).Color = Drawing.Color.Orange
            .Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line

            ' Orange vertical line at step 120, the middle of the path.
            .Series(1).Points.AddXY(120, 120)
            .Series(1).Points.AddXY(120, 0)
            .Series(1).BorderWidth = 2
            .Series(1).Color = Drawing.Color.Orange
            .Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line

            For i = 0 To 240 - 1 Step 1
                .Series(2).Points.AddXY(i, ServoWeg(i))
            Next i
            .Series(2).Color = Drawing.Color.Black
            .Series(2).BorderWidth = 3
            .Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Line

            ' Blue marker at the selected step.
            .Series(3).Points.AddXY(schritt, 1)
            .Series(3).Points.AddXY(schritt, 119)
            .Series(3).BorderWidth = 2
            .Series(3).Color = Drawing.Color.Blue
            .Series(3).ChartType = DataVisualization.Charting.SeriesChartType.Line

        End With
    End Sub
    ' Servoweg laden
    ' --------------
    Private Sub btn_servo_laden_Click(sender As Object, e As EventArgs) Handles btn_servo_laden.Click

        DB_Servo_Laden()

        ' The chart and buttons are updated only if FLAG_Change is True after loading.
        If FLAG_Change = True Then
            servoweg_chart_fuellen(1)
            ' Update-Button "Ok" ändern
            btn_servo_ok.Text = "Update"
            btn_servo_verwerfen.Enabled = True
            FLAG_ChangeView = False
        End If

    End Sub
    Private Sub btn_servo_speichern_Click(sender As Object, e As EventArgs) Handles btn_servo_speichern.Click
        DB_Servo_Speichern()
    End Sub

    ' Event Revert-Button Verwerfen
    ' ----------------------------
    Private Sub btn_servo_verwerfen_Click(sender As Object, e As EventArgs) Handles btn_servo_verwerfen.Click
        ' Reloading from SYS_ARRAY discards edits, because ServoWeg is written back only in
        ' btn_servo_ok_Click.
        servoweg_init()

        ' Diagramm füllen
        servoweg_chart_fuellen(CInt(nud_servo_step.Value))

        ' Wert des Servopunktes setzen
        nud_servo_wert.Value = ServoWeg(nud_servo_step.Value - 1)

        ' Flags löschen
        FLAG_Change = False
        ' Revert-Button deaktivieren
        btn_servo_verwerfen.Enabled = FLAG_Change
        ' Update-Button "Ok" ändern
        btn_servo_ok.Text = "Ok"
    End Sub
    ' Event Update-Button OK
    ' ---------------------
    Private Sub btn_servo_ok_Click(sender As Object, e As EventArgs) Handles btn_servo_ok.Click
        Dim x As Integer
        Dim i As Integer

        ' Prüfen ob sich etwas geändert hat
        If FLAG_Change = True Then
            ' Variable I ist eine Position um 60 versetzt, da ja nur Werte von -60 zu +60 in 0 bis 120 umgerechnet werden
            For i = 0 To 240 - 1 Step 1
                ' ATTENTION MUSS DEM GENERIEREN DER CAN-TEL ENSPRECHEN!
                x = ServoWeg(i) + ServoCenter

                ' Achtung: Servoweg.arr ganz dann Servo_s_Weg_MBC8 ganz!
                ModulGlobal(AktTyp, AktNr).SYS_ARRAY(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg + i) = utils.FormHEX("0", 2, x)
            Next i

            ' Update Window
            mbc_84_md.mbc84_tabpage_ServoWeg()

            ' In das Modul übertragen
            ' -----------------------
            mbc_84_md.mbc84_tabpage_aktivieren()
            frmMain.COMUpdateStart(ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg, ModulGlobal(AktTyp, AktNr).mbc84.MMServo_S_Weg + ModulGlobal(AktTyp, AktNr).mbc84.MMServo_Steps * 2 - 1, CStr(mbc_84_md.EE_84_SERVOSWEG))

        End If


        ' Closes whether or not anything was sent.
        Close()
    End Sub
    ' Schrittweitennavigation von 1 bis 240 Schritte
    ' Richtungswechsel, also Servopunkt richtig herum sehen
    ' -----------------------------------------------------
    Private Sub nud_servo_step_ValueChanged(sender As Object, e As EventArgs) Handles nud_servo_step.ValueChanged
        ' Flag setzen für die ValueChanged-Function des Servopunktes
        FLAG_ChangeView = True
        ' Wert des Servopunktes setzen
        nud_servo_wert.Value = ServoWeg(CInt(nud_servo_step.Value - 1))
        ' Bei gleichem Wert wird ValueChanged nicht ausgelöst: Flag hier zurücksetzen
        FLAG_ChangeView = False

        ' Diagramm füllen
        servoweg_chart_fuellen(CInt(nud_servo_step.Value))

    End Sub

    ' Servospunkt anfahren
    ' --------------------
    Private Sub nud_servo_wert_ValueChanged(sender As Object, e As EventArgs) Handles nud_servo_wert.ValueChanged
        ' Servopunkt verändern
        ServoWeg(CInt(nud_servo_step.Value - 1)) = CInt(nud_servo_wert.Value)

        ' Diagramm füllen
        servoweg_chart_fuellen(CInt(nud_servo_step.Value))

        ' A value set by step navigation only changes the view, not the path.
        If FLAG_ChangeView = False Then
            ' Flag setzen, dass sich etwas geändert hat
            FLAG_Change = True
            ' Update-Button "Ok" ändern
            btn_servo_ok.Text = "Update"
        End If
        ' Reset here so the next user edit counts as a change.
        FLAG_ChangeView = False
        ' Revert-Button deaktivieren
        btn_servo_verwerfen.Enabled = FLAG_Change
    End Sub
End Class
