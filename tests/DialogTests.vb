Imports FENVEZO

''' <summary>
''' The dialogs of the mbc-84, mbc-85 and mbc-89 pages against the stand-in's modules: servo curve
''' (frmServo), turntable angles and tracks (frmWinkel) and locomotive records (frmLoks).
''' </summary>
Public Class DialogTests
    Inherits ProgramTest

    ' Lines of the modules in stubs/Zentrale/module.txt.
    Private Const Servo As Integer = 2
    Private Const Drehscheibe As Integer = 3

    ''' <summary>Connects to the stand-in, selects the module of type typ and waits for its read (status 2).</summary>
    Private Shared Sub ReadModul(ByVal Zentrale As StandIn, ByVal typ As Integer)
        ProgramHost.Start()
        Zentrale.ConnectTcp()
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(TypNr_mbc92, 0).ModulAnzahl = 1, 60))
        ' The tree runs root, then type node (typ - 1, because the type numbers start at 1), then
        ' the first module of that type. Selecting that node starts the module's read, and the
        ' read is over once ModulStatus turns 2.
        ProgramHost.Ui(Sub() ProgramHost.Main.tv_Strukturbaum.SelectedNode = ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes(typ - 1).Nodes(0))
        Assert.True(ProgramHost.WaitFor(Function() ModulGlobal(typ, 1).ModulStatus = 2, 60))
    End Sub

    ''' <summary>mbc-84 page > "Wegdiagramm" of servo 1.</summary>
    Private Shared Function OpenServo(ByVal Zentrale As StandIn) As frmServo
        ReadModul(Zentrale, TypNr_mbc84)
        ' The click is posted rather than run through Ui, so the test can go on and fetch the
        ' frmServo the click opens with Dialog.
        ProgramHost.Post(Sub() ProgramHost.Main.btn_mbc84_Weg_CH1.PerformClick())
        Return ProgramHost.Dialog(Of frmServo)()
    End Function

    ''' <summary>
    ''' Reads the third series of the servo chart as whole numbers, one per step. Step n sits at
    ''' index n - 1, so step 100 is index 99.
    ''' </summary>
    Private Shared Function Chart(ByVal S As frmServo) As Integer()
        Return ProgramHost.Ui(Function() S.chart_servo.Series(2).Points.Select(Function(p) CInt(p.YValues(0))).ToArray())
    End Function

    Private Shared Function Bytes(ByVal peek As String) As Integer()
        Return peek.Split(" "c).Select(Function(b) Convert.ToInt32(b, 16)).ToArray()
    End Function

    <Fact>
    Public Sub ServoCurveShowsTheModulesMemoryAndOkWritesIt()
        Using Zentrale As New StandIn()
            Dim S As frmServo = OpenServo(Zentrale)
            ' Servo 1 of the stand-in: centre &H5A (90), stops 40 and 45, so the chart shows the stored
            ' value - 30 held within 20..105; its curve starts at 25 and ends beyond the right stop.
            Dim Curve As Integer() = Bytes(Zentrale.Peek(Servo, MBC_84_S_SVWEG, 240)).Select(Function(v) Math.Min(Math.Max(v - 30, 20), 105)).ToArray()
            ' The dialog has to show all 240 steps exactly as that clamped mapping gives them, not
            ' the raw bytes.
            Assert.Equal(Curve, Chart(S))
            Assert.Equal(105, Curve(239))
            ' The value box shows step 1, the default step, which is the first point of the curve,
            ' 25.
            Assert.Equal(25, ProgramHost.Ui(Function() CInt(S.nud_servo_wert.Value)))

            ProgramHost.Ui(Sub()
                               ' The step is set before the value, so the edit lands on step 100
                               ' (chart index 99) and not on step 1.
                               S.nud_servo_step.Value = 100
                               S.nud_servo_wert.Value = 90
                           End Sub)
            Assert.Equal(90, Chart(S)(99))
            ' The OK button's text changing to "Update" is how the dialog shows that an edit is
            ' still unwritten.
            Assert.Equal("Update", ProgramHost.Ui(Function() S.btn_servo_ok.Text))
            ProgramHost.Ui(Sub() S.btn_servo_verwerfen.PerformClick())
            Assert.Equal(Curve, Chart(S))
            ' After discarding, the value box shows the module's own value for step 100 again,
            ' because the step stays at 100.
            Assert.Equal(Curve(99), ProgramHost.Ui(Function() CInt(S.nud_servo_wert.Value)))

            ProgramHost.Ui(Sub() S.nud_servo_wert.Value = 90)
            Dim From As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() S.btn_servo_ok.PerformClick())
            Assert.NotNull(Zentrale.WaitLine("eeprom Servo Weiche " & EE_84_SERVOSWEG, 30, From))
            Curve(99) = 90
            ' Each chart value is stored as value + 30 in two-digit hex, for example 90 is written
            ' as 78. Only step 100 differs from the memory read at the start.
            Assert.Equal(String.Join(" ", Curve.Select(Function(v) (v + 30).ToString("X2"))), Zentrale.Peek(Servo, MBC_84_S_SVWEG, 240))
            ' A successful OK hides the dialog.
            Assert.False(ProgramHost.Ui(Function() S.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub AnEditAfterSteppingOntoAnEqualValueIsWrittenByOk()
        Using Zentrale As New StandIn()
            Dim S As frmServo = OpenServo(Zentrale)
            ' Steps 1 and 5 both hold 25: stepping alone is no change.
            ProgramHost.Ui(Sub() S.nud_servo_step.Value = 5)
            ' Moving onto a step whose value equals the last one must not flag a change, so the
            ' button does not turn to "Update".
            Assert.NotEqual("Update", ProgramHost.Ui(Function() S.btn_servo_ok.Text))

            ProgramHost.Ui(Sub() S.nud_servo_wert.Value = 70)
            Dim From As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() S.btn_servo_ok.PerformClick())
            Assert.NotNull(Zentrale.WaitLine("eeprom Servo Weiche " & EE_84_SERVOSWEG, 30, From))
            ' Step 5 sits at offset 4 from MBC_84_S_SVWEG. The 70 entered is stored as 70 + 30 =
            ' 100, which is "64" in hex.
            Assert.Equal((70 + 30).ToString("X2"), Zentrale.Peek(Servo, MBC_84_S_SVWEG + 4, 1))
        End Using
    End Sub

    <Fact>
    Public Sub ServoCurveIsSavedToAFileAndLoadedAgain()
        ' The file gets a GUID-based name under Documents\FENVEZO\Servos so runs do not collide,
        ' and the Finally block deletes it.
        Dim Datei As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FENVEZO", "Servos", "test-" & Guid.NewGuid().ToString("N") & ".txt")
        Try
            Using Zentrale As New StandIn()
                Dim S As frmServo = OpenServo(Zentrale)
                Dim Curve As Integer() = Chart(S)
                ProgramHost.Post(Sub() S.btn_servo_speichern.PerformClick())
                ' ChooseFile fills in the save dialog the posted click opened.
                ProgramHost.ChooseFile(ProgramHost.Ui(Function() S.SaveFileDialogServo), Datei)
                Assert.True(ProgramHost.WaitFor(Function() File.Exists(Datei)))
                ' The file has one line per step, "index;value", both in two-digit hex with a
                ' zero-based index, for example step 1 with 25 becomes "00;19".
                Assert.Equal(Curve.Select(Function(v, i) i.ToString("X2") & ";" & v.ToString("X2")), File.ReadAllLines(Datei))

                ProgramHost.Ui(Sub() S.nud_servo_wert.Value = 60)
                ' The edit goes to step 1, which the chart shows at index 0.
                Assert.Equal(60, Chart(S)(0))
                ProgramHost.Post(Sub() S.btn_servo_laden.PerformClick())
                ProgramHost.ChooseFile(ProgramHost.Ui(Function() S.OpenFileDialogServo), Datei)
                ' Loading is waited for by polling the first chart point until it holds the saved
                ' value again.
                Assert.True(ProgramHost.WaitFor(Function() S.chart_servo.Series(2).Points(0).YValues(0) = Curve(0)))
                Assert.Equal(Curve, Chart(S))
                ' A loaded curve counts as a change, so Verwerfen stays enabled even though the
                ' curve equals the one read.
                Assert.True(ProgramHost.Ui(Function() S.btn_servo_verwerfen.Enabled))
                ProgramHost.Ui(Sub() S.Close())
                ' While the dialog is open the main window is disabled. Closing the dialog enables
                ' it again.
                Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.Enabled))
            End Using
        Finally
            File.Delete(Datei)
        End Try
    End Sub

    <Fact>
    Public Sub ServoFileWithAWrongIndexOrAValueNotHexOrAbove78IsRefused()
        Dim Index As String = Path.Combine(ProgramHost.Folder, "index.txt")
        File.WriteAllLines(Index, {"00;3C", "01;3C", "02;3C", "04;3C"})
        Dim Text As String = Path.Combine(ProgramHost.Folder, "text.txt")
        File.WriteAllLines(Text, {"00;3C", "01;Weiche"})
        Dim Wert As String = Path.Combine(ProgramHost.Folder, "wert.txt")
        File.WriteAllLines(Wert, {"00;3C", "01;3C", "02;78", "03;79"})
        Using Zentrale As New StandIn()
            Dim S As frmServo = OpenServo(Zentrale)
            ' Each case pairs a file with the message text expected after the caption Sprachen(25,
            ' 1) and ": ". Answer closes the message box with OK and returns its text.
            For Each Fall In {({Index, Sprachen(25, 5) & " 3 !"}), ({Text, Sprachen(25, 5) & " 1 !"}), ({Wert, Sprachen(25, 6) & " 3 " & Sprachen(25, 7) & " 121 " & Sprachen(25, 8)})}
                ProgramHost.Post(Sub() S.btn_servo_laden.PerformClick())
                ProgramHost.ChooseFile(ProgramHost.Ui(Function() S.OpenFileDialogServo), Fall(0))
                Assert.Equal(Sprachen(25, 1) & ": " & Fall(1), ProgramHost.Answer(DialogResult.OK))
                ' Nothing counts as loaded: there is nothing to write or to discard.
                Assert.False(S.FLAG_Change)
                Assert.Equal("Ok", ProgramHost.Ui(Function() S.btn_servo_ok.Text))
                Assert.False(ProgramHost.Ui(Function() S.btn_servo_verwerfen.Enabled))
            Next
            ProgramHost.Ui(Sub() S.Close())
            Assert.True(ProgramHost.WaitFor(Function() ProgramHost.Main.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub TurntableDialogShowsAnglesAndTracksAndSpeichernWritesThem()
        Using Zentrale As New StandIn()
            ReadModul(Zentrale, TypNr_mbc85)
            ProgramHost.Ui(Sub() ProgramHost.Main.btn_mbc85_Winkel.PerformClick())
            ' The turntable dialog is found among the open forms. Single makes the test fail if
            ' none or more than one is open.
            Dim W As frmWinkel = ProgramHost.Ui(Function() Application.OpenForms.OfType(Of frmWinkel)().Single())
            ' Controls.Find searches nested containers too (the True argument), so the numbered
            ' angle and track controls are reached by their names.
            Dim Winkel As Func(Of Integer, NumericUpDown) = Function(n) CType(W.Controls.Find("nud_mbc85_g" & n, True)(0), NumericUpDown)
            Dim Gleis As Func(Of Integer, CheckBox) = Function(n) CType(W.Controls.Find("cb_mbc85_g" & n, True)(0), CheckBox)
            ' The 16 angles (high byte first) and the track mask &H0921: tracks 1, 6, 9 and 12.
            Dim Stored As Integer() = Bytes(Zentrale.Peek(Drehscheibe, MBC_85_ANG, 34))
            ' Angle n is built from stored bytes 2n - 2 (high) and 2n - 1 (low). For example,
            ' angle 3 is byte 4 * 256 + byte 5.
            Assert.Equal(Enumerable.Range(1, 16).Select(Function(n) Stored(2 * n - 2) * 256 + Stored(2 * n - 1)),
                         ProgramHost.Ui(Function() Enumerable.Range(1, 16).Select(Function(n) CInt(Winkel(n).Value)).ToArray()))
            Assert.Equal("59.9°", ProgramHost.Ui(Function() W.txt_mbc85_g3.Text))
            ' Only the listed track boxes are checked, and the ticked ones have to match the bits
            ' of the stored mask.
            Assert.Equal({1, 6, 9, 12}, ProgramHost.Ui(Function() {1, 6, 8, 9, 10, 11, 12, 13, 14, 15}.Where(Function(n) Gleis(n).Checked).ToArray()))

            ' An angle edit locks the tracks; Speichern writes the 32 angle bytes.
            ProgramHost.Ui(Sub() W.nud_mbc85_g3.Value = 1024)
            ' Track box 8 is disabled after the angle edit, so the tracks stay locked until the
            ' angles are saved.
            Assert.False(ProgramHost.Ui(Function() W.cb_mbc85_g8.Enabled))
            Dim From As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() W.btn_winkel_speichern.PerformClick())
            Assert.NotNull(Zentrale.WaitLine("eeprom Drehscheibe " & EE_85_WINKEL, 30, From))
            ' After writing the angles the dialog reads the module again.
            Assert.NotNull(Zentrale.WaitLine("read Drehscheibe", 30, From))
            ' 1024 is 4 * 256 + 0, so angle 3 is stored as the bytes 04 00 at MBC_85_ANG + 4.
            Assert.Equal("04 00", Zentrale.Peek(Drehscheibe, MBC_85_ANG + 4, 2))

            ' Verwerfen takes back a new tick; Speichern writes the track mask.
            ProgramHost.Ui(Sub() W.cb_mbc85_g8.Checked = True)
            ProgramHost.Ui(Sub() W.btn_winkel_verwerfen.PerformClick())
            Assert.False(ProgramHost.Ui(Function() W.cb_mbc85_g8.Checked))
            Assert.True(ProgramHost.Ui(Function() W.cb_mbc85_g9.Checked))
            Assert.False(ProgramHost.Ui(Function() W.btn_winkel_speichern.Enabled))
            ' Verwerfen does not undo the angle 1024, because Speichern had already written it.
            Assert.Equal(1024, ProgramHost.Ui(Function() CInt(W.nud_mbc85_g3.Value)))

            ProgramHost.Ui(Sub() W.cb_mbc85_g8.Checked = True)
            From = Zentrale.LineCount
            ProgramHost.Ui(Sub() W.btn_winkel_speichern.PerformClick())
            Assert.NotNull(Zentrale.WaitLine("eeprom Drehscheibe " & EE_85_ISTGLEIS, 30, From))
            ' Tracks 1, 6, 9 and 12 give &H0921. Track n is bit n - 1, so track 8 adds &H80 and
            ' the mask becomes &H09A1, stored high byte first.
            Assert.Equal("09 A1", Zentrale.Peek(Drehscheibe, MBC_85_ISTGLEIS_H, 2))
            ProgramHost.Ui(Sub() W.btn_winkel_ok.PerformClick())
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.Enabled))
        End Using
    End Sub

    ''' <summary>mbc-89 page > "Lokeigenschaften" (modeless).</summary>
    Private Shared Function OpenLoks() As frmLoks
        ' The loco dialog is modeless, so the click runs directly through Ui and the form is then
        ' taken from the open forms.
        ProgramHost.Ui(Sub() ProgramHost.Main.btn_mbc89_Loks.PerformClick())
        Return ProgramHost.Ui(Function() Application.OpenForms.OfType(Of frmLoks)().Single())
    End Function

    ''' <summary>Alias, speed bar and the ticked boxes (direction, functions, mapped, infra).</summary>
    Private Shared Function Shown(ByVal L As frmLoks) As String
        ' Builds one comparable string: the alias label, the speed bar value, and the names of the
        ' checked boxes in a fixed order.
        Return ProgramHost.Ui(Function() L.lbl_alias.Text & " speed " & L.pb_speed.Value & " " &
            String.Join(" ", {L.cb_Dir_V, L.cb_Dir_R, L.cb_F0, L.cb_F1, L.cb_F2, L.cb_F3, L.cb_F4, L.cb_Mapped, L.cb_Infra}.Where(Function(c) c.Checked).Select(Function(c) c.Name)))
    End Function

    <Fact>
    Public Sub LocoDialogShowsTheChosenLocoAndRefreshReadsItAgain()
        Using Zentrale As New StandIn()
            ReadModul(Zentrale, TypNr_mbc89)
            Dim L As frmLoks = OpenLoks()
            ' Loco 1 as the dialog opens: speed 5, forward, F0, F1 and F3, alias 3.
            Assert.True(ProgramHost.WaitFor(Function() Not L.Timer_Refresh.Enabled))
            Assert.Equal("Alias:  3 speed 5 cb_Dir_V cb_F0 cb_F1 cb_F3", Shown(L))

            ' Changing the loco number starts a new read for loco 2.
            ProgramHost.Ui(Sub() L.nud_lok_nr.Value = 2)
            Assert.True(ProgramHost.WaitFor(Function() Not L.Timer_Refresh.Enabled))
            Assert.Equal("Alias:  16390 speed 12 cb_Dir_R cb_F2 cb_F4 cb_Mapped", Shown(L))

            ' Refresh reads the record from the module again and replaces the program's copy.
            ProgramHost.Ui(Sub() ModulGlobal(TypNr_mbc89, 1).SYS_ARRAY(MBC_89_LOKS + 20) = "00")
            Dim From As Integer = Zentrale.LineCount
            ProgramHost.Ui(Sub() L.btn_Refresh.PerformClick())
            ' The search starts after From, so this has to be a new read that the button started.
            Assert.NotNull(Zentrale.WaitLine("read Lokbox", 20, From))
            Assert.True(ProgramHost.WaitFor(Function() Not L.Timer_Refresh.Enabled))
            Assert.Equal("Alias:  16390 speed 12 cb_Dir_R cb_F2 cb_F4 cb_Mapped", Shown(L))
            ProgramHost.Ui(Sub() L.btn_ok.PerformClick())
            Assert.True(ProgramHost.Ui(Function() ProgramHost.Main.Enabled))

            ' Opened again, a new dialog reads loco 1 once (a second read at once would shift the record).
            L = OpenLoks()
            Assert.True(ProgramHost.WaitFor(Function() Not L.Timer_Refresh.Enabled))
            Assert.Equal("Alias:  3 speed 5 cb_Dir_V cb_F0 cb_F1 cb_F3", Shown(L))
            ProgramHost.Ui(Sub() L.btn_ok.PerformClick())
        End Using
    End Sub
End Class
