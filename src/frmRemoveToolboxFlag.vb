' Converts the Toolbox parts of the active assembly into ordinary part files in a folder the user
' chooses. On load the form reads its captions and messages from the language file and proposes
' the working directory. The user can add an optional filename prefix, and a preview label shows
' the result. On save, each top-level component whose part is a standard or copied Toolbox part is
' saved under a new numbered name. Its Toolbox flag is cleared, its "Default" and "PreviewCfg"
' configurations are deleted, and it is saved again. After all parts, the assembly is saved and
' rebuilt, with the module-level fields carrying documents and error codes between these steps.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmRemoveToolboxFlag

    ''' <summary>
    ''' Active document, taken on load and taken again before saving; at the end it is the assembly
    ''' that is saved and rebuilt.
    ''' </summary>
    Dim swModel As ModelDoc2
    Dim sFilepath As String
    Dim swAssembly As AssemblyDoc
    Dim swPart As ModelDoc2
    Dim swComp As Component2
    Dim vComp As Object
    ''' <summary>
    ''' Captions for message boxes, filled by SetFormLanguage; indices 0 and 1 hold the texts for an
    ''' empty path and a folder that does not exist.
    ''' </summary>
    Private msgtext(10) As String
    Dim boolstatus As Boolean
    ''' <summary>
    ''' Out-parameters that receive the error and warning codes of OpenDoc6, SaveAs and Save3; each
    ''' call overwrites them.
    ''' </summary>
    Dim Err As Long
    Dim Warning As Long
    ''' <summary>
    ''' Toolbox type of the current component's part, compared against the standard and copied kinds
    ''' in cmdSaveFiles_Click.
    ''' </summary>
    Dim iToolboxType As Integer


    ''' <summary>
    ''' Opens the folder browser at the working directory; a cancelled dialog leaves the text box as
    ''' it was, otherwise the chosen folder is shown with a trailing backslash.
    ''' </summary>
    Private Sub cmdGetPath_Click(sender As Object, e As EventArgs) Handles cmdGetPath.Click
        Dim mainfolder As String = Strings.Left(swModel.GetPathName, Math.Max(InStrRev(swModel.GetPathName, "\", , CompareMethod.Text) - 1, 0))

        FolderBrowserDialog.Description = msgtext(4)
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        sFilepath = FolderBrowserDialog.SelectedPath
        If sFilepath <> vbNullString Then sFilepath = sFilepath & "\"

        txtFolderPath.Text = sFilepath
    End Sub

    Private Sub frmRemoveToolboxFlag_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs the analytics sender on a background thread with the form name as argument, so the
        ' thread does not keep the process alive after the form closes.
        Dim AnalyticThread As New System.Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        AnalyticThread.Start(Me.Name)

        swModel = swApp.ActiveDoc
        Call SetFormLanguage()
        ' The default path ends in "\", and cmdSaveFiles_Click adds another "\" when it builds
        ' each file name.
        txtFolderPath.Text = GetCurrWorkingDir() & "\"
    End Sub

    ''' <summary>
    ''' Runs the prefix through CleanFilename with "_" and writes the result back, then shows the
    ''' prefix before the sample name only while the checkbox is ticked.
    ''' </summary>
    Private Sub PreviewStatus()
        txtPrefix.Text = CleanFilename(txtPrefix.Text, "_")
        If chkPrefix.Checked = True Then lblPreview.Text = txtPrefix.Text & ReadFromLanguageFile(Me.Name, "*3400") Else lblPreview.Text = ReadFromLanguageFile(Me.Name, "*3400")
    End Sub

    ''' <summary>
    ''' Each caption and message is looked up in the language file by this form's name and a
    ''' numbered key.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblPreview.Text = ReadFromLanguageFile(Me.Name, "*3400")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*3401")
        cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*3402")
        chkPrefix.Text = ReadFromLanguageFile(Me.Name, "*3403")
        lblPreviewText.Text = ReadFromLanguageFile(Me.Name, "*3404")
        lblWarning.Text = ReadFromLanguageFile(Me.Name, "*3405")

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*3406")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*3407")

        lblSavePath.Text = ReadFromLanguageFile(Me.Name, "*3408")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3409")
    End Sub

    Private Sub txtPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtPrefix.TextChanged
        Call PreviewStatus()
    End Sub

    Private Sub chkPrefix_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrefix.CheckedChanged
        ' The prefix box can be edited only while the prefix option is ticked.
        If chkPrefix.Checked = True Then txtPrefix.Enabled = True
        If chkPrefix.Checked = False Then txtPrefix.Enabled = False
        Call PreviewStatus()
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Hide()
        Call GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Checks the folder, then processes the active assembly's Toolbox parts while a wait form is
    ''' shown, and finally runs the global close routine.
    ''' </summary>
    Private Sub cmdSaveFiles_Click(sender As Object, e As EventArgs) Handles cmdSaveFiles.Click

        '****************************************************
        'Proof if there is a chosen path
        '****************************************************
        If txtFolderPath.Text = vbNullString Then
            Call MsgBox(msgtext(0))
            Exit Sub
        End If

        sFilepath = txtFolderPath.Text
        '****************************************************
        'Proof if the given path is a valid directory
        '****************************************************
        If Not System.IO.Directory.Exists(txtFolderPath.Text) Then
            Call MsgBox(msgtext(1))
            Exit Sub
        Else
            ' The SolidWorks instance and active document are fetched again, because the active
            ' document may have changed since the form loaded.
            swApp = GetTheCurrentSolidworksInstance()
            swModel = swApp.ActiveDoc
            swAssembly = TryCast(swModel, AssemblyDoc)
            ' If the active document is not an assembly, the handler returns without a message and
            ' the form stays visible.
            If swAssembly Is Nothing Then Exit Sub

            Me.Hide()
            Dim waitForm As New frmWait
            waitForm.Show()

            ' The assembly title is kept so OpenDoc6 can bring the assembly back to the front
            ' after each part.
            Dim AssemblyBaseName As String = swModel.GetTitle()

            vComp = swAssembly.GetComponents(True)

            ' An upper bound of -1 makes the loop run zero times when GetComponents returns
            ' Nothing.
            For ii = 0 To If(vComp Is Nothing, -1, UBound(vComp))
                swComp = vComp(ii)
                ' A component with no loaded model document is skipped.
                swPart = swComp.GetModelDoc2()
                If Not swPart Is Nothing Then
                    Dim swPartTitle As String = swPart.GetTitle
                    ' The ".sldprt" extension is stripped whatever its case.
                    swPartTitle = Strings.Replace(swPartTitle, ".sldprt", "", , , CompareMethod.Text)
                    ' The unprefixed, unnumbered title is kept so the original document can be
                    ' closed after the copy is saved.
                    Dim swOrigTitle As String = swPartTitle

                    iToolboxType = swPart.Extension.ToolboxPartType

                    If iToolboxType = swToolboxPartType_e.swToolboxStandardPart Then
                        ' Opening the part by its title silently activates it before SaveAs writes
                        ' the new file.
                        swApp.OpenDoc6(swPartTitle, swDocumentTypes_e.swDocPART, swOpenDocOptions_e.swOpenDocOptions_Silent, "", Err, Warning)
                        Dim bSaved As Boolean = False
                        Dim iCounter As Integer = 1
                        If chkPrefix.Checked = True Then swPartTitle = txtPrefix.Text & swPartTitle
                        ' Tries "<prefix><title>1.sldprt", then 2, 3 and so on until a SaveAs
                        ' succeeds. For example, prefix "X_" and part "Screw" give
                        ' "X_Screw1.sldprt", then "X_Screw2.sldprt". A higher number only frees the
                        ' name from a document in memory, so the tries end after one more than
                        ' there are documents, and a part that could not be saved is left as it is.
                        Do Until bSaved = True Or iCounter > UBound(swApp.GetDocuments) + 2
                            bSaved = swPart.Extension.SaveAs(txtFolderPath.Text & "\" & swPartTitle & CStr(iCounter) & ".sldprt", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, Err, Warning)
                            ' Under Option Compare Text this comparison ignores case; it stops the
                            ' loop once the part's title equals the new name.
                            If swPart.GetTitle = swPartTitle & CStr(iCounter) Then Exit Do
                            iCounter = iCounter + 1
                        Loop
                        ' When no name could be saved, the part keeps its Toolbox flag and the
                        ' next component is processed.
                        If bSaved = False Then Continue For

                        ' The flag and configurations are changed after SaveAs, so Save3 writes
                        ' them into the newly named file.
                        swPart.Extension.ToolboxPartType = swToolboxPartType_e.swNotAToolboxPart
                        Call DeleteConfigurations(swPart)
                        boolstatus = swPart.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, Err, Warning)
                        ' Brings the assembly back to the front before both part documents are
                        ' closed.
                        swApp.OpenDoc6(AssemblyBaseName, swDocumentTypes_e.swDocASSEMBLY, swOpenDocOptions_e.swOpenDocOptions_Silent, "", Err, Warning)

                        ' Closes the new document and the original one, for example "X_Screw1" and
                        ' then "Screw".
                        swApp.CloseDoc(swPartTitle & CStr(iCounter))
                        swApp.CloseDoc(swOrigTitle)
                    Else
                        ' A copied Toolbox part goes through the same steps as a standard one.
                        If iToolboxType = swToolboxPartType_e.swToolboxCopiedPart Then
                            swApp.OpenDoc6(swPartTitle, swDocumentTypes_e.swDocPART, swOpenDocOptions_e.swOpenDocOptions_Silent, "", Err, Warning)
                            Dim bSaved As Boolean = False
                            Dim iCounter As Integer = 1
                            If chkPrefix.Checked = True Then swPartTitle = txtPrefix.Text & swPartTitle
                            Do Until bSaved = True Or iCounter > UBound(swApp.GetDocuments) + 2
                                bSaved = swPart.Extension.SaveAs(txtFolderPath.Text & "\" & swPartTitle & CStr(iCounter) & ".sldprt", swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, Err, Warning)
                                If swPart.GetTitle = swPartTitle & CStr(iCounter) Then Exit Do
                                iCounter = iCounter + 1
                            Loop
                            If bSaved = False Then Continue For

                            swPart.Extension.ToolboxPartType = swToolboxPartType_e.swNotAToolboxPart
                            Call DeleteConfigurations(swPart)
                            boolstatus = swPart.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, Err, Warning)
                            swApp.OpenDoc6(AssemblyBaseName, swDocumentTypes_e.swDocASSEMBLY, swOpenDocOptions_e.swOpenDocOptions_Silent, "", Err, Warning)

                            swApp.CloseDoc(swPartTitle & CStr(iCounter))
                            swApp.CloseDoc(swOrigTitle)
                        End If
                    End If
                End If
            Next

            ' The assembly is saved once, after every component has been handled, and then
            ' rebuilt.
            boolstatus = swModel.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, Err, Warning)

            swModel.ForceRebuild3(False)

            waitForm.Close()
            Call GlobalCloseRoutine()
        End If
    End Sub


    ''' <summary>
    ''' Deletes the configurations named "Default" and "PreviewCfg" from the given part; under
    ''' Option Compare Text the names match whatever their case, and all other configurations are
    ''' kept.
    ''' </summary>
    Private Sub DeleteConfigurations(Part As ModelDoc2)

        Dim objConfiguration As Configuration

        '*********************************************************
        'Lösche die Konfigurationen "Default" und "PreviewCfg", sonst kommt es zu merkwürdigen Fehlern, wenn der Konfigname im Originalstatt Dokument gefunden wird
        '*********************************************************

        Dim strConfigName As String
        Dim objConfigNames As Object
        objConfiguration = Part.GetActiveConfiguration
        strConfigName = objConfiguration.Name
        ' The name list is fetched once before any deletion, so deleting entries does not shift
        ' the indices the loop walks.
        objConfigNames = Part.GetConfigurationNames

        For i = 0 To UBound(objConfigNames)
            strConfigName = objConfigNames(i)

            If strConfigName = "Default" Then
                Part.DeleteConfiguration2(objConfigNames(i))
            ElseIf strConfigName = "PreviewCfg" Then
                Part.DeleteConfiguration2(objConfigNames(i))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' For each configuration that ShowConfiguration2 can activate, saves the part under a name
    ''' that carries the configuration, opens that file, deletes configurations through swModel,
    ''' closes the file, and finally shows the originally active configuration again.
    ''' </summary>
    Private Sub SplitConfigs(swpart As ModelDoc2) ' Das WorkAround muss sein. Functions wie GetAllDocDependencies o.ä. sind nutzlos.
        swApp = GetTheCurrentSolidworksInstance()
        Dim swConfig As Configuration
        swConfig = swpart.GetActiveConfiguration
        Dim lErrors As Long
        Dim lWarnings As Long
        Dim NewPartPath As String
        Dim NewPart As ModelDoc2
        Dim NewPartConfigContent As String

        '*****************************************************************
        ' Baue Dateiname und Pfad zusammen für das neue Bauteil
        '*****************************************************************
        Dim PartPath As String = swpart.GetPathName
        ' Path and extension are split at the first "." in the full path; for example
        ' "C:\a\Bolt.sldprt" gives "C:\a\Bolt" and ".sldprt", so configuration "M6" yields
        ' "C:\a\Bolt-M6.sldprt".
        Dim sExtension As String = Mid(PartPath, InStr(PartPath, "."))
        Dim DefaultPartPath As String = Mid(PartPath, 1, InStr(PartPath, ".") - 1)
        Dim DefaultPartConfig As String = swpart.GetActiveConfiguration().name
        Dim ConfigNames As Object = swpart.GetConfigurationNames

        '****************************************************
        ' Bestimm die Konfig  von der das Bauteil kommt
        '****************************************************


        Dim UpID As Long
        Dim DownID As Long

        For UpID = 0 To UBound(ConfigNames)
            If swpart.ShowConfiguration2(ConfigNames(UpID)) Then

                NewPartPath = DefaultPartPath + "-" + ConfigNames(UpID) + sExtension
                swpart.SaveAs4(NewPartPath, swSaveAsVersion_e.swSaveAsCurrentVersion, 11, lErrors, lWarnings)
                NewPart = swApp.OpenDoc(NewPartPath, swDocumentTypes_e.swDocPART)

                If Not NewPart Is Nothing Then
                    swConfig = swModel.GetActiveConfiguration
                    NewPartConfigContent = swConfig.Name

                    For DownID = 0 To UBound(ConfigNames)
                        If Not CStr(ConfigNames(UpID)) = NewPartConfigContent Then
                            boolstatus = swModel.DeleteConfiguration2(ConfigNames(DownID))
                        End If
                    Next DownID
                    swApp.CloseDoc(NewPartPath)
                End If
            End If
        Next UpID

        ' Shows again the configuration that was active before the loop.
        swpart.ShowConfiguration2(DefaultPartConfig)

    End Sub

    ''' <summary>
    ''' Hides this form, shows the assembly menu as a modal dialog, and disposes this form once that
    ''' menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim assemblyMenu As New frmAssembly()
        assemblyMenu.ShowDialog()
        MyBase.Dispose()
    End Sub

    Private Sub frmRemoveToolboxFlag_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user runs the global close routine; hiding the form in code
        ' does not raise this event.
        If e.CloseReason = CloseReason.UserClosing Then Call GlobalCloseRoutine()
    End Sub

End Class
