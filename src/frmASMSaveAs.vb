' Exports the active SolidWorks model once for each checked configuration to the formats ticked on
' the form: IGES, STEP AP203/AP214, X_B, X_T, SAT, STL, SLDPRT, EASM and 3D PDF. Load captures the
' active document, lists its configurations and records the starting configuration and STEP AP
' preference. The save handler validates input, then shows each checked configuration and sets the
' shared fields FormatFolderName, PartXtension and CurrentConfigName before each call to ExportAs,
' which builds the path from them. Option Compare Text makes every string comparison here
' case-insensitive. The class also has a routine that renumbers the components of an assembly
' tree.
Option Compare Text

Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmASMSaveAs


    ''' <summary>
    ''' Set once in Load from the active document and used by every handler without a Nothing check.
    ''' </summary>
    Dim swModel As ModelDoc

    Dim Conf As Object
    Dim NumConfigs As Long
    ''' <summary>
    ''' Names in the order the model returns them; Load adds list items in this same order, so the
    ''' save loop can use one index for both.
    ''' </summary>
    Dim ConfNames As Object

    Dim PartOldName As String
    Dim PartNewName As String
    ''' <summary>
    ''' Set by the caller just before each ExportAs call; it can carry a suffix as well as an
    ''' extension, for example "_AP203.step".
    ''' </summary>
    Dim PartXtension As String

    Dim errors As Long
    Dim warnings As Long

    Dim bRet As Boolean
    Dim nRetVal As Long
    ''' <summary>
    ''' STEP AP preference as it was when the form loaded; ExportAs writes it back after every
    ''' non-PDF save.
    ''' </summary>
    Dim OldStep As Long

    Dim StartConfigName As String
    Dim CurrentConfigName As String
    ''' <summary>
    ''' The caller sets a bare folder name; ExportAs then appends "\" or clears it. Because the
    ''' caller resets it before every call, the backslash never piles up.
    ''' </summary>
    Dim FormatFolderName As String
    Dim TransferPartName As String

    ''' <summary>
    ''' SetFormLanguage fills indices 0 to 8 from the language file.
    ''' </summary>
    Dim msgtext(100) As String

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        'Form status beim Verlassen speichern
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    Private Sub cmdGetOldName_Click(sender As Object, e As EventArgs) Handles cmdGetOldName.Click

        txtFileName.Text = GetCurrFileName()

    End Sub

    Private Sub cmdGetOldPath_Click(sender As Object, e As EventArgs) Handles cmdGetOldPath.Click

        txtFolderPath.Text = GetCurrWorkingDir() & "\"

    End Sub

    Private Sub cmdGetPath_Click(sender As Object, e As EventArgs) Handles cmdGetPath.Click

        ' Directory part of the model path, for example "C:\Work\Frame.sldasm" gives "C:\Work".
        Dim PartStartPath = Strings.Left(swModel.GetPathName, InStrRev(swModel.GetPathName, "\") - 1)

        FolderBrowserDialog.Description = msgtext(3)
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim PartFolder As String = FolderBrowserDialog.SelectedPath
        ' An empty selection stays empty; any other path gets a trailing backslash so ExportAs can
        ' append folder and file names directly.
        If PartFolder = Nothing Then
        Else
            PartFolder = PartFolder & "\"
        End If

        txtFolderPath.Text = PartFolder

    End Sub

    Private Sub frmASMSaveAs_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs on a background thread and gets the form name, so closing the form does not wait
        ' for it.
        Dim T As New Thread(AddressOf AnalyticDataSender)
        T.IsBackground = True
        T.Start(Me.Name)

        swModel = swApp.ActiveDoc

        SetFormLanguage()

        ReadUserSettings(Me, Me.Name)

        ' Read-only at first; SetManualPathState below decides whether the field can be edited at
        ' all.
        txtFolderPath.ReadOnly = True
        txtFolderPath.BackColor = Color.White
        txtFolderPath.Text = GetCurrWorkingDir() & "\"
        txtFileName.Text = GetCurrFileName()

        lstConfigNames.AutoResizeColumns(ColumnHeaderAutoResizeStyle.None)
        NumConfigs = swModel.GetConfigurationCount
        ConfNames = swModel.GetConfigurationNames

        For Each s As Object In ConfNames
            lstConfigNames.Items.Add(s)
        Next

        'Pfadeingabe aktivieren
        SetManualPathState()

        'Wenn Modell vorhanden, aktuelle Konfiguration ankreuzen
        CheckCurrentConfiguration()

        Conf = swModel.GetActiveConfiguration
        StartConfigName = Conf.Name
        OldStep = swApp.GetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP)

    End Sub

    Private Sub ExportAs()

        ' Dir$ returns "" when the subfolder is missing. MkDir creates only that last level, so
        ' the chosen folder must already exist, which ValidateFolderPath checks.
        If chkFormatFolders.Checked Then
            If Dir$(txtFolderPath.Text & FormatFolderName, vbDirectory) = "" Then
                MkDir(txtFolderPath.Text & FormatFolderName)
            End If
            FormatFolderName = FormatFolderName + "\"
        Else
            FormatFolderName = ""
        End If

        ' Example: folder "C:\Out\", STEP AP214, file "Gear" and configuration "Default" give
        ' "C:\Out\STEP_AP214\Gear - Default_AP214.step", or "C:\Out\STEP_AP214\Gear_AP214.step"
        ' when only the file name is used.
        If chkFilenameONLY.Checked = True Then
            PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & PartXtension
        Else
            PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & " " & "-" & " " & CurrentConfigName & PartXtension
        End If

        ' The PDF branch passes export data that asks for 3D output. The other branch restores
        ' OldStep after the save, so a STEP AP set by the caller lasts for one save only.
        If PartXtension = ".pdf" Then
            Dim swExportPDFData As IExportPdfData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
            swExportPDFData.ExportAs3D = True
            swApp.SetUserPreferenceToggle(661, False)
            bRet = swModelDoc.Extension.SaveAs(PartNewName, Version:=swSaveAsVersion_e.swSaveAsCurrentVersion, options:=swSaveAsOptions_e.swSaveAsOptions_Silent, ExportData:=swExportPDFData, errors:=0, warnings:=0)
        Else
            bRet = swModelDoc.Extension.SaveAs(PartNewName, Version:=swSaveAsVersion_e.swSaveAsCurrentVersion, options:=swSaveAsOptions_e.swSaveAsOptions_Silent, ExportData:=Nothing, errors:=0, warnings:=0)
            bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, OldStep)
        End If

    End Sub

    Private Sub SetFormLanguage()

        'Übersetzte Beschriftungen holen
        lblSavePath.Text = ReadFromLanguageFile(Me.Name, "*1200")
        lblFilename.Text = ReadFromLanguageFile(Me.Name, "*1201")
        cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*1202")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*1203")

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*1204")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*1205")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*1206")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*1207")

        lstConfigNames.Columns(0).Text = ReadFromLanguageFile(Me.Name, "*1208")
        lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*1201") & "> - <" & ReadFromLanguageFile(Me.Name, "*1208") & ">" '<Dateiname> - <Konfigurationsname>

        msgtext(4) = ReadFromLanguageFile(Me.Name, "*1209")

        gbPreview.Text = ReadFromLanguageFile(Me.Name, "*1210")
        gbFormats.Text = ReadFromLanguageFile(Me.Name, "*1211")
        btnCurrentConf.Text = ReadFromLanguageFile(Me.Name, "*1212")
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*1213")
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*1214")
        chkFormatFolders.Text = ReadFromLanguageFile(Me.Name, "*1215")
        chkFilenameONLY.Text = ReadFromLanguageFile(Me.Name, "*1216")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*1217")
        chkManualPath.Text = ReadFromLanguageFile(Me.Name, "*1219")

        msgtext(5) = ReadFromLanguageFile(Me.Name, "*1220")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*1221")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*1222")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*1223")

    End Sub

    Private Sub cmdSaveFiles_Click(sender As Object, e As EventArgs) Handles cmdSaveFiles.Click

        ' ValidateFolderPath shows its own message on failure and also writes back the path with a
        ' trailing backslash.
        If ValidateFolderPath() = True Then

            If txtFolderPath.Text = Nothing Then
                MsgBox(msgtext(0))
                Exit Sub
            End If
            If txtFileName.Text = Nothing Then
                MsgBox(msgtext(1))
                Exit Sub
            End If
            ' At least one format must be ticked, or nothing would be exported.
            If (IgesCheck.Checked = False And StepCheck203.Checked = False _
                        And StepCheck214.Checked = False _
                        And X_BCheck.Checked = False And X_TCheck.Checked = False _
                        And SatCheck.Checked = False And StlCheck.Checked = False _
                        And SldprtCheck.Checked = False And DDPdfCheck.Checked = False _
                        And EasmCheck.Checked = False) Then
                MsgBox(msgtext(2))
                Exit Sub
            End If

            Dim ConfigChecked As Boolean = False

            ' The loop only notes whether any configuration is checked; one is enough to go on.
            For ConfigCounter = 0 To lstConfigNames.Items.Count - 1
                If lstConfigNames.Items(ConfigCounter).Checked = True Then
                    ConfigChecked = True
                End If
            Next

            If ConfigChecked = False Then
                MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The form stays hidden and a wait form is shown while all exports run.
            Me.Hide()

            Dim wait As New frmWait
            wait.Show()

            ' Index into ConfNames and into the list items together; this relies on the item order
            ' set in Load.
            For ConfigCounter = 0 To UBound(ConfNames)
                If lstConfigNames.Items(ConfigCounter).Checked = True Then

                    ' Activates the configuration so that each export below writes that
                    ' configuration's geometry. The loop leaves the last checked one active.
                    swModel.ShowConfiguration(ConfNames(ConfigCounter))
                    CurrentConfigName = ConfNames(ConfigCounter)

                    If IgesCheck.Checked = True Then
                        FormatFolderName = "IGS"
                        PartXtension = ".igs"
                        Call ExportAs()
                    End If
                    If StepCheck203.Checked = True Then
                        FormatFolderName = "STEP_AP203"
                        PartXtension = "_AP203.step"
                        ' The STEP AP is set just before ExportAs, which restores OldStep right
                        ' after saving.
                        bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP203)
                        Call ExportAs()
                    End If
                    If StepCheck214.Checked = True Then
                        FormatFolderName = "STEP_AP214"
                        PartXtension = "_AP214.step"
                        bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP214_CD)
                        Call ExportAs()
                    End If
                    If X_BCheck.Checked = True Then
                        FormatFolderName = "X_B"
                        PartXtension = ".x_b"
                        Call ExportAs()
                    End If
                    If X_TCheck.Checked = True Then
                        FormatFolderName = "X_T"
                        PartXtension = ".x_t"
                        Call ExportAs()
                    End If
                    If SatCheck.Checked = True Then
                        FormatFolderName = "SAT"
                        PartXtension = ".sat"
                        Call ExportAs()
                    End If
                    If StlCheck.Checked = True Then
                        FormatFolderName = "STL"
                        PartXtension = ".stl"
                        Call ExportAs()
                    End If
                    If SldprtCheck.Checked = True Then
                        FormatFolderName = "SLDPRT"
                        PartXtension = ".sldprt"
                        Call ExportAs()
                    End If
                    If EasmCheck.Checked = True Then
                        FormatFolderName = "EASM"
                        PartXtension = ".EASM"
                        Call ExportAs()
                    End If
                    If DDPdfCheck.Checked = True Then
                        FormatFolderName = "3DPDF"
                        PartXtension = ".pdf"
                        Call ExportAs()
                    End If

                End If
            Next

            wait.Close()
            Me.Show()
            Me.Activate()

        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: empty, names a file, missing folder, then adds the backslash. Returns
    ''' True only when all pass.
    ''' </summary>
    Private Function ValidateFolderPath() As Boolean

        Try
            Dim folderPath As String = txtFolderPath.Text.Trim()

            ' Fall 1: Leer oder Nothing
            If String.IsNullOrWhiteSpace(folderPath) Then
                MsgBox(msgtext(0))
                Return False
            End If

            ' Fall 2: Pfad ist eine Datei
            If File.Exists(folderPath) Then
                MsgBox(msgtext(5))
                Return False
            End If

            ' Fall 3: Verzeichnis existiert nicht
            If Not Directory.Exists(folderPath) Then
                MsgBox(msgtext(6))
                Return False
            End If

            ' Fall 4: Pfad endet nicht mit einem Backslash (auto-fix)
            If Not folderPath.EndsWith("\") Then
                ' For example "C:\Out" becomes "C:\Out\", which is written back to the text box
                ' below.
                folderPath += "\"
            End If

            ' Alles OK
            txtFolderPath.Text = folderPath
            Return True

        Catch argEx As ArgumentException
            MsgBox(msgtext(7))
            Return False
        Catch ex As Exception
            MsgBox(msgtext(8) & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click

        For ConfigCounter = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(ConfigCounter).Checked = True
        Next

    End Sub

    Private Sub cmdUncheckAll_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll.Click

        For ConfigCounter = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(ConfigCounter).Checked = False
        Next

    End Sub

    Private Sub btnCurrentConf_Click(sender As Object, e As EventArgs) Handles btnCurrentConf.Click

        Call CheckCurrentConfiguration()

    End Sub

    ''' <summary>
    ''' Checks only the item whose text equals the active configuration name, ignoring case, and
    ''' unchecks every other item.
    ''' </summary>
    Private Sub CheckCurrentConfiguration()

        Dim swActiveConfig As Configuration = swModel.GetActiveConfiguration
        Dim ConfName = swActiveConfig.Name

        For ConfigCounter = 0 To lstConfigNames.Items.Count - 1
            If lstConfigNames.Items(ConfigCounter).Text = ConfName Then
                lstConfigNames.Items(ConfigCounter).Checked = True
            Else
                lstConfigNames.Items(ConfigCounter).Checked = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Keeps the preview label in step with the naming rule ExportAs applies.
    ''' </summary>
    Private Sub chkFilenameONLY_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilenameONLY.CheckedChanged

        If chkFilenameONLY.Checked = True Then
            lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*1201") & ">"
        Else
            lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*1201") & "> - <" & ReadFromLanguageFile(Me.Name, "*1208") & ">"
        End If

    End Sub

    ''' <summary>
    ''' With more than one configuration checked, the file name must include the configuration name,
    ''' or every configuration would save to the same path. With zero or one checked, the option is
    ''' turned on again and enabled.
    ''' </summary>
    Private Sub lstConfigNames_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstConfigNames.ItemChecked

        If lstConfigNames.CheckedItems.Count > 1 Then
            chkFilenameONLY.Checked = False
            chkFilenameONLY.Enabled = False
        Else
            chkFilenameONLY.Checked = True
            chkFilenameONLY.Enabled = True
        End If

    End Sub

    Private Sub frmASMSaveAs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a close by the user runs the global close routine; other close reasons skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If

    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        ' Saves settings, opens frmAssembly modally, and disposes this form only after that dialog
        ' returns.
        Me.Hide()

        'Form status beim Verlassen speichern
        SaveUserSettings(Me, Me.Name)

        'Open StartForm
        Dim frmStartForm As New frmAssembly
        frmStartForm.ShowDialog()
        Me.Dispose()

    End Sub

    Private Sub RenameAllComponentsInAssemly()

    End Sub

    ''' <summary>
    ''' When manual entry is off, the field is disabled, so the path can only change through the
    ''' path buttons.
    ''' </summary>
    Private Sub SetManualPathState()

        If chkManualPath.Checked Then
            ' Manuell aktiv
            txtFolderPath.ReadOnly = False
            txtFolderPath.Enabled = True
        Else
            ' Automatik aktiv
            txtFolderPath.ReadOnly = True
            txtFolderPath.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Resolves lightweight components so their model documents can be read. It collects the whole
    ''' tree of the active configuration, counts the parts and assemblies that are not suppressed,
    ''' then selects and renames each one as PartNNN or AssemblyNNN in collection order. It rebuilds
    ''' afterwards and does not save.
    ''' </summary>
    Private Sub RenamePartsAndAssembliesTreeOnly(myModelDoc As ModelDoc2)

        ' Cast auf AssemblyDoc, um auflösungsrelevante API-Funktionen zu nutzen
        Dim asm As AssemblyDoc = DirectCast(myModelDoc, AssemblyDoc)
        asm.ResolveAllLightWeightComponents(True)

        ' ---------- Dateinamen sammeln (aktuelle Config) ----------
        Dim comps As New List(Of Component2)()

        ' ! Wurzelname aus der ACTIVE Configuration holen !
        Dim root As Component2 = myModelDoc.ConfigurationManager.ActiveConfiguration.GetRootComponent3(True)
        ' The root is not added itself, only its descendants.
        CollectComponentsRecursive(root, comps)

        ' ! Wichtig: Falls es gar keine Teile/Baugruppen in diesem Baum gibt, NICHTS umbenennen.
        If comps.Count = 0 Then
            Exit Sub
        End If

        Dim partCount As Integer = 0
        Dim asmCount As Integer = 0

        For Each comp2 In comps
            ' Suppressed components and components whose type cannot be read (-1) are not counted
            ' and not renamed.
            If comp2 Is Nothing OrElse comp2.IsSuppressed() Then Continue For
            Dim t = GetModelType(comp2)
            If t = swDocumentTypes_e.swDocPART Then
                partCount += 1
            ElseIf t = swDocumentTypes_e.swDocASSEMBLY Then
                asmCount += 1
            End If
        Next

        ' ! Wenn sich weder Parts noch Assemblies im Baum befinden -> abbrechen
        If partCount = 0 AndAlso asmCount = 0 Then
            Exit Sub
        End If

        ' Number width is at least 3 digits, or more if the count needs it: 12 parts give
        ' "Part001", 1234 parts give "Part0001".
        Dim pPad = Math.Max(3, partCount.ToString().Length)
        Dim aPad = Math.Max(3, asmCount.ToString().Length)
        Dim pFmt = New String("0"c, pPad)
        Dim aFmt = New String("0"c, aPad)

        Dim partIdx As Integer = 1
        Dim asmIdx As Integer = 1

        ' --------- ROBUSTE AUSWAHL (ohne Speichern / ohne Dirty-Markierung) -----------
        '   * ClearSelection2 -> Selection-Container leeren (aber noch nicht selektieren)
        '   * Select4(Append=False, Data, .) -> nur ins Model-Tree selektieren
        Dim UserPreference As Integer = 18
        ' The current value of this toggle is kept so the Finally block can restore it.
        Dim oldRULM As Boolean = swApp.GetUserPreferenceToggle(UserPreference)
        Dim selMgr As SelectionMgr = CType(swModel.SelectionManager, SelectionMgr)
        Dim selData As SelectData = selMgr.CreateSelectData()

        Try
            swApp.SetUserPreferenceToggle(UserPreference, False)

            For Each comp2 In comps
                If comp2 Is Nothing OrElse comp2.IsSuppressed() Then Continue For
                Dim t = GetModelType(comp2)
                If t = swDocumentTypes_e.swDocPART OrElse t = swDocumentTypes_e.swDocASSEMBLY Then
                    CObj(swModel).ClearSelection2(True)
                    ' Nur auswählen + umbenennen (KEIN Save)

                    ' Selektieren (NICHT vorselektieren!)
                    If comp2.Select4(False, selData, False) Then
                        Dim newName As String
                        If t = swDocumentTypes_e.swDocPART Then
                            newName = "Part" & Format$(partIdx, pFmt)
                            partIdx += 1
                        Else
                            newName = "Assembly" & Format$(asmIdx, aFmt)
                            asmIdx += 1
                        End If

                        Try
                            ' A rename that throws is ignored; its number has already been used,
                            ' so that number leaves a gap.
                            comp2.Name2 = newName
                        Catch ex As Exception
                        End Try
                    End If

                End If
            Next

            ' Rebuilds once after all renames rather than after each one.
            swModel.EditRebuild3()
            swModel.ForceRebuild3(False)
        Finally
            ' Runs even if renaming throws; the inner Try stops a failed restore from skipping the
            ' releases below.
            Try
                swApp.SetUserPreferenceToggle(UserPreference, oldRULM)
            Catch
            End Try

            SafeRelease(selData)
            SafeRelease(selMgr)
            SafeRelease(root)
            SafeRelease(asm)
        End Try

    End Sub

    ''' <summary>
    ''' Depth-first, each parent before its children: a root with children A (which has A1) and B
    ''' gives A, A1, B. Entries that are not Component2 are skipped together with their subtrees.
    ''' </summary>
    Private Shared Sub CollectComponentsRecursive(root As Component2, comps As List(Of Component2))
        If root Is Nothing Then Exit Sub
        Dim kids = TryCast(root.GetChildren(), Object())
        If kids Is Nothing OrElse kids.Length = 0 Then Exit Sub
        For Each o In kids
            Dim c = TryCast(o, Component2)
            If c IsNot Nothing Then
                comps.Add(c)
                CollectComponentsRecursive(c, comps)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns -1 when the component has no model document, so callers never match it against a
    ''' part or assembly type.
    ''' </summary>
    Private Shared Function GetModelType(c As Component2) As Integer
        Dim m As ModelDoc2 = TryCast(c.GetModelDoc2(), ModelDoc2)
        If m Is Nothing Then Return -1
        Return m.GetType()
    End Function

    ''' <summary>
    ''' Calls ReleaseComObject until the count reaches zero. Errors, such as passing an object that
    ''' is not COM, are swallowed, and ByRef sets the caller's variable to Nothing.
    ''' </summary>
    Private Shared Sub SafeRelease(Of T As Class)(ByRef comObj As T)
        If comObj Is Nothing Then Exit Sub
        Try
            While System.Runtime.InteropServices.Marshal.ReleaseComObject(comObj) > 0
            End While
        Catch
        Finally
            comObj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the new checkbox state to the path field at once.
    ''' </summary>
    Private Sub chkManualPath_CheckedChanged(sender As Object, e As EventArgs) Handles chkManualPath.CheckedChanged

        SetManualPathState()

    End Sub
End Class
