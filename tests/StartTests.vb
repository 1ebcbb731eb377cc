Imports FENVEZO

Public Class StartTests
    Inherits ProgramTest

    ''' <summary>
    ''' Db has a first line, then one line per stored module. Names are padded with spaces, which
    ''' TreeText trims away.
    ''' </summary>
    Private Const Db As String = "031524143005" & vbLf &
        "2 mbc-85 8501 0x0000000000012345 0x6D000100 1.05 01.02.03 000000 000012 Drehscheibe       " & vbLf &
        "2 mbc-88 8801 0x0000000000067890 0x6D000200 1.02 01.00.00 000000 000007 Bahnhof Nord      " & vbLf

    <Fact>
    Public Sub StartShowsTheStoredModulesUnderTheirTypes()
        File.WriteAllText("Inifiles/fenvezo_db.txt", Db)
        ProgramHost.Start()

        Dim Tree As String = ProgramHost.TreeText()
        ' The root holds 13 type nodes whether or not a type has modules.
        Assert.Equal(13, ProgramHost.Ui(Function() ProgramHost.Main.tv_Strukturbaum.Nodes(0).Nodes.Count))
        Assert.StartsWith("FENVEZO" & vbLf & "  mbc-80" & vbLf, Tree)
        Assert.Contains("  mbc-85" & vbLf & "    Drehscheibe" & vbLf & "  mbc-86", Tree)
        Assert.Contains("  mbc-88" & vbLf & "    Bahnhof Nord" & vbLf & "  mbc-89", Tree)
        ' Stored modules wait for their first answer in status 4.
        Assert.Equal(4, ProgramHost.Ui(Function() ModulGlobal(TypNr_mbc85, 1).ModulStatus))
        ' Val turns the stored text into a number, 12 for the mbc-85 line of Db.
        Assert.Equal(12, ProgramHost.Ui(Function() CInt(Val(ProgramHost.Main.Register_Get_S88ModNr(TypNr_mbc85, 1)))))
    End Sub

    <Fact>
    Public Sub CopyrightOpensTheInfoDialog()
        ProgramHost.Start()
        ' Posted because the info dialog is modal.
        ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuInfoCopyright.PerformClick())

        Dim Info As frmInfo = ProgramHost.Dialog(Of frmInfo)()
        Assert.NotNull(Info)
        Assert.Contains("(c)", ProgramHost.Ui(Function() Info.lbl_Copyright.Text))
        Assert.Equal("FENVEZO", ProgramHost.Ui(Function() Info.lbl_Name.Text))
        ProgramHost.Ui(Sub() Info.btnOk.PerformClick())
        Assert.True(ProgramHost.WaitFor(Function() Not Info.Visible))
    End Sub
End Class
