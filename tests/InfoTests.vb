Imports FENVEZO

''' <summary>Info > Hilfe and Info > Bedienungsanleitung hand their address or file to the desktop's opener.</summary>
Public Class InfoTests
    Inherits ProgramTest

    ' A fake xdg-open first on PATH records what it was asked to open, so no browser starts.
    Private Shared ReadOnly Opener As String = Path.Combine(Path.GetTempPath(), "fenvezo-opener-" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly Opened As String = Path.Combine(Opener, "opened")

    Shared Sub New()
        Directory.CreateDirectory(Opener)
        Dim Script As String = Path.Combine(Opener, "xdg-open")
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$PWD $1"" >> """ & Opened & """" & vbLf)
        Run("chmod", "+x " & Script)
        Environment.SetEnvironmentVariable("PATH", Opener & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Shared Sub Run(ByVal program As String, ByVal arguments As String)
        Dim p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    Private Shared Function OpenedWith() As String
        ' The opener runs on its own; its line is complete once it ends with a line feed.
        Dim Until As Date = Now.AddSeconds(10)
        Do Until (File.Exists(Opened) AndAlso File.ReadAllText(Opened).EndsWith(vbLf)) OrElse Now > Until
            Thread.Sleep(50)
        Loop
        Return File.ReadAllText(Opened).TrimEnd()
    End Function

    Public Sub New()
        File.Delete(Opened)
    End Sub

    <Fact>
    Public Sub HilfeOpensTheHelpAddress()
        ProgramHost.Start()
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuInfoHilfe.PerformClick())

        Assert.Equal(ProgramHost.Folder & " https://www.modulhilfe.example", OpenedWith())
    End Sub

    <Fact>
    Public Sub BedienungsanleitungWritesTheManualAndOpensIt()
        File.WriteAllText("Inifiles/Bedienungsanleitung.pdf", "old")
        ProgramHost.Start()
        ProgramHost.Ui(Sub() ProgramHost.Main.ts_MenuInfoBedienungsanleitung.PerformClick())

        Assert.Equal(ProgramHost.Folder & " Inifiles/Bedienungsanleitung.pdf", OpenedWith())
        Assert.Equal(FENVEZO.My.Resources.mbc_verwalten_bd_parametriercenter, File.ReadAllBytes("Inifiles/Bedienungsanleitung.pdf"))
    End Sub

    <Fact>
    Public Sub AManualThatCannotBeReplacedGivesTheProgramsMessage()
        File.WriteAllText("Inifiles/Bedienungsanleitung.pdf", "old")
        ' Immutable, the old file cannot be deleted, as when a viewer holds it open on Windows.
        Run("chattr", "+i Inifiles/Bedienungsanleitung.pdf")
        Try
            ProgramHost.Start()
            ProgramHost.Post(Sub() ProgramHost.Main.ts_MenuInfoBedienungsanleitung.PerformClick())

            Dim Expected As String = ProgramHost.Ui(Function() Sprachen(16, 2) & ": " & Sprachen(16, 1))
            Assert.Equal(Expected, ProgramHost.Answer(DialogResult.OK))
            Assert.Equal("old", File.ReadAllText("Inifiles/Bedienungsanleitung.pdf"))
            Assert.False(File.Exists(Opened))
        Finally
            Run("chattr", "-i Inifiles/Bedienungsanleitung.pdf")
        End Try
    End Sub
End Class
