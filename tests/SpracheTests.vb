Imports FENVEZO

''' <summary>
''' Switches the program's language through the System menu and checks the labels of the main
''' window, its dialogs and its message boxes, whether the choice survives a restart, and whether
''' the text table is complete.
''' </summary>
Public Class SpracheTests
    Inherits ProgramTest

    <Fact>
    Public Sub LanguageMenuRelabelsTheMainWindowAndTheDialogs()
        ' The new working folder has no fenvezo_init.txt yet.
        ProgramHost.Start()
        Dim Main As frmMain = ProgramHost.Main
        ' First start without a language in fenvezo_init.txt: German.
        Assert.Equal("Löschen", ProgramHost.Ui(Function() Main.btn_ControlLoeschen.Text))

        ' Other forms, reached through My.Forms, must be relabelled too, not only the main window.
        ProgramHost.Ui(Sub() Main.ts_MenuSystemSprache_Englisch.PerformClick())
        Assert.Equal("Delete", ProgramHost.Ui(Function() Main.btn_ControlLoeschen.Text))
        Assert.Equal("Connection", ProgramHost.Ui(Function() Main.ts_MenuVerbindung.Text))
        Assert.Equal("No connection", ProgramHost.Ui(Function() Main.stp_TCP.Text))
        Assert.Equal("French", ProgramHost.Ui(Function() Main.ts_MenuSystemSprache_Französisch.Text))
        Assert.Equal("FENVEZO - Servo travel diagram", ProgramHost.Ui(Function() FENVEZO.My.MyProject.Forms.frmServo.Text))
        Assert.Equal("Locomotive overview", ProgramHost.Ui(Function() FENVEZO.My.MyProject.Forms.frmLoks.Text))
        Assert.Equal("FENVEZO - Turntable target angles", ProgramHost.Ui(Function() FENVEZO.My.MyProject.Forms.frmWinkel.Text))

        ' Posted because frmInit opens modally.
        ProgramHost.Post(Sub() Main.ts_MenuVerbindungEinstellen.PerformClick())
        Dim Init As frmInit = ProgramHost.Dialog(Of frmInit)()
        Assert.NotNull(Init)
        Assert.Equal("FENVEZO - Communication parameters", ProgramHost.Ui(Function() Init.Text))
        Assert.Equal("Module index:", ProgramHost.Ui(Function() Init.Label17.Text))
        ' OK closes the dialog, but the Init instance is kept and read again at the end.
        ProgramHost.Ui(Sub() Init.btnOk.PerformClick())
        Assert.True(ProgramHost.WaitFor(Function() Not Init.Visible))

        ' Message boxes read their texts from the same table.
        ProgramHost.Ui(Sub() Main.ts_MenuSystemSprache_Französisch.PerformClick())
        Assert.Equal("Supprimer", ProgramHost.Ui(Function() Main.btn_ControlLoeschen.Text))
        ' Posted: "Neu" first asks in a message box. Answering No keeps the current database.
        ProgramHost.Post(Sub() Main.ts_MenuSystemNeu.PerformClick())
        Assert.StartsWith("FENVEZO - Base de données: Créer une nouvelle base de données ?", ProgramHost.Answer(DialogResult.No))

        ProgramHost.Ui(Sub() Main.ts_MenuSystemSprache_Deutsch.PerformClick())
        Assert.Equal("Löschen", ProgramHost.Ui(Function() Main.btn_ControlLoeschen.Text))
        ' The hidden frmInit is relabelled as well when German is chosen again.
        Assert.Equal("Gerätekennung:", ProgramHost.Ui(Function() Init.Label13.Text))
    End Sub

    <Fact>
    Public Sub ChosenLanguageComesBackAfterARestart()
        ProgramHost.Start()
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuSystemSprache_Französisch.PerformClick())
        ' Stopping the program writes its settings. After choosing French, the sixth line of
        ' fenvezo_init.txt holds 2.
        ProgramHost.Stop()
        Assert.Equal("2", File.ReadAllLines("Inifiles/fenvezo_init.txt")(5).Trim())

        ' Folder is not reset, so this start reads the same fenvezo_init.txt. Start also resets
        ' every module field, so the French labels can only come from the file.
        ProgramHost.Start()
        Assert.Equal("FENVEZO - Centre de paramétrage des modules mbc", ProgramHost.Ui(Function() ProgramHost.Main.Text))
        Assert.Equal("Connexion", ProgramHost.Ui(Function() ProgramHost.Main.ts_MenuVerbindung.Text))
    End Sub

    <Fact>
    Public Sub EveryKeyOfTheTableHasATextInAllThreeLanguages()
        ' Keys the code reads with literal numbers, not through SetSprache.
        Dim Read As Integer(,) = {{1, 3}, {1, 17}, {1, 33}, {1, 69}, {17, 4}, {19, 5}, {20, 3}, {23, 8}, {25, 1}, {25, 8}, {27, 2}}
        ' Sprachen is cleared before each language, so keys left over from the language before
        ' cannot pass for this one's.
        For Index As Integer = 1 To 3
            Array.Clear(Sprachen, 0, Sprachen.Length)
            SprachIndex = Index
            GetSprache()
            Dim Defined As New List(Of String)
            ' Scans keys 0..50 by 0..100. Every filled entry must hold visible text, and each pair
            ' in Read must be among the filled keys.
            For g As Integer = 0 To 50
                For m As Integer = 0 To 100
                    If Sprachen(g, m) IsNot Nothing Then
                        Defined.Add(g & "," & m)
                        Assert.False(String.IsNullOrWhiteSpace(Sprachen(g, m)), "language " & Index & ", key " & g & "," & m)
                    End If
                Next
            Next
            For k As Integer = 0 To Read.GetUpperBound(0)
                Assert.Contains(Read(k, 0) & "," & Read(k, 1), Defined)
            Next
        Next
    End Sub
End Class
