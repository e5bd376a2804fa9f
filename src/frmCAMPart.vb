' Builds a CAM copy of the open part: a new part is created from the default part template, saved
' under the source name plus "_CAM", and the source part is inserted into it. Option Compare Text
' makes every string comparison here case-insensitive, so "_cam" and "cam\" match too. The
' handlers share the global swApp and swModelDoc and the msgtext array. Load must run
' SetFormLanguage before any handler shows a message.
Option Compare Text

Imports SolidWorks.Interop.sldworks

Public Class frmCAMPart
    Private longstatus As Long

    ''' <summary>
    ''' Holds the localized messages: index 0 rejects a source that is already a CAM part, 1
    ''' confirms an overwrite, and 2 is the folder dialog caption. Only these three slots are
    ''' filled.
    ''' </summary>
    Private msgtext(99) As String

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    Private Sub cmdGetPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetPath.Click

        Dim strPath As String

        strPath = Strings.Left(swModelDoc.GetPathName, InStrRev(swModelDoc.GetPathName, "\") - 1)
        FolderBrowserDialog.Description = msgtext(2)
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        strPath = FolderBrowserDialog.SelectedPath
        ' The trailing backslash lets btnGenerateCAMPart append "CAM" directly and matches the
        ' "CAM\" suffix checks. An empty selection stays empty.
        If Not strPath = vbNullString Then
            strPath = strPath & "\"
        End If

        txtFolderPath.Text = strPath
    End Sub

    Private Sub frmCAMPart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on a background thread so loading does not wait on it, and so it cannot keep the
        ' process alive at exit.
        Dim tmpThread As New System.Threading.Thread(Sub(a0) AnalyticDataSender(CStr(a0)))
        tmpThread.IsBackground = True
        tmpThread.Start(Me.Name)
        ReadUserSettings(Me, Me.Name)
        txtFolderPath.Text = GetCurrWorkingDir() & "\"
        txtFileName.Text = GetCurrFileName()

        SetFormLanguage()
    End Sub

    Private Sub SetFormLanguage()

        '4000 - 4999

        lblSaveFolder.Text = ReadFromLanguageFile(Me.Name, "*4000")
        lblFileName.Text = ReadFromLanguageFile(Me.Name, "*4001")

        chkSubFolder.Text = ReadFromLanguageFile(Me.Name, "*4002")
        btnGenerateCAMPart.Text = ReadFromLanguageFile(Me.Name, "*4003")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4004")


        ' These message texts are filled here, at load time, so the click handlers can show them
        ' later.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4005")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4006")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4007")

        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4008")

    End Sub

    Private Sub btnGenerateCAMPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateCAMPart.Click
        Dim answer As MsgBoxResult

        Dim strPartFileName As String
        Dim strPath As String
        Dim strPartPath As String

        ' Refuses a source whose name already ends in "_CAM", for example "bracket_CAM", so the
        ' suffix is never doubled.
        If Strings.Right(GetCurrFileName(), 4) = "_CAM" Then
            MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        strPath = txtFolderPath.Text
        strPartFileName = txtFileName.Text & "_CAM"

        If chkSubFolder.Checked = True Then
            ' For example, "C:\Parts\" becomes "C:\Parts\CAM", and the backslash added below
            ' completes it. A path already ending in "CAM\" is left as it is.
            If Strings.Right(txtFolderPath.Text, 4) <> "CAM\" Then
                strPath = strPath & "CAM"
            End If

            ' Dir returns "" when the folder is missing, and MkDir then creates that one folder
            ' level.
            If Dir(strPath, vbDirectory) = "" Then
                MkDir(strPath)
            End If
        End If

        strPath = strPath & "\"

        If CreateObject("Scripting.FileSystemObject").FileExists(strPath & strPartFileName & ".sldprt") = True Then
            answer = MsgBox(msgtext(1), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SWXHelper")

            If answer = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Hide()

        Dim tmpWaitForm As New frmWait
        tmpWaitForm.Show()

        ' The source path is read before the new document is made. The new part is saved to its
        ' target name, the source is inserted with InsertPart2, and the part is saved again.
        swModelDoc.UnLock()
        strPartPath = swModelDoc.GetPathName
        Dim tmpTemplate As String
        tmpTemplate = swApp.GetDocumentTemplate(swDocPART, "", 0, 0.0#, 0.0#)
        Dim nPart As ModelDoc2 = swApp.NewDocument(tmpTemplate, 0, 0.0#, 0.0#)
        nPart.SaveAs3(strPath & strPartFileName & ".sldprt", SolidWorks.Interop.swconst.swSaveAsVersion_e.swSaveAsCurrentVersion, SolidWorks.Interop.swconst.swSaveAsOptions_e.swSaveAsOptions_Silent)
        Dim pPart As PartDoc = nPart

        pPart.InsertPart2(strPartPath, 1)
        nPart.Save()

        tmpWaitForm.Close()
        Me.Close()

    End Sub

    Private Sub cmdGetOldName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetOldName.Click
        Dim PfadTeil As String
        Dim strFileName As String

        Dim lngStrLen As Integer
        Dim lngStrPfadTeilLen As Integer
        Dim lngStrDateinameLen As Integer

        PfadTeil = ""
        strFileName = swModelDoc.GetPathName

        lngStrLen = Len(strFileName)

        ' Walks backward to the last backslash. For "C:\P\bracket.SLDPRT" (19 characters),
        ' PfadTeil is "C:\P\" (5), the name length is 19-5-7=7, and Mid gives "bracket". The
        ' extension is assumed to be seven characters.
        For i = lngStrLen To 1 Step -1
            PfadTeil = Strings.Left(strFileName, i)

            If (Strings.Right(PfadTeil, 1)) = "\" Then
                Exit For
            End If
        Next i

        lngStrPfadTeilLen = Len(PfadTeil)
        lngStrDateinameLen = lngStrLen - lngStrPfadTeilLen - Len(".SLDPRT")

        strFileName = Mid(strFileName, lngStrPfadTeilLen + 1, lngStrDateinameLen)

        txtFileName.Text = strFileName
    End Sub

    Private Sub txtFolderPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolderPath.TextChanged
        ' When the folder already ends in "CAM\", the subfolder option is cleared and locked so a
        ' second CAM level cannot be appended.
        If Strings.Right(txtFolderPath.Text, 4) = "CAM\" Then
            chkSubFolder.Checked = False
            chkSubFolder.Enabled = False
        Else
            chkSubFolder.Enabled = True
        End If
    End Sub

    Private Sub btnBackToMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        Dim tmpForm As New frmPart

        ' The menu form is shown modally, and this form is disposed only after the menu closes.
        tmpForm.ShowDialog()
        Me.Dispose()
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only the UserClosing reason runs GlobalCloseRoutine; closes for other reasons skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

End Class
