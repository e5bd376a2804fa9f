Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' What the tests share: a copy of a sample document opened in the stand-in SolidWorks, the
''' program's own attach and setup calls, and a driver for the modal forms it shows.
''' </summary>
Module TestHost

    ''' <summary>
    ''' Copies the samples into a new folder, opens the named one as the active document and runs
    ''' the program's start calls up to the menu, the EULA aside (under the test runner
    ''' Application.ProductVersion is the runner's).
    ''' </summary>
    Function StartOn(sample As String) As ModelDoc2
        Dim folder = Path.Combine(Path.GetTempPath(), "SWXHelperTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "samples"))
            File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
        Next
        swApp = GetTheCurrentSolidworksInstance()
        swApp.Open(Path.Combine(folder, sample))
        swModelDoc = swApp.ActiveDoc
        swModelDoc.Lock()
        CheckUserRegistry()
        CheckIfFileWasSaved()
        SetUserINIPath()
        Return swModelDoc
    End Function

    ''' <summary>
    ''' Runs code that shows a modal form and hands each form that opens to the given handler,
    ''' which acts on it (clicks, reads) and hides it to let the code go on. Returns the forms seen.
    ''' </summary>
    Function DriveModal(code As Action, handler As Action(Of Form)) As List(Of Form)
        Dim seen As New List(Of Form)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                    If f.Visible AndAlso Not seen.Contains(f) Then
                        seen.Add(f)
                        ' Outside the tick, so that the timer keeps ticking in a modal loop the
                        ' handler starts.
                        f.BeginInvoke(Sub() handler(f))
                    End If
                Next
            End Sub
        timer.Start()
        Try
            code()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Drives a tool form: runs show, which shows it modally (e.g. Sub() Call New frmX().ShowDialog(),
    ''' or a menu's own opening), and runs the steps on the form of type T from its own message
    ''' loop, so that the message boxes they raise are answered; then closes it quietly. Each
    ''' message box is recorded and answered with reply(), or without one with its Yes or else OK
    ''' button; other forms go to dialog. A failure in the steps fails the call. Returns the texts
    ''' of the message boxes, in order.
    ''' </summary>
    Function DriveTool(Of T As Form)(show As Action, steps As Action(Of T), Optional reply As Func(Of DialogResult) = Nothing, Optional dialog As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim failure As Exception = Nothing
        DriveModal(show,
            Sub(f)
                If f.GetType.Name = "MessageBoxForm" Then
                    messages.Add(MessageText(f))
                    If reply IsNot Nothing Then
                        Answer(f, reply())
                    Else
                        Dim buttons = f.Controls.OfType(Of Button).ToList
                        Dim choice = If(buttons.Find(Function(b) b.Text.Replace("&", "") = "Yes"), buttons.Find(Function(b) b.Text.Replace("&", "") = "OK"))
                        choice.PerformClick()
                    End If
                ElseIf TypeOf f Is T Then
                    f.BeginInvoke(New Action(
                        Sub()
                            Try
                                steps(CType(f, T))
                            Catch ex As Exception
                                failure = ex
                            Finally
                                If Not f.IsDisposed Then CloseQuietly(f)
                            End Try
                        End Sub))
                ElseIf dialog IsNot Nothing Then
                    f.BeginInvoke(New Action(Sub() dialog(f)))
                End If
            End Sub)
        If failure IsNot Nothing Then Throw New Exception("the steps failed", failure)
        Return messages
    End Function

    ''' <summary>Answers a message box with the button of that result.</summary>
    Sub Answer(box As Form, result As DialogResult)
        box.DialogResult = result
        box.Close()
    End Sub

    ''' <summary>Pumps the UI until the condition holds (tools work in background workers and timers); fails after the seconds given.</summary>
    Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do Until condition()
            Assert.True(Date.Now < deadline, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Writes an executable shell script with the given lines (a stand-in for a program the job starts).</summary>
    Sub WriteScript(file As String, ParamArray lines As String())
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & String.Join(vbLf, lines) & vbLf)
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Closes and disposes a form without its FormClosing handlers: the menus' handlers end the
    ''' process.
    ''' </summary>
    Sub CloseQuietly(f As Form)
        DropClosingHandlers(f)
        f.Close()
        f.Dispose()
    End Sub

    ''' <summary>Takes the form's FormClosing handlers away, so that a tool that closes itself
    ''' after its work does not end the process.</summary>
    Sub DropClosingHandlers(f As Form)
        Dim key = GetType(Form).GetField("FormClosingEvent", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim handlers = CType(GetType(ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), ComponentModel.EventHandlerList)
        handlers.RemoveHandler(key, handlers(key))
    End Sub

    ''' <summary>A path the stand-in reports (with backslashes) as this system writes it.</summary>
    Function NativePath(p As String) As String
        Return p.Replace("\"c, "/"c)
    End Function

    ''' <summary>A control and all controls inside it, at any depth.</summary>
    Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>The folder of the document's file (the test's copy of the samples).</summary>
    Function Folder(doc As ModelDoc2) As String
        Return Path.GetDirectoryName(NativePath(doc.PathName))
    End Function

    ''' <summary>
    ''' The text of a message box the program shows (Mono's message box form keeps it in a field).
    ''' </summary>
    Function MessageText(box As Form) As String
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>
    ''' True in the child test process that RunToTheEnd starts.
    ''' </summary>
    ReadOnly Property InChild As Boolean
        Get
            Return Environment.GetEnvironmentVariable("SWXHELPER_TEST_CHILD") = "1"
        End Get
    End Property

    ''' <summary>
    ''' For a job that ends the program (End, which would end the test run): runs the given test
    ''' again in a child test process, where InChild is True, and checks that it ended there
    ''' without finishing the test within two minutes. Returns the child's output.
    ''' </summary>
    Function RunToTheEnd(test As MethodBase) As String
        Dim child As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -noshadow -method ""{2}.{3}""",
            Environment.GetCommandLineArgs()(0), test.DeclaringType.Assembly.Location, test.DeclaringType.FullName, test.Name)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        child.EnvironmentVariables("SWXHELPER_TEST_CHILD") = "1"
        Using p = Process.Start(child)
            Dim output = p.StandardOutput.ReadToEndAsync
            Dim ended = p.WaitForExit(120000)
            If Not ended Then p.Kill()
            Assert.True(ended AndAlso p.ExitCode = 0 AndAlso Not output.Result.Contains("Total:"), output.Result)
            Return output.Result
        End Using
    End Function

    Private errorHandlerJoined As Boolean

    ''' <summary>
    ''' Joins the program's handler of errors on the UI thread, as Sub main does.
    ''' </summary>
    Sub JoinTheErrorHandler()
        If errorHandlerJoined Then Return
        errorHandlerJoined = True
        Dim handler = GetType(mMainModule).GetMethod("MYThreadHandler", BindingFlags.NonPublic Or BindingFlags.Static)
        AddHandler Application.ThreadException, CType([Delegate].CreateDelegate(GetType(Threading.ThreadExceptionEventHandler), handler), Threading.ThreadExceptionEventHandler)
    End Sub

End Module
