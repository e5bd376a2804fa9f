Imports System.Reflection

''' <summary>
''' The settings dialog's error test, support request and registry removal, and the error dialog
''' with its report to the vendor's bug-report server (stubs/VendorServer, started by .ci/run).
''' </summary>
Public Class ErrorAndSupportTests

    ''' <summary>
    ''' Opens the settings dialog, raises the test error with its (hidden) button and hands the
    ''' error dialog to the given handler; the settings dialog is closed once that is done.
    ''' </summary>
    Private Sub RaiseTheTestError(onErrorDialog As Action(Of frmGlobalErrorHandler))
        JoinTheErrorHandler()
        Dim settings As frmSettings = Nothing
        Dim errorSeen As Boolean
        DriveModal(Sub() Call New frmSettings().ShowDialog(),
            Sub(f)
                If TypeOf f Is frmSettings Then
                    settings = f
                    Dim waitForTheDialog As New Timer With {.Interval = 100}
                    AddHandler waitForTheDialog.Tick,
                        Sub()
                            If errorSeen AndAlso Not Application.OpenForms.OfType(Of frmGlobalErrorHandler).Any Then
                                waitForTheDialog.Stop()
                                CloseQuietly(settings)
                            End If
                        End Sub
                    waitForTheDialog.Start()
                    settings.btnError.Visible = True
                    ' Handlers run from BeginInvoke, whose errors Mono keeps to itself: hand the
                    ' error on as the message loop does with a real click.
                    Try
                        settings.btnError.PerformClick()
                    Catch ex As Exception
                        Application.OnThreadException(ex)
                    End Try
                ElseIf TypeOf f Is frmGlobalErrorHandler Then
                    errorSeen = True
                    onErrorDialog(f)
                Else
                    f.DialogResult = DialogResult.OK
                End If
            End Sub)
    End Sub

    <Fact>
    Sub TheTestErrorUnlocksTheDocumentsAndShowsTheErrorDialog()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim locked = True
        RaiseTheTestError(Sub(dialog)
                              locked = doc.Locked
                              CloseQuietly(dialog)
                          End Sub)
        Assert.False(locked)
        Assert.IsType(Of IndexOutOfRangeException)(LastException)
    End Sub

    <Fact>
    Sub SendPostsTheReportToTheBugReportServerAndEnds()
        Dim received = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "VendorServer", "received", "BugDataSender.php.log"))
        If InChild Then
            StartOn("Bracket.SLDPRT")
            RaiseTheTestError(Sub(dialog)
                                  dialog.txtEmail.Text = "tester@example.com"
                                  dialog.cmdSend.PerformClick()
                              End Sub)
            Return
        End If
        Dim before = If(File.Exists(received), File.ReadAllLines(received).Length, 0)
        RunToTheEnd(MethodBase.GetCurrentMethod)
        Dim report = File.ReadAllLines(received).Skip(before).Single
        Assert.Contains("Email=tester%40example.com", report)
        Assert.Contains("IndexOutOfRangeException", report)
    End Sub

    <Fact>
    Sub NotSendingTheReportEndsTheProgram()
        If InChild Then
            StartOn("Bracket.SLDPRT")
            RaiseTheTestError(Sub(dialog) dialog.btnDontSend.PerformClick())
            Return
        End If
        RunToTheEnd(MethodBase.GetCurrentMethod)
    End Sub

    <Fact>
    Sub TheSupportRequestOpensTheSupportPageInTheBrowser()
        StartOn("Bracket.SLDPRT")
        ' The user's browser: a script that notes the page it was given.
        Dim opened = Path.Combine(Path.GetTempPath, "SWXHelper-browser.txt")
        Dim browser = Path.Combine(Path.GetTempPath, "SWXHelper-browser.sh")
        File.Delete(opened)
        WriteScript(browser, "echo ""$1"" > """ & opened & """")
        Environment.SetEnvironmentVariable("BROWSER", browser)
        DriveTool(Of frmSettings)(Sub() Call New frmSettings().ShowDialog(), Sub(settings) settings.btnSupportRequest.PerformClick())
        WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).EndsWith(vbLf))
        Assert.Equal("https://support.example/contact/", File.ReadAllText(opened).Trim)
    End Sub

    <Fact>
    Sub RemoveRegistryDeletesTheProgramsKeyAndEnds()
        If InChild Then
            StartOn("Bracket.SLDPRT")
            DriveModal(Sub() Call New frmSettings().ShowDialog(),
                Sub(f)
                    If TypeOf f Is frmSettings Then CType(f, frmSettings).btnRemoveReg.PerformClick() Else f.DialogResult = DialogResult.OK
                End Sub)
            Return
        End If
        RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", "EN", "REG_SZ")
        RunToTheEnd(MethodBase.GetCurrentMethod)
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\SWXHelper"))
    End Sub

End Class
