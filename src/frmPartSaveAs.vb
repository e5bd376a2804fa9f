' Exports the active SolidWorks part to one or more file formats, once for each configuration
' checked in the list. Load reads the configuration names into the list, checks the active one,
' and records the current STEP AP preference. Save validates the folder, name, formats and
' configurations, then takes one of two paths. In property mode it opens a separate dialog;
' otherwise SavingProcedur activates each checked configuration and calls ExportAs or
' ExportAsSLDPRT once for each format. Before each call it sets the shared CurrentConfigName,
' FormatFolderName and PartXtension, which the export routines read to build the target path. With
' Option Compare Text, string = and <> comparisons here ignore case.
Option Compare Text

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmPartSaveAs
    ''' <summary>
    ''' Cleared and refilled with the checked configuration names just before the property dialog
    ''' opens; it is Shared, so it can be read without an instance of this form.
    ''' </summary>
    Public Shared ListOfConfigurations As New List(Of String)
    Public Shared ListOfProperties As New List(Of String)
    Public Shared PropertyOutputString As String 'Ausgabe für Konfigurationsnamen
    Public Shared PropertyRawString As String 'Ausgabe für Konfigurationsnamen für String.Replace
    Public Shared txtFolderPathString As String
    ''' <summary>
    ''' STEP AP preference captured at load. It is written back after every non-PDF export and after
    ''' every SLDPRT copy, so the 203 or 214 value set in SavingProcedur lasts for only one export.
    ''' </summary>
    Public Shared OldStep As Long
    ''' <summary>
    ''' Seven shared flags, one per exchange format, plus the format-folder option. Each mirrors its
    ''' checkbox through a CheckedChanged handler below. SLDPRT, EPRT and 3D PDF have no mirror.
    ''' </summary>
    Public Shared _chkFormatFoldersBool As Boolean
    Public Shared _IgesCheckBool As Boolean
    Public Shared _StepCheck203Bool As Boolean
    Public Shared _StepCheck214Bool As Boolean
    Public Shared _X_BCheckBool As Boolean
    Public Shared _X_TCheckBool As Boolean
    Public Shared _SatCheckBool As Boolean
    Public Shared _StlCheckBool As Boolean

    Dim swModel As ModelDoc2
    ''' <summary>
    ''' ConfNames holds the array from GetConfigurationNames at load. SavingProcedur uses the same
    ''' index into it and into lstConfigNames, which works only because the list items were added in
    ''' that array's order.
    ''' </summary>
    Dim Conf As Object, NumConfigs As Long, ConfNames As Object
    Dim PartOldName As String, PartNewName As String, PartPath As String
    Dim PathLen As Long, NameLen As Long, FileLen As Long
    Dim FileName As String
    ''' <summary>
    ''' File suffix for the current export, set by SavingProcedur before each export call. The two
    ''' STEP variants carry their AP in the suffix, as in "_AP203.step", so they do not overwrite
    ''' each other when they share a folder.
    ''' </summary>
    Public Shared PartXtension As String
    Dim errors As Long, warnings As Long, bRet As Boolean, nRetVal As Long
    Dim StartConfigName As String, CurrentConfigName As String

    ''' <summary>
    ''' Set to a bare folder name before each export. ExportAs and ExportAsSLDPRT rewrite it to
    ''' "name\" or "", so it has to be assigned again before every call.
    ''' </summary>
    Public Shared FormatFolderName As String
    ''' <summary>
    ''' Localized messages, indices 0 to 11, filled by SetFormLanguage during Load. The validation
    ''' code reads them by index.
    ''' </summary>
    Dim msgtext(100) As String


    ''' <summary>
    ''' Hides the form, persists the control settings, then runs the shared close routine.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    Private Sub cmdGetOldName_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetOldName.Click
        txtFileName.Text = GetCurrFileName()
    End Sub

    Private Sub cmdGetOldPath_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetOldPath.Click
        ' The trailing backslash is needed because the export routines join folder and file name
        ' by plain concatenation.
        txtFolderPath.Text = GetCurrWorkingDir() & "\"
    End Sub

    Private Sub cmdGetPath_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetPath.Click

        ' The browser opens in the current working directory. Cancel leaves the text box
        ' unchanged.
        FolderBrowserDialog.Description = "Zielordner wählen"
        FolderBrowserDialog.SelectedPath = GetCurrWorkingDir()
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Dim FolderPathString As String = FolderBrowserDialog.SelectedPath

        ' After Cancel the folder chosen before is kept.
        If Not FolderPathString = Nothing Then
            ' Adds the separator that ExportAs expects at the end of the folder.
            FolderPathString = FolderPathString & "\"
        End If

        txtFolderPath.Text = FolderPathString
    End Sub

    ''' <summary>
    ''' Collects the text found between StartString and EndString. The lazy (.+?) ends each match at
    ''' the first closing delimiter, so "&lt;Nr&gt;_&lt;Rev&gt;" gives ["Nr", "Rev"]. "&lt;&gt;" is
    ''' skipped because at least one character is required. Duplicates are dropped, and order of
    ''' first appearance is kept. The delimiters are inserted into the pattern as they are, so
    ''' callers pass characters that are literal in a regex, as "&lt;" and "&gt;" are.
    ''' </summary>
    Private Function GetStringsBetweenArray(ByVal SearchString As String, ByVal StartString As String, ByVal EndString As String) As List(Of String)
        Dim MatchString As New Text.RegularExpressions.Regex(StartString & "(.+?)" & EndString)
        Dim TMatches As Text.RegularExpressions.MatchCollection = MatchString.Matches(SearchString)

        Dim TList As New List(Of String)

        If TMatches.Count = 0 Then
            Return TList
        End If

        For Each Match As Text.RegularExpressions.Match In TMatches
            Dim ExtractedString As String = Match.ToString()

            ' Removing a single character on each side assumes one-character delimiters.
            ExtractedString = ExtractedString.Remove(0, 1) 'Start-Trennzeichen entfernen

            ExtractedString = ExtractedString.Remove(ExtractedString.Length - 1, 1) 'End-Trennzeichen entfernen

            If Not TList.Contains(ExtractedString) Then 'ExtractedString zu Liste hinzufügen
                TList.Add(ExtractedString)
            End If
        Next

        Return TList
    End Function

    Private Sub cmdSaveFiles_Click(sender As Object, e As EventArgs) Handles cmdSaveFiles.Click
        ' Checks run in order: folder, file name, at least one format, at least one configuration.
        ' Each failure shows a message and returns before anything is exported.
        If ValidateFolderPath() Then
            'Prüft auf Leeren Dateinamen
            txtFolderPathString = txtFolderPath.Text.Trim()

            ' VB treats Nothing as an empty string in this comparison, so an empty text box fails
            ' here. In property mode the box holds msgtext(5), so this check passes.
            If txtFileName.Text = Nothing Then
                MsgBox(msgtext(1))
                Exit Sub
            End If

            'Prüft ob mindestens ein Format angewählt worden ist
            If IgesCheck.Checked = False _
        And StepCheck203.Checked = False _
        And StepCheck214.Checked = False _
        And X_BCheck.Checked = False _
        And X_TCheck.Checked = False _
        And SatCheck.Checked = False _
        And StlCheck.Checked = False _
        And SldprtCheck.Checked = False _
        And EprtCheck.Checked = False _
        And DDPdfCheck.Checked = False Then
                MsgBox(msgtext(2))
                Exit Sub
            End If

            'Mindestens ein Eintrag in der Konfigurationsliste muss angehakt sein
            Dim bOptionChecked As Boolean
            bOptionChecked = False
            ' No early exit; one checked item is enough to set the flag.
            For I = 0 To lstConfigNames.Items.Count - 1 'für jede Konfig in Liste
                If lstConfigNames.Items(I).Checked Then
                    bOptionChecked = True
                End If
            Next

            If Not bOptionChecked Then

                MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Property mode: the template's <...> placeholders become ListOfProperties, and the
            ' raw template is kept for later replacement.
            If chkFilenameFromProps.Checked Then
                SaveUserSettings(Me, Me.Name)
                ListOfProperties = GetStringsBetweenArray(txtFilenameFromProps.Text, "<", ">")
                PropertyRawString = txtFilenameFromProps.Text

                ' A template without any placeholder is rejected before the form is hidden.
                If ListOfProperties.Count = 0 Then
                    MessageBox.Show(msgtext(11), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                'Füllung von ListOfConfigurations mit tatsächlich exportierten Konfigurationen
                ListOfConfigurations.Clear()
                For I = 0 To lstConfigNames.Items.Count - 1
                    If lstConfigNames.Items(I).Checked Then
                        ListOfConfigurations.Add(lstConfigNames.Items(I).Text)
                    End If
                Next

                ' The form stays hidden while the modal property dialog runs.
                Me.Hide()
                Dim fVarStateSpecificPartProperties As New frmPartSaveAs_PropList
                ' PropList exports each configuration under its own name itself; its ShowDialog
                ' returns only on Back, when there is nothing left to export.
                fVarStateSpecificPartProperties.ShowDialog()
            Else
                SavingProcedur()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Shows a wait form and remembers the active configuration. For each checked list entry it
    ''' activates that configuration and sets CurrentConfigName, then runs every checked format in a
    ''' fixed order. Example: two configurations checked with IGES and STL gives four files. The
    ''' original configuration is restored at the end and the form is shown again.
    ''' </summary>
    Public Sub SavingProcedur()
        Me.Hide()
        Dim f As New frmWait
        f.Show()
        SaveUserSettings(Me, Me.Name)
        Dim OldConfig As String = CType(swModel.GetActiveConfiguration(), Configuration).Name

        ' The index is used for both ConfNames and lstConfigNames items, relying on the load
        ' order.
        For i = 0 To UBound(ConfNames)
            If lstConfigNames.Items(i).Checked = True Then 'Wenn die Konfiguration in der Liste angehakt ist dann mache...
                swModel.ShowConfiguration(ConfNames(i))
                CurrentConfigName = ConfNames(i)

                If IgesCheck.Checked = True Then
                    FormatFolderName = "IGS"
                    PartXtension = ".igs"
                    ExportAs()
                End If

                If StepCheck203.Checked = True Then
                    FormatFolderName = "STEP_AP203"
                    PartXtension = "_AP203.step"
                    ' The STEP AP preference is set just before the export; ExportAs restores
                    ' OldStep right after saving.
                    bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, 203)
                    ExportAs()
                End If

                If StepCheck214.Checked = True Then
                    FormatFolderName = "STEP_AP214"
                    PartXtension = "_AP214.step"
                    bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, 214)
                    ExportAs()
                End If

                If X_BCheck.Checked = True Then
                    FormatFolderName = "X_B"
                    PartXtension = ".x_b"
                    ExportAs()
                End If

                If X_TCheck.Checked = True Then
                    FormatFolderName = "X_T"
                    PartXtension = ".x_t"
                    ExportAs()
                End If

                If SatCheck.Checked = True Then
                    FormatFolderName = "SAT"
                    PartXtension = ".sat"
                    ExportAs()
                End If

                If StlCheck.Checked = True Then
                    FormatFolderName = "STL"
                    PartXtension = ".stl"
                    ExportAs()
                End If

                ' SLDPRT has its own routine because it writes a copy and then strips the copy
                ' down to one configuration.
                If SldprtCheck.Checked = True Then
                    FormatFolderName = "SLDPRT"
                    PartXtension = ".sldprt"
                    ExportAsSLDPRT()
                End If

                If EprtCheck.Checked = True Then
                    FormatFolderName = "EPRT"
                    PartXtension = ".EPRT"
                    ExportAs()
                End If

                If DDPdfCheck.Checked = True Then
                    FormatFolderName = "3DPDF"
                    PartXtension = ".pdf"
                    ExportAs()
                End If
            End If
        Next i

        ' Reactivates the configuration that was active before the loop.
        swModel.ShowConfiguration(OldConfig)
        f.Close()
        Me.Show()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Re-reads the active document, creates the format subfolder when Dir returns "" for it, and
    ''' builds the target name in one of three ways. Example: folder "C:\Out\", format folders on,
    ''' IGS, name "Bracket", configuration "Long", filename-only off: "C:\Out\IGS\Bracket -
    ''' Long.igs".
    ''' </summary>
    Private Sub ExportAs()
        swModel = swApp.ActiveDoc

        If chkFormatFolders.Checked = True Then
            If Dir(txtFolderPath.Text & FormatFolderName, vbDirectory) = "" Then
                MkDir(txtFolderPath.Text & FormatFolderName)
            End If
            ' After this, FormatFolderName holds "name\" rather than the bare name.
            FormatFolderName = FormatFolderName & "\"
        Else
            FormatFolderName = ""
        End If

        ' Filename-only gives every configuration the same name. lstConfigNames_ItemChecked turns
        ' it off and disables it whenever more than one configuration is checked.
        If chkFilenameONLY.Checked = True Then
            PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & PartXtension
        Else
            If chkFilenameFromProps.Checked = True Then
                PartNewName = txtFolderPath.Text & FormatFolderName & PropertyOutputString & PartXtension
            Else
                PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & " - " & CurrentConfigName & PartXtension
            End If
        End If

        ' For 3D PDF, the PDF export data object with ExportAs3D set is passed to SaveAs. Every
        ' other format passes no export data.
        If PartXtension = ".pdf" Then
            Dim swExportPDFData As IExportPdfData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
            swExportPDFData.ExportAs3D = True
            swApp.SetUserPreferenceToggle(661, False)
            swModel.Extension.SaveAs(PartNewName, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, swExportPDFData, Nothing, Nothing)
        Else
            ' Silent option suppresses dialogs; the save result is not checked.
            swModel.Extension.SaveAs(PartNewName, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, Nothing, Nothing)
            bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, OldStep)
        End If
    End Sub

    ''' <summary>
    ''' Writes a copy with the Copy option, so the open document stays as it is. It then opens that
    ''' copy in the current configuration, deletes every other configuration, saves and closes it.
    ''' The result is a part file containing only the exported configuration.
    ''' </summary>
    Private Sub ExportAsSLDPRT()
        swModel = swApp.ActiveDoc

        If chkFormatFolders.Checked = True Then
            If Dir(txtFolderPath.Text & FormatFolderName, vbDirectory) = "" Then
                MkDir(txtFolderPath.Text & FormatFolderName)
            End If
            FormatFolderName = FormatFolderName & "\"
        Else
            FormatFolderName = ""
        End If

        If chkFilenameONLY.Checked = True Then
            PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & PartXtension
        Else
            If chkFilenameFromProps.Checked = True Then
                PartNewName = txtFolderPath.Text & FormatFolderName & PropertyOutputString & PartXtension
            Else
                PartNewName = txtFolderPath.Text & FormatFolderName & txtFileName.Text & " - " & CurrentConfigName & PartXtension
            End If
        End If

        bRet = swModel.SaveAs3(PartNewName, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Copy)
        bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, OldStep)

        Dim PartDoc As PartDoc
        Dim Longstatus As Integer
        Dim SwModel0 As ModelDoc2

        ' Opening with CurrentConfigName makes that configuration active in the copy, and that
        ' active configuration is the one the deletion loop keeps.
        swApp.OpenDoc4(PartNewName, swDocumentTypes_e.swDocPART, swOpenDocOptions_e.swOpenDocOptions_Silent, CurrentConfigName, Longstatus)
        ' Takes the active document, expected to be the copy just opened.
        SwModel0 = swApp.IActiveDoc2
        PartDoc = New PartDoc

        Dim ConfigurationCount = SwModel0.GetConfigurationCount

        ' With only one configuration there is nothing to delete, and this whole branch, including
        ' Save2, is skipped. The copy is closed in either case.
        If ConfigurationCount > 1 Then
            Dim ConfigurationName = SwModel0.GetConfigurationNames
            Dim ActiveConfigurationName As String = CType(SwModel0.GetActiveConfiguration(), Configuration).Name

            ' Walks all names taken before any deletion, skipping only the active configuration.
            For i = 0 To ConfigurationCount - 1 Step 1
                If ConfigurationName(i) <> ActiveConfigurationName Then
                    SwModel0.DeleteConfiguration2(ConfigurationName(i))
                End If
            Next

            SwModel0.Save2(True)
        End If
        ' Closes the copy by its title.
        swApp.CloseDoc(SwModel0.GetTitle)
    End Sub

    ''' <summary>
    ''' Fills every caption and message from the language file, keyed by this form's name and a
    ''' "*29xx" code. It must run before any msgtext entry is read.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblSavePath.Text = ReadFromLanguageFile(Me.Name, "*2900")
        lblFilename.Text = ReadFromLanguageFile(Me.Name, "*2901")
        cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*2902")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*2903")

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*2904") 'Please define a path to transfer files into.
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*2905") 'Please enter file name.
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*2906") 'At least one format has to be checked.
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*2907")

        lstConfigNames.Columns(0).Text = ReadFromLanguageFile(Me.Name, "*2908")

        lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*2901") & "> - <" & ReadFromLanguageFile(Me.Name, "*2908") & ">"

        msgtext(4) = ReadFromLanguageFile(Me.Name, "*2909") 'At least one config has to be checked!
        gbPreview.Text = ReadFromLanguageFile(Me.Name, "*2910")
        gbFormats.Text = ReadFromLanguageFile(Me.Name, "*2911")

        btnCurrentConf.Text = ReadFromLanguageFile(Me.Name, "*2912")
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*2913")
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*2914")

        chkFormatFolders.Text = ReadFromLanguageFile(Me.Name, "*2915")
        chkFilenameONLY.Text = ReadFromLanguageFile(Me.Name, "*2916")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*2917")

        gbFilenameFromProps.Text = ReadFromLanguageFile(Me.Name, "*2918")
        chkFilenameFromProps.Text = ReadFromLanguageFile(Me.Name, "*2919")

        msgtext(5) = ReadFromLanguageFile(Me.Name, "*2920") 'Ausgefüllt durch Eigenschaft...
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*2921") 'Ausgefüllt durch Eigenschaft wird...

        chkManualPath.Text = ReadFromLanguageFile(Me.Name, "*2923") 'Manuelle Pfadeingabe

        msgtext(7) = ReadFromLanguageFile(Me.Name, "*2924")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*2925")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*2926")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*2927")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*2928")
    End Sub

    ''' <summary>
    ''' Order matters here. swModel must be set before configurations are read. SetFormLanguage must
    ''' run before the state routines that read msgtext(5) and msgtext(6). The list must be filled
    ''' before the active configuration is checked. OldStep is recorded before any export can change
    ''' it. The analytics thread is a background thread, so it does not keep the process alive.
    ''' </summary>
    Private Sub frmPartSaveAs_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim AnalyticsSender As New Threading.Thread(AddressOf AnalyticDataSender) With {
            .IsBackground = True
        }
        AnalyticsSender.Start(Me.Name)

        ReadUserSettings(Me, Me.Name)

        swModel = swApp.ActiveDoc
        SetFormLanguage()

        txtFolderPath.ReadOnly = True
        txtFolderPath.BackColor = Color.White

        txtFolderPath.Text = GetCurrWorkingDir() & "\"
        txtFileName.Text = GetCurrFileName()

        lstConfigNames.AutoResizeColumns(ColumnHeaderAutoResizeStyle.None)

        NumConfigs = swModel.GetConfigurationCount
        ConfNames = swModel.GetConfigurationNames()
        ' One list item per configuration, in ConfNames order.
        For Each ConfName In ConfNames
            lstConfigNames.Items.Add(ConfName)
        Next

        SetManualPathState()
        ' Checking the active item raises ItemChecked, which sets the filename-only option for a
        ' single selection.
        CheckCurrentConfiguration()

        Conf = swModel.GetActiveConfiguration()
        StartConfigName = Conf.Name
        OldStep = swApp.GetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP)
        SetFileFromPropState()
    End Sub

    Private Sub cmdCheckAll_Click(sender As System.Object, e As System.EventArgs) Handles cmdCheckAll.Click
        For i = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(i).Checked = True
        Next
    End Sub

    Private Sub cmdUncheckAll_Click(sender As System.Object, e As System.EventArgs) Handles cmdUncheckAll.Click
        For I = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(I).Checked = False
        Next
    End Sub

    Private Sub btnCurrentConf_Click(sender As Object, e As EventArgs) Handles btnCurrentConf.Click
        CheckCurrentConfiguration()
    End Sub

    ''' <summary>
    ''' Checks only the item whose text equals the active configuration's name, case-insensitively
    ''' under Option Compare Text, and unchecks all others.
    ''' </summary>
    Private Sub CheckCurrentConfiguration()
        Dim activeConfigName As String = CType(swModel.GetActiveConfiguration(), Configuration).Name
        For I = 0 To lstConfigNames.Items.Count - 1
            If lstConfigNames.Items(I).Text = activeConfigName Then
                lstConfigNames.Items(I).Checked = True
            Else
                lstConfigNames.Items(I).Checked = False
            End If
        Next
    End Sub

    Private Sub chkFilenameONLY_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilenameONLY.CheckedChanged
        SetFilenameONLYState()
    End Sub

    Private Sub SetFilenameONLYState()
        If chkFilenameONLY.Checked = True Then
            lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*2901") & ">"
        Else
            lblPreview.Text = "<" & ReadFromLanguageFile(Me.Name, "*2901") & "> - <" & ReadFromLanguageFile(Me.Name, "*2908") & ">"
        End If
    End Sub

    ''' <summary>
    ''' Runs on every single check change. With more than one configuration checked, filename-only
    ''' is forced off and disabled, because identical names would overwrite each other. With zero or
    ''' one checked, it is forced on and enabled.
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


    ''' <summary>
    ''' Hides this form, saves settings, shows the part menu modally, and disposes this form once
    ''' the menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        Dim f As New frmPart
        f.ShowDialog()
        Me.Dispose()
    End Sub

    Private Sub chkFilenameFromProps_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilenameFromProps.CheckedChanged
        SetFileFromPropState()
    End Sub

    ''' <summary>
    ''' Rejects a path that is blank, names an existing file, or is not an existing directory, each
    ''' with its own message. On success the trimmed path with a trailing separator is written back
    ''' to the text box. ArgumentException and any other exception are reported with different
    ''' messages, and the method returns False in both cases.
    ''' </summary>
    Private Function ValidateFolderPath() As Boolean
        Try
            Dim folderPath As String = txtFolderPath.Text.Trim()

            ' Prüfen ob Pfad leer
            If String.IsNullOrWhiteSpace(folderPath) Then
                MsgBox(msgtext(0))
                Return False
            End If


            ' Prüfen ob die eingegebene Datei (kein Ordner) vorhanden ist
            If IO.File.Exists(folderPath) Then
                MsgBox(msgtext(7))
                Return False
            End If

            ' Sicherstellen, dass ausgegebener Dateipfad gültig ist
            If Not IO.Directory.Exists(folderPath) Then
                MsgBox(msgtext(8))
                Return False
            End If

            ' Sicherstellen, dass Dateipfad mit "/" endet.
            If Not folderPath.EndsWith("/") Then
                folderPath = folderPath & "/"
            End If

            ' Textfeld mit validierten Pfad ausfüllen.
            txtFolderPath.Text = folderPath
            Return True
        Catch ex As ArgumentException
            MsgBox(msgtext(9))
            Return False
        Catch ex As Exception
            MsgBox(msgtext(10) & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Property mode enables the template box and locks the file name box with a placeholder text.
    ''' It forces filename-only off and swaps the save button caption. Leaving property mode
    ''' restores the current file name, the preview and the default caption.
    ''' </summary>
    Private Sub SetFileFromPropState()
        If chkFilenameFromProps.Checked = True Then
            txtFilenameFromProps.Enabled = True
            txtFileName.Enabled = False
            txtFileName.Text = msgtext(5)
            chkFilenameONLY.Checked = False
            chkFilenameONLY.Enabled = False
            lblPreview.Text = msgtext(5)
            cmdSaveFiles.Text = msgtext(6)
        Else
            txtFilenameFromProps.Enabled = False
            txtFileName.Enabled = True
            txtFileName.Text = GetCurrFileName()
            chkFilenameONLY.Enabled = True
            SetFilenameONLYState()
            cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*2902")
            SetFilenameONLYState()
        End If
    End Sub

    ''' <summary>
    ''' Only a close started by the user runs the global close routine.
    ''' </summary>
    Private Sub frmPartSaveAs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into the shared flag; the six handlers below do the same for their
    ''' formats.
    ''' </summary>
    Private Sub chkFormatFolders_CheckedChanged(sender As Object, e As EventArgs) Handles chkFormatFolders.CheckedChanged
        If chkFormatFolders.Checked Then
            _chkFormatFoldersBool = True
        Else
            _chkFormatFoldersBool = False
        End If
    End Sub

    Private Sub IgesCheck_CheckedChanged(sender As Object, e As EventArgs) Handles IgesCheck.CheckedChanged
        If IgesCheck.Checked Then
            _IgesCheckBool = True
        Else
            _IgesCheckBool = False
        End If
    End Sub

    Private Sub StepCheck203_CheckedChanged(sender As Object, e As EventArgs) Handles StepCheck203.CheckedChanged
        If StepCheck203.Checked Then
            _StepCheck203Bool = True
        Else
            _StepCheck203Bool = False
        End If
    End Sub

    Private Sub StepCheck214_CheckedChanged(sender As Object, e As EventArgs) Handles StepCheck214.CheckedChanged
        If StepCheck214.Checked Then
            _StepCheck214Bool = True
        Else
            _StepCheck214Bool = False
        End If
    End Sub

    Private Sub X_BCheck_CheckedChanged(sender As Object, e As EventArgs) Handles X_BCheck.CheckedChanged
        If X_BCheck.Checked Then
            _X_BCheckBool = True
        Else
            _X_BCheckBool = False
        End If
    End Sub

    Private Sub X_TCheck_CheckedChanged(sender As Object, e As EventArgs) Handles X_TCheck.CheckedChanged
        If X_TCheck.Checked Then
            _X_TCheckBool = True
        Else
            _X_TCheckBool = False
        End If
    End Sub

    Private Sub SatCheck_CheckedChanged(sender As Object, e As EventArgs) Handles SatCheck.CheckedChanged
        If SatCheck.Checked Then
            _SatCheckBool = True
        Else
            _SatCheckBool = False
        End If
    End Sub

    Private Sub StlCheck_CheckedChanged(sender As Object, e As EventArgs) Handles StlCheck.CheckedChanged
        If StlCheck.Checked Then
            _StlCheckBool = True
        Else
            _StlCheckBool = False
        End If
    End Sub

    Private Sub chkManualPath_CheckedChanged(sender As Object, e As EventArgs) Handles chkManualPath.CheckedChanged
        SetManualPathState()
    End Sub

    ''' <summary>
    ''' With manual entry the path box is editable. Otherwise it is read-only and disabled, so the
    ''' path changes only through the folder buttons.
    ''' </summary>
    Private Sub SetManualPathState()
        If chkManualPath.Checked Then
            txtFolderPath.ReadOnly = False
            txtFolderPath.Enabled = True
        Else
            txtFolderPath.ReadOnly = True
            txtFolderPath.Enabled = False
        End If
    End Sub

    Private Sub txtFolderPath_TextChanged(sender As Object, e As EventArgs) Handles txtFolderPath.TextChanged

    End Sub
End Class
