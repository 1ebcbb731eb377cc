Imports System.Reflection
Imports Microsoft.VisualBasic.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts FENVEZO as a user does (My.Application with frmMain as main form, in a working folder
''' that holds Inifiles/) on its own UI thread, and drives its windows from the tests.
''' </summary>
Public NotInheritable Class ProgramHost
    Public Shared Folder As String
    Public Shared Main As FENVEZO.frmMain
    Public Shared Failure As Exception
    Private Shared UiThread As Thread

    ''' <summary>A new empty working folder with Inifiles/, made the current directory.</summary>
    Public Shared Function NewFolder() As String
        Folder = Path.Combine(Path.GetTempPath(), "fenvezo-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Path.Combine(Folder, "Inifiles"))
        Directory.SetCurrentDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>Starts the program in Folder (a new one when none is set) and waits for its window.</summary>
    Public Shared Sub Start()
        If Folder Is Nothing Then NewFolder()
        Directory.SetCurrentDirectory(Folder)
        ' A fresh start of the program: every module's fields get their initial values again.
        For Each T As Type In GetType(FENVEZO.frmMain).Assembly.GetTypes()
            If T.IsDefined(GetType(StandardModuleAttribute), False) Then
                For Each Field As FieldInfo In T.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                    If Not Field.IsLiteral And Not Field.IsInitOnly Then Field.SetValue(Nothing, Nothing)
                Next
                If T.TypeInitializer IsNot Nothing Then T.TypeInitializer.Invoke(Nothing, Nothing)
            End If
        Next
        Failure = Nothing
        Main = Nothing
        UiThread = New Thread(Sub()
                                  Try
                                      FENVEZO.My.MyProject.Application.Run(New String() {})
                                  Catch ex As Exception
                                      Failure = ex
                                  End Try
                              End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Dim Until As Date = Now.AddSeconds(60)
        Do While Main Is Nothing And Now < Until And Failure Is Nothing
            Thread.Sleep(50)
            ' Under Mono InvokeRequired turns True only once frmMain_Load has run; before that Ui(...)
            ' would run on the test's thread in the middle of the start.
            Main = Application.OpenForms.OfType(Of FENVEZO.frmMain)().FirstOrDefault(Function(f) f.IsHandleCreated AndAlso f.Visible AndAlso f.InvokeRequired)
        Loop
        If Failure IsNot Nothing Then Throw New Exception("The program failed to start", Failure)
        Assert.NotNull(Main)
        ' frmMain_Load has run once the tree has its root.
        Assert.True(WaitFor(Function() Main.tv_Strukturbaum.Nodes.Count > 0))
    End Sub

    ''' <summary>Closes the main window as System > Schliessen does and waits for the program to end.</summary>
    Public Shared Sub [Stop]()
        If Main Is Nothing Then Return
        CloseDialogs()
        Post(Sub() Main.Close())
        Dim Until As Date = Now.AddSeconds(30)
        Dim Again As Date = Now.AddSeconds(5)
        Do While UiThread.IsAlive And Now < Until
            CloseDialogs()
            ' A close that came while a message box was up (e.g. "TCP-Fehler" once the stand-in is
            ' gone) is lost: ask again.
            If Now > Again Then
                Again = Now.AddSeconds(5)
                Try
                    Post(Sub() If Not Main.IsDisposed AndAlso Main.Visible Then Main.Close())
                Catch ex As Exception
                End Try
            End If
            Thread.Sleep(50)
        Loop
        ' Under Mono the message loop may miss the end of its closed main window and run on without it;
        ' it would take the X events of the next program's window, whose scrolling then waits for them
        ' forever. It ends here.
        If UiThread.IsAlive Then
            UiThread.Abort()
            UiThread.Join(5000)
        End If
        ' A receive thread that outlives its program would go on with the next program's link (its
        ' flag and stream are module fields): it ends with its program.
        For Each Receiver As Thread In {RS232ThreadReceive, BTThreadReceive, TCPThreadReceive}
            If Receiver IsNot Nothing AndAlso Receiver.IsAlive Then
                Receiver.Abort()
                Receiver.Join(5000)
            End If
        Next
        Main = Nothing
    End Sub

    ''' <summary>Runs f on the UI thread and returns its value (through the tree: under Mono the main
    ''' form itself does not know its thread and would run f on the caller's). A UI thread that does
    ''' not get to it within a minute fails the test instead of hanging the run.</summary>
    Public Shared Function Ui(Of T)(ByVal f As Func(Of T)) As T
        If Not Main.tv_Strukturbaum.InvokeRequired Then Return f()
        Dim Pending As IAsyncResult = Main.tv_Strukturbaum.BeginInvoke(f)
        If Not Pending.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The program's UI thread did not answer.")
        Return CType(Main.tv_Strukturbaum.EndInvoke(Pending), T)
    End Function

    Public Shared Sub Ui(ByVal a As Action)
        Ui(Function()
               a()
               Return True
           End Function)
    End Sub

    ''' <summary>Queues a on the UI thread without waiting, for steps that open a modal dialog.</summary>
    Public Shared Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    ''' <summary>Waits until cond, evaluated on the UI thread, is True.</summary>
    Public Shared Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim Until As Date = Now.AddSeconds(seconds)
        Do
            If Ui(cond) Then Return True
            Thread.Sleep(100)
        Loop While Now < Until
        Return False
    End Function

    ''' <summary>Waits for a modal window of type T (a program dialog or a message box).</summary>
    Public Shared Function Dialog(Of T As Form)(Optional ByVal seconds As Integer = 20) As T
        Dim Until As Date = Now.AddSeconds(seconds)
        Do
            Dim Found As T = Ui(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal))
            If Found IsNot Nothing Then Return Found
            Thread.Sleep(100)
        Loop While Now < Until
        Return Nothing
    End Function

    Private Shared ReadOnly MessageBoxType As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)

    ''' <summary>Waits for a message box, answers it with result and returns its caption and text.</summary>
    Public Shared Function Answer(ByVal result As DialogResult, Optional ByVal seconds As Integer = 20) As String
        Dim Until As Date = Now.AddSeconds(seconds)
        Do
            Dim Box As Form = Nothing
            Dim Text As String = Ui(Function()
                                        For Each f As Form In Application.OpenForms
                                            If f.GetType() Is MessageBoxType AndAlso f.Visible Then
                                                Dim Shown As String = f.Text & ": " & CStr(MessageBoxType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                f.DialogResult = result
                                                Box = f
                                                Return Shown
                                            End If
                                        Next
                                        Return Nothing
                                    End Function)
            ' Returns once the box is gone, so the next step runs after the program has gone on.
            If Text IsNot Nothing Then
                WaitFor(Function() Not Box.Visible)
                Return Text
            End If
            Thread.Sleep(100)
        Loop While Now < Until
        Return Nothing
    End Function

    ''' <summary>Waits for the file dialog (Mono's own window), types path as the file name and presses Open or Save.</summary>
    Public Shared Sub ChooseFile(ByVal dialog As FileDialog, ByVal path As String)
        Dim Field As Func(Of String, Object) = Function(name) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        Dim Button As Button = CType(Field("openSaveButton"), Button)
        Assert.True(WaitFor(Function() Button.Visible))
        Ui(Sub()
               CType(Field("fileNameComboBox"), ComboBox).Text = path
               Button.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Closes every open message box and modal dialog.</summary>
    Public Shared Sub CloseDialogs()
        Try
            Ui(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                       If f.Visible AndAlso f.Modal Then f.DialogResult = DialogResult.Cancel
                   Next
               End Sub)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The tree's text: one line per node, indented by level.</summary>
    Public Shared Function TreeText() As String
        Return Ui(Function()
                      Dim Lines As New List(Of String)
                      Dim Walk As Action(Of TreeNodeCollection, Integer) = Nothing
                      Walk = Sub(nodes, level)
                                 For Each n As TreeNode In nodes
                                     Lines.Add(New String(" "c, level * 2) & n.Text.TrimEnd())
                                     Walk(n.Nodes, level + 1)
                                 Next
                             End Sub
                      Walk(Main.tv_Strukturbaum.Nodes, 0)
                      Return String.Join(vbLf, Lines)
                  End Function)
    End Function
End Class

''' <summary>Each test class that starts the program stops it again afterwards.</summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Public Sub New()
        ProgramHost.Folder = Nothing
        ProgramHost.NewFolder()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramHost.Stop()
        Finish()
    End Sub

    ''' <summary>What a test class still has to end after the program has stopped.</summary>
    Protected Overridable Sub Finish()
    End Sub
End Class
