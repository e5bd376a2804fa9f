' Shows a crash-report dialog where the user can add an email address and a note, then either post
' a report to a web endpoint or close the program without sending. On load, the captions and a
' placeholder note are read from the language file, and focus handlers swap that placeholder in
' and out of the message box. The send handler gathers system details and a short summary of
' LastException, built from the innermost stack frame of this program's own code. It posts them as
' URL-encoded form fields. Option Compare Text makes the placeholder comparisons case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Net.Http
Imports System.Text

Public Class frmGlobalErrorHandler

    ''' <summary>
    ''' Holds localized texts. Slot 0 is the placeholder note shown in txtUserMessage until the user
    ''' writes something.
    ''' </summary>
    Dim msgtext(100) As String

    Private Sub SetFormLanguage()

        lblHeadline.Text = ReadFromLanguageFile(Me.Name, "*3600")
        lblErrorMessage.Text = ReadFromLanguageFile(Me.Name, "*3601")
        lblContactEmail.Text = ReadFromLanguageFile(Me.Name, "*3602")
        lblEmailHinweis.Text = ReadFromLanguageFile(Me.Name, "*3603")
        txtWhatsHappened.Text = ReadFromLanguageFile(Me.Name, "*3604")
        cmdSend.Text = ReadFromLanguageFile(Me.Name, "*3605")
        btnDontSend.Text = ReadFromLanguageFile(Me.Name, "*3606")

        ' Slot 0 must be filled before the Load handler copies it into txtUserMessage and the
        ' focus handlers compare against it.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*3607")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*3608")

    End Sub

    Private Sub frmGlobalErrorHandler_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetFormLanguage()
        ' Initial focus goes to the email box, so the placeholder in txtUserMessage stays visible
        ' until the user enters that box.
        txtEmail.Select()

        ' Standard-Meldung anzeigen
        txtUserMessage.Text = msgtext(0)

    End Sub

    ' Fokus in der Benutzernachricht handeln
    Private Sub txtUserMessage_GotFocus(sender As Object, e As EventArgs) Handles txtUserMessage.GotFocus
        ' Standard-Meldung muss in jeder Programmsprache etwas einmaliges sein,
        ' und sollte im Programmtext nicht vorkommen als gleichlautender Text.
        If txtUserMessage.Text = msgtext(0) Then
            ' The box is cleared only while it still holds the placeholder, so the user's own text
            ' survives leaving and re-entering the box.
            txtUserMessage.Text = ""
        End If
    End Sub

    ' Fokus entfernt, Standard-Meldung anzeigen, falls keine persönliche Nachricht eingegeben
    Private Sub txtUserMessage_LostFocus(sender As Object, e As EventArgs) Handles txtUserMessage.LostFocus
        ' Restores the placeholder when the box is left empty, so the box is never sent blank by
        ' accident.
        If txtUserMessage.Text = "" Then txtUserMessage.Text = msgtext(0)
    End Sub

    ''' <summary>
    ''' Returns six lines: module, file, method, line, exception type and message. A Nothing
    ''' exception gives a fixed unknown-error text. Fields fall back to "Unbekannt" when no frame
    ''' from this assembly is found.
    ''' </summary>
    Private Function CreateShortErrorMessage(ex As Exception) As String
        If ex Is Nothing Then
            Return "Unbekannter Fehler"
        End If
        ' Passing True requests file and line information. Without debug symbols, GetFileName
        ' returns Nothing and GetFileLineNumber returns 0, and the fallbacks below handle both.
        Dim processedTrace As New StackTrace(ex, True)
        Dim frame As StackFrame = Nothing
        ' Frames run from the throw point outward, so the first match is the innermost frame in
        ' this program's code. For example, an exception raised inside a framework call made from
        ' a form handler reports that handler.
        For Each currentFrame As StackFrame In processedTrace.GetFrames()
            Dim currentMethod = currentFrame.GetMethod()
            If currentMethod IsNot Nothing AndAlso currentMethod.DeclaringType IsNot Nothing AndAlso currentMethod.DeclaringType.Assembly Is Reflection.Assembly.GetExecutingAssembly() Then
                frame = currentFrame
                Exit For
            End If
        Next
        Dim moduleName As String = "Unbekannt"
        Dim methodName As String = "Unbekannt"
        Dim sourceFileName As String = "Unbekannt"
        Dim lineNumber As Integer = 0
        If frame IsNot Nothing Then
            Dim method = frame.GetMethod()
            If method IsNot Nothing Then
                methodName = method.Name
                If method.DeclaringType IsNot Nothing Then
                    moduleName = method.DeclaringType.Name
                End If
            End If
            Dim sourceFilePath = frame.GetFileName()
            If Not String.IsNullOrWhiteSpace(sourceFilePath) Then
                sourceFileName = IO.Path.GetFileName(sourceFilePath)
            End If
            lineNumber = frame.GetFileLineNumber()
        End If
        Dim sb As New StringBuilder()
        sb.AppendLine("Modul/Form: " & moduleName)
        sb.AppendLine("Datei: " & sourceFileName)
        sb.AppendLine("Methode: " & methodName)
        ' A line number of 0 means no symbol information was available, so the line is shown as
        ' unknown.
        If lineNumber > 0 Then
            sb.AppendLine("Zeile: " & lineNumber.ToString())
        Else
            sb.AppendLine("Zeile: Unbekannt")
        End If
        sb.AppendLine("Fehlertyp: " & ex.GetType().FullName)
        sb.Append("Fehler: " & ex.Message)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Cuts longer text to maxLength characters and appends a marker line. For example, 5000
    ''' characters with maxLength 4000 give the first 4000 characters plus a newline and the marker,
    ''' so the result exceeds maxLength. Nothing or an empty string returns an empty string.
    ''' </summary>
    Private Function LimitErrorMessage(value As String, maxLength As Integer) As String
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If
        If value.Length <= maxLength Then
            Return value
        End If
        Return value.Substring(0, maxLength) & Environment.NewLine & "[Fehlermeldung gekürzt]"
    End Function

    Private Sub btnDontSend_Click(sender As Object, e As EventArgs) Handles btnDontSend.Click
        GlobalCloseRoutine()
    End Sub

    Private Async Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        ' Disabling the button blocks a second post while the awaits run. The Finally block
        ' re-enables it on every path.
        cmdSend.Enabled = False
        Try
            ' Values are taken at click time. The error summary comes from LastException, so
            ' Nothing there yields the unknown-error text.
            Dim parameters As New Dictionary(Of String, String) From {
                {"UserID", BuildUserID()},
                {"UserOS", My.Computer.Info.OSFullName},
                {"UserOfficeVersion", OfficeVersion()},
                {"UserSWVersion", GetSWVersion()},
                {"Email", txtEmail.Text},
                {"Usermessage", txtUserMessage.Text},
                {"ErrorMessage", CreateShortErrorMessage(LastException)}
            }
            Using httpClient As New HttpClient()
                ' When the 15-second timeout elapses, HttpClient throws TaskCanceledException,
                ' which the first Catch below handles.
                httpClient.Timeout = TimeSpan.FromSeconds(15)
                httpClient.DefaultRequestHeaders.UserAgent.ParseAdd("SWXHelper/1.0 (+https://www.bugreports.example)")
                httpClient.DefaultRequestHeaders.Accept.ParseAdd("text/html")
                ' The body is sent immediately instead of waiting for a 100-Continue reply first.
                httpClient.DefaultRequestHeaders.ExpectContinue = False
                Using content As New FormUrlEncodedContent(parameters)
                    Using response = Await httpClient.PostAsync("https://www.bugreports.example/PHP/BugDataSender.php", content)
                        ' The body is read before the status check, so the server's text can
                        ' appear in either message box.
                        Dim responseText = Await response.Content.ReadAsStringAsync()
                        If Not response.IsSuccessStatusCode Then
                            MessageBox.Show(
                                "Der Fehlerbericht konnte nicht gesendet werden." & Environment.NewLine &
                                "HTTP-Status: " & CInt(response.StatusCode).ToString() & " " & response.ReasonPhrase & Environment.NewLine & Environment.NewLine &
                                responseText,
                                "Übertragungsfehler",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning
                            )
                            ' Returning here skips GlobalCloseRoutine and leaves the dialog open
                            ' for another attempt.
                            Return
                        End If
                        MessageBox.Show(
                            "Der Fehlerbericht wurde erfolgreich gesendet." & Environment.NewLine &
                            "Serverantwort: " & responseText,
                            "SWXHelper",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information
                        )
                    End Using
                End Using
            End Using
            ' Reached only after a successful post and its confirmation box.
            GlobalCloseRoutine()
        Catch ex As TaskCanceledException
            MessageBox.Show(
                "Zeitüberschreitung bei der Verbindung zum Server.",
                "Übertragungsfehler",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
        Catch ex As HttpRequestException
            MessageBox.Show(
                "HTTP-Fehler:" & Environment.NewLine & ex.Message,
                "Übertragungsfehler",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Unbekannter Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdSend.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Posts the same seven fields, but takes most values from shared variables and
    ''' ExceptionMessage instead of computing them. EnsureSuccessStatusCode throws
    ''' HttpRequestException on a non-success status, leaving handling to the caller.
    ''' </summary>
    Private Async Function SendBugReportAsync() As Task
        Using httpClient As New HttpClient()
            Dim parameters = New Dictionary(Of String, String) From {
                {"UserID", UserID},
                {"UserOS", UserOS},
                {"UserOfficeVersion", UserOfficeVersion},
                {"UserSWVersion", UserSWVersion},
                {"Email", txtEmail.Text},
                {"Usermessage", txtUserMessage.Text},
                {"ErrorMessage", ExceptionMessage}
            }
            Using content As New FormUrlEncodedContent(parameters)
                Using response As HttpResponseMessage =
                    Await httpClient.PostAsync("https://www.bugreports.example/PHP/BugDataSender.php", content)
                    response.EnsureSuccessStatusCode()
                End Using
            End Using
        End Using
    End Function

End Class
