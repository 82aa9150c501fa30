Imports System.Reflection
Imports System.Threading
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as its user does: each test runs on its own STA thread in a fresh working folder, against
''' the server stand-in on localhost, and answers the modal dialogs it expects, in the order they appear.
''' </summary>
Public Module Harness
    Public Const User As String = "tester", Password As String = "geheim"
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "tecedit-data-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Hostname As String = StartServer()
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private pending As Action
    Private failure As Exception

    Private Function StartServer() As String
        Directory.CreateDirectory(DataFolder)
        File.WriteAllText(Path.Combine(DataFolder, "users.txt"), User & "|" & Password)
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim server As New Thread(Sub() ScriptServer.Main({port.ToString(), DataFolder})) With {.IsBackground = True}
        server.Start()
        Thread.Sleep(500)
        Return "http://localhost:" & port & "/"
    End Function

    ''' <summary>Runs body on a new STA thread in a fresh working folder holding lua.xml (and a valid login file when
    ''' loggedIn), then disposes the program's forms. Fails on a timeout, an exception or an unexpected dialog.</summary>
    Public Sub Run(ByVal body As Action, Optional ByVal loggedIn As Boolean = True)
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "tecedit-" & Guid.NewGuid().ToString("N"))).FullName
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lua.xml"), "lua.xml")
        If loggedIn Then File.WriteAllText("login", Hostname & vbCrLf & User & vbCrLf & TecEdit.clsCrypto.MD5StringHash(Password))
        answers.Clear()
        handled.Clear()
        Messages.Clear()
        failure = Nothing
        pending = Nothing
        Dim worker As New Thread(
            Sub()
                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialog
                timer.Start()
                Dim runner As New StepRunner()
                Application.AddMessageFilter(runner)
                Try
                    body()
                Catch ex As Exception
                    failure = If(failure, ex)
                Finally
                    timer.Dispose()
                    Application.RemoveMessageFilter(runner)
                    With TecEdit.My.MyProject.Forms
                        .frmMain = Nothing : .diaLogin = Nothing : .diaChooseComputer = Nothing : .diaChooseFile = Nothing
                        .diaChooseFilename = Nothing : .diaReportBug = Nothing : .diaAbout = Nothing : .diaException = Nothing
                    End With
                End Try
            End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        Assert.True(worker.Join(60000), "The test did not end within a minute.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Answers the next modal dialogs, one step each, and notes each dialog's message (or title) in Messages.</summary>
    Public Sub Answer(ByVal ParamArray steps() As Action(Of Form))
        Array.ForEach(steps, AddressOf answers.Enqueue)
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(form) form.Modal AndAlso form.Visible AndAlso Not handled.Contains(form))
        If dialog Is Nothing Then Return
        handled.Add(dialog)
        AddHandler dialog.VisibleChanged, AddressOf Unhandle
        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
        ' The step runs from the message loop, not inside this tick, so that the dialogs it opens get answered too.
        Dim [step] As Action(Of Form) = If(answers.Count = 0, Nothing, answers.Dequeue())
        pending = Sub()
                      Try
                          If [step] Is Nothing Then Throw New Xunit.Sdk.XunitException("Unexpected dialog: " & Messages.Last())
                          [step](dialog)
                      Catch ex As Exception
                          failure = If(failure, ex)
                          dialog.DialogResult = DialogResult.Abort
                      End Try
                  End Sub
    End Sub

    ''' <summary>Runs the pending step when the dialog's own loop takes its next message, where a user's click or key
    ''' is handled: that loop then ends before what the program posted meanwhile (BeginInvoke) runs. Mono runs posted
    ''' calls inside its wait for the next message, before the loop could see that the dialog has closed.</summary>
    Private Class StepRunner
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim [step] As Action = pending
            pending = Nothing
            If [step] IsNot Nothing Then [step]()
            Return False
        End Function
    End Class

    Private Sub Unhandle(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As Form = CType(sender, Form)
        If dialog.Visible Then Return
        handled.Remove(dialog)
        RemoveHandler dialog.VisibleChanged, AddressOf Unhandle
    End Sub

    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>Types text into the dialog's text box and confirms (the editor's replace prompts).</summary>
    Public Function Typing(ByVal text As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of TextBox)().First().Text = text
                   dialog.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Puts fileName into a file dialog's name box and presses its open or save button.</summary>
    Public Function Choosing(ByVal fileDialog As FileDialog, ByVal fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fileDialog), ComboBox).Text = fileName
                   CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fileDialog), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Lets the message loop run until condition holds, at most ten seconds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While Not condition() AndAlso watch.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(condition(), "The program did not get there within ten seconds.")
    End Sub

    ''' <summary>Starts the program: frmMain, shown as My.Application shows it.</summary>
    Public Function Start() As TecEdit.frmMain
        Dim main As TecEdit.frmMain = TecEdit.My.MyProject.Forms.frmMain
        main.Show()
        Return main
    End Function

    Public Function Editor(ByVal main As TecEdit.frmMain) As ScintillaNET.Scintilla
        Return CType(main.TabControl1.SelectedTab.Controls(0), ScintillaNET.Scintilla)
    End Function
End Module
