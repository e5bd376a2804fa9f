' Gives a form for bulk-editing the configurations of the active SolidWorks model. It has three
' tabs: BOM part-number naming and advanced per-configuration flags, deleting configurations, and
' adding or deleting custom properties across configurations. Load takes the active document once
' into swModel, loads the localized texts, then fills each tab. Every action that changes the
' model calls the three TablePage initialisers again, so the grid, lists and property combos show
' the new state. Option choices go to user settings through WriteSingleUserSettings and come back
' in LoadSettings. Option Compare Text makes every "=" and Select Case string test in this form
' case-insensitive.
Option Compare Text
Option Explicit On
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Globalization
Imports System.Text.RegularExpressions


Public Class frmPartConfigurationManager

    ''' <summary>
    ''' The document being edited, taken from swApp.ActiveDoc when the form loads and used by every
    ''' later call.
    ''' </summary>
    Dim swModel As ModelDoc2
        Dim ConfigCount As Integer
        Const quote As String = """"
        ''' <summary>
        ''' Labels of the four property types in cbType. The index matters: 0 is text, 1 is date, 2
        ''' is number and 3 is yes/no, as mapped in btnGenerateOrUpdateProperties_Click and tested
        ''' by index 3 in cbType_SelectedIndexChanged.
        ''' </summary>
        Dim OptionText(3) As String
        ''' <summary>
        ''' Localized message texts. Indexes 0 to 9 hold message-box texts and 10 and 11 hold the
        ''' grid headers; the other slots stay empty.
        ''' </summary>
        Dim msgtext(99) As String
        ''' <summary>
        ''' Rows of non-derived configurations (Name, AlternateName). It is the grid's data source,
        ''' so values edited in the grid land here, and SetBOMOptions reads them back.
        ''' </summary>
        Dim ConfDataTableData As DataTable
    Private Sub frmPartConfigurationManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the analytic sender on a background thread, so it can't delay the form or keep the
        ' process alive after close.
        Dim analyticThread As New System.Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        analyticThread.Start(Me.Name)

        swModel = swApp.ActiveDoc

        ' Must run before the tab initialisers, because the grid columns take their headers from
        ' msgtext(10) and msgtext(11) and cbType takes its items from OptionText.
        SetFormLanguage()
        TablePage1_Initialisieren()
        TablePage2_Initialisieren()
        TablePage3_Initialisieren()
    End Sub
    Private Sub SetFormLanguage()
        ' Fills the form from the language file under this form's name. A few keys feed both a
        ' control and a msgtext slot, so the same text appears in both places.
        OptionText(0) = ReadFromLanguageFile(Me.Name, "*4600")
        OptionText(1) = ReadFromLanguageFile(Me.Name, "*4601")
        OptionText(2) = ReadFromLanguageFile(Me.Name, "*4602")
        OptionText(3) = ReadFromLanguageFile(Me.Name, "*4603")
        tcpOptions.Text = ReadFromLanguageFile(Me.Name, "*4604")
        tcpDeleteConfigs.Text = ReadFromLanguageFile(Me.Name, "*4605")
        tcpProperties.Text = ReadFromLanguageFile(Me.Name, "*4606")
        lblOptionDes.Text = ReadFromLanguageFile(Me.Name, "*4607")
        gbBOMNameOptions.Text = ReadFromLanguageFile(Me.Name, "*4608")
        rbDocumentname.Text = ReadFromLanguageFile(Me.Name, "*4609")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4610")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4611")
        rbConfigurationname.Text = ReadFromLanguageFile(Me.Name, "*4612")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*4612")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*4613")
        rbUserSpecificName.Text = ReadFromLanguageFile(Me.Name, "*4613")
        gbReplacementName.Text = ReadFromLanguageFile(Me.Name, "*4614")
        rbRepDocumentName.Text = ReadFromLanguageFile(Me.Name, "*4615")
        rbRepConfigurationName.Text = ReadFromLanguageFile(Me.Name, "*4616")
        btnSetBOMOptionsONLY.Text = ReadFromLanguageFile(Me.Name, "*4617")
        gbAdvancedOptions.Text = ReadFromLanguageFile(Me.Name, "*4618")
        chkSuppressNewFeatures.Text = ReadFromLanguageFile(Me.Name, "*4619")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4620")
        chkAddRebuildSaveMark.Text = ReadFromLanguageFile(Me.Name, "*4621")
        btnSetAdvancedOptions.Text = ReadFromLanguageFile(Me.Name, "*4622")
        btnSetBOMandAdvancedOptions.Text = ReadFromLanguageFile(Me.Name, "*4623")

        lstConfigNames.Columns.Item(0).Text = ReadFromLanguageFile(Me.Name, "*4624")
        lstConfigNames2.Columns.Item(0).Text = ReadFromLanguageFile(Me.Name, "*4624")
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*4625")
        cmdCheckAll2.Text = ReadFromLanguageFile(Me.Name, "*4625")
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*4626")
        cmdUncheckAll2.Text = ReadFromLanguageFile(Me.Name, "*4626")
        gbDeleteConfiguration.Text = ReadFromLanguageFile(Me.Name, "*4627")
        gbExceptions.Text = ReadFromLanguageFile(Me.Name, "*4628")
        lblDesDeleteConfigurations1.Text = ReadFromLanguageFile(Me.Name, "*4629")
        lblDesDeleteConfigurations2.Text = ReadFromLanguageFile(Me.Name, "*4630")
        lblDeleteParentHint.Text = ReadFromLanguageFile(Me.Name, "*4631")
        btnDeleteSelectedConfigurations.Text = ReadFromLanguageFile(Me.Name, "*4632")
        gbPropertyAddUpdate.Text = ReadFromLanguageFile(Me.Name, "*4633")
        gbName.Text = ReadFromLanguageFile(Me.Name, "*4634")
        gbType.Text = ReadFromLanguageFile(Me.Name, "*4635")
        gbValue.Text = ReadFromLanguageFile(Me.Name, "*4636")
        rbNewProperty.Text = ReadFromLanguageFile(Me.Name, "*4637")
        rbExistingProperty.Text = ReadFromLanguageFile(Me.Name, "*4638")
        btnGenerateOrUpdateProperties.Text = ReadFromLanguageFile(Me.Name, "*4639")
        gbDeleteProperty.Text = ReadFromLanguageFile(Me.Name, "*4640")
        btnDeletePropertieFromConfig.Text = ReadFromLanguageFile(Me.Name, "*4641")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4642")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4643")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4644")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4645")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4646")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4647")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4648")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4649")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4650")
    End Sub
    ''' <summary>
    ''' Returns True when the trimmed text contains at least one character outside 0-9, so True
    ''' means the text is not a plain digit string: "42" gives False and "12.5" gives True because
    ''' of the dot.
    ''' </summary>
    Private Function IntOnly(MyValue As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(MyValue.Trim, "[^0-9]+")
    End Function
    ''' <summary>
    ''' Rebuilds the grid columns before binding the table, then sets the user-specific option as
    ''' the default. LoadSettings may override that default with a stored choice.
    ''' </summary>
    Private Sub TablePage1_Initialisieren()
        dgvConfigurationNames_Initialisieren()
        CreateConfigDataTable()
        rbUserSpecificName.Checked = True
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Lists the configurations that can be deleted. The active configuration and derived
    ''' configurations are left out, so neither can be checked for deletion.
    ''' </summary>
    Private Sub TablePage2_Initialisieren()
        Dim configNames = swModel.GetConfigurationNames
        Dim configType As Configuration
        Dim activeConf As String = swApp.GetActiveConfigurationName(swModel.GetPathName)
        lstConfigNames.Items.Clear()

        For Each configName In configNames
            configType = swModel.GetConfigurationByName(configName)
            If Not configName.ToString = activeConf Then
                If configType.IsDerived = False Then
                    lstConfigNames.Items.Add(configName.ToString)
                End If
            End If
        Next
    End Sub
        ''' <summary>
        ''' Fills the property tab. All non-derived configurations are listed, including the active
        ''' one, and both property combos are bound to their own list from
        ''' LoadPropertiesFromConfigs, so choosing in one does not move the other.
        ''' </summary>
        Private Sub TablePage3_Initialisieren()
            Dim configNames = swModel.GetConfigurationNames
            Dim configType As Configuration
            lstConfigNames2.Items.Clear()

            For Each configName In configNames
                configType = swModel.GetConfigurationByName(configName)
                If configType.IsDerived = False Then
                    lstConfigNames2.Items.Add(configName.ToString)
                End If
            Next

            cmbProperties.DataSource = LoadPropertiesFromConfigs()
            cmbProperties2.DataSource = LoadPropertiesFromConfigs()
            ' With no properties found, there is nothing to pick for deletion, so the delete combo
            ' and its button are switched off.
            If cmbProperties.Items.Count = 0 Then
                cmbProperties.Enabled = False
                btnDeletePropertieFromConfig.Enabled = False
            Else
                cmbProperties.Enabled = True
                btnDeletePropertieFromConfig.Enabled = True
            End If

            If cmbProperties2.Items.Count = 0 Then
                rbNewProperty.Checked = True
                rbExistingProperty.Enabled = False
            Else
                rbExistingProperty.Enabled = True
            End If

            ' The new-property option is always reselected here, even when existing properties are
            ' available.
            rbNewProperty.Checked = True
            cbType.Items.Clear()
            ' Adding items after Clear and then setting SelectedIndex to 0 raises
            ' SelectedIndexChanged. That rebuilds the value input as a TextBox for the text type.
            cbType.Items.AddRange(New Object() {OptionText(0), OptionText(1), OptionText(2), OptionText(3)})
            cbType.SelectedIndex = 0
        End Sub
        ''' <summary>
        ''' Restores the stored choices. A radio button is only set when its stored value is "True",
        ''' so missing settings keep the defaults set earlier. The two checkboxes are set explicitly
        ''' either way.
        ''' </summary>
        Private Sub LoadSettings()
            Select Case ReadSingleUserSettings(Me.Name, rbDocumentname.Name)
                Case = "True"
                    rbDocumentname.Checked = True
            End Select
            Select Case ReadSingleUserSettings(Me.Name, rbConfigurationname.Name)
                Case = "True"
                    rbConfigurationname.Checked = True
            End Select
            Select Case ReadSingleUserSettings(Me.Name, rbUserSpecificName.Name)
                Case = "True"
                    rbUserSpecificName.Checked = True
            End Select
            Select Case ReadSingleUserSettings(Me.Name, rbRepDocumentName.Name)
                Case = "True"
                    rbRepDocumentName.Checked = True
            End Select
            Select Case ReadSingleUserSettings(Me.Name, rbRepConfigurationName.Name)
                Case = "True"
                    rbRepConfigurationName.Checked = True
            End Select
            Select Case ReadSingleUserSettings(Me.Name, chkAddRebuildSaveMark.Name)
                Case = "True"
                    chkAddRebuildSaveMark.Checked = True
                Case Else
                    chkAddRebuildSaveMark.Checked = False
            End Select
            Select Case ReadSingleUserSettings(Me.Name, chkSuppressNewFeatures.Name)
                Case = "True"
                    chkSuppressNewFeatures.Checked = True
                Case Else
                    chkSuppressNewFeatures.Checked = False
            End Select
        End Sub
    ''' <summary>
    ''' Makes a disabled grid look disabled. It greys the cells and headers, clears the current cell
    ''' and makes the grid read-only. EnableHeadersVisualStyles has to be False, or the header
    ''' colors set here are ignored.
    ''' </summary>
    Private Sub dgvConfigurationNames_EnabledChanged(sender As Object, e As EventArgs) Handles dgvConfigurationNames.EnabledChanged
        If dgvConfigurationNames.Enabled = False Then
            With dgvConfigurationNames
                .DefaultCellStyle.BackColor = SystemColors.Control
                .DefaultCellStyle.ForeColor = SystemColors.GrayText
                .ColumnHeadersDefaultCellStyle.BackColor = SystemColors.Control
                .ColumnHeadersDefaultCellStyle.ForeColor = SystemColors.GrayText
                .CurrentCell = Nothing
                .ReadOnly = True
                .EnableHeadersVisualStyles = False
            End With
        Else
            With dgvConfigurationNames
                .DefaultCellStyle.BackColor = SystemColors.Window
                .DefaultCellStyle.ForeColor = SystemColors.ControlText
                .ColumnHeadersDefaultCellStyle.BackColor = SystemColors.Window
                .ColumnHeadersDefaultCellStyle.ForeColor = SystemColors.ControlText
                .ReadOnly = False
                .EnableHeadersVisualStyles = True
            End With
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ConfDataTableData from the model each time it is called. The Unique constraint on
    ''' Name makes a duplicate configuration name throw when its row is added.
    ''' </summary>
    Private Sub CreateConfigDataTable()
        ConfDataTableData = New DataTable()
        Dim idColumn As DataColumn = ConfDataTableData.Columns.Add("Name", GetType(System.String))
        idColumn.Unique = True
        ConfDataTableData.Columns.Add("Value", GetType(System.String))
        Dim ConfigCount As Integer
        ConfigCount = swModel.GetConfigurationCount
        Dim swConf As Configuration
        Dim configNames = swModel.GetConfigurationNames

        ' Loops by index over GetConfigurationNames, up to GetConfigurationCount, and keeps only
        ' non-derived configurations. Each row holds the configuration name and its current
        ' AlternateName.
        For i As Integer = 0 To ConfigCount - 1
            swConf = swModel.GetConfigurationByName(configNames(i))
            If swConf.IsDerived = False Then
                ConfDataTableData.Rows.Add(swConf.Name, swConf.AlternateName)
            End If
        Next
        dgvConfigurationNames.DataSource = ConfDataTableData
    End Sub
    ''' <summary>
    ''' Collects the distinct custom property names found in the configurations' property managers.
    ''' Duplicates across configurations are kept once, in the order they are first met.
    ''' </summary>
    Private Function LoadPropertiesFromConfigs() As List(Of String)
        Dim routine As List(Of String)
        Dim ConfigCount As Integer = swModel.GetConfigurationCount()
        Dim configNames = swModel.GetConfigurationNames
        Dim swconf As Configuration
        Dim properties As New List(Of String)

        For i As Integer = 0 To ConfigCount - 1
            swconf = swModel.GetConfigurationByName(configNames(i))
            Dim cpmConfOrDoc As CustomPropertyManager
            cpmConfOrDoc = swconf.CustomPropertyManager

            Dim nPropCount As Integer = cpmConfOrDoc.Count
            Dim vPropNames As Object, vType As Object, vlink As Object, vValue As Object, vResValue As Object

            ' GetAll3 fills parallel arrays indexed like the names, so vlink(pCount) belongs to
            ' vPropNames(pCount). The loop bound comes from Count, read before the call.
            cpmConfOrDoc.GetAll3(vPropNames, vType, vValue, vResValue, vlink)
            For pCount = 0 To nPropCount - 1
                ' A name is kept only when IsCustomPropertyEditable returns False for this
                ' configuration and its link flag is 0.
                If Not cpmConfOrDoc.IsCustomPropertyEditable(vPropNames(pCount), swconf.Name) And vlink(pCount) = 0 Then
                    If Not properties.Contains(vPropNames(pCount)) Then
                        properties.Add(vPropNames(pCount))
                    End If
                End If
            Next pCount
        Next i
        routine = properties
        Return routine
    End Function
    ''' <summary>
    ''' Saves all seven option states before handing over to GlobalCloseRoutine.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        WriteSingleUserSettings(Me.Name, rbDocumentname.Name, CStr(rbDocumentname.Checked))
        WriteSingleUserSettings(Me.Name, rbConfigurationname.Name, CStr(rbConfigurationname.Checked))
        WriteSingleUserSettings(Me.Name, rbUserSpecificName.Name, CStr(rbUserSpecificName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepDocumentName.Name, CStr(rbRepDocumentName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepConfigurationName.Name, CStr(rbRepConfigurationName.Checked))
        WriteSingleUserSettings(Me.Name, chkAddRebuildSaveMark.Name, CStr(chkAddRebuildSaveMark.Checked))
        WriteSingleUserSettings(Me.Name, chkSuppressNewFeatures.Name, CStr(chkSuppressNewFeatures.Checked))
        GlobalCloseRoutine()
    End Sub
    ''' <summary>
    ''' The grid of replacement names and the fallback group only matter for the user-specific
    ''' option, so they are enabled only while it is checked. This also runs when LoadSettings
    ''' checks a radio button.
    ''' </summary>
    Private Sub rbUserSpecificName_CheckedChanged(sender As Object, e As EventArgs) Handles rbUserSpecificName.CheckedChanged
        If rbUserSpecificName.Checked = True Then
            dgvConfigurationNames.Enabled = True
            gbReplacementName.Enabled = True
        Else
            dgvConfigurationNames.Enabled = False
            gbReplacementName.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs the BOM step first, then the advanced flags. Each saves its own settings.
    ''' </summary>
    Private Sub btnSetBOMandAdvancedOptions_Click(sender As Object, e As EventArgs) Handles btnSetBOMandAdvancedOptions.Click
        SetBOMOptions()
        SetAdvancedOptions()
    End Sub
    ''' <summary>
    ''' Unbinds and clears the old columns so repeated calls don't stack columns. The two columns
    ''' bind by DataPropertyName to the table's "Name" and "Value" columns. Only the name column is
    ''' read-only, so only the alternate name can be edited.
    ''' </summary>
    Private Sub dgvConfigurationNames_Initialisieren()
        dgvConfigurationNames.DataSource = Nothing
        ' Each refresh builds the two columns anew; the old ones go first.
        dgvConfigurationNames.Columns.Clear()

        Dim configurationNames As New DataGridViewTextBoxColumn With {
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill,
            .HeaderText = msgtext(10),
            .DataPropertyName = "Name",
            .SortMode = DataGridViewColumnSortMode.NotSortable,
            .ReadOnly = True
        }

        Dim alternateNames As New DataGridViewTextBoxColumn With {
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill,
            .HeaderText = msgtext(11),
            .DataPropertyName = "Value",
            .SortMode = DataGridViewColumnSortMode.NotSortable
        }
        dgvConfigurationNames.RowHeadersVisible = False
        dgvConfigurationNames.Columns.AddRange(configurationNames, alternateNames)
    End Sub
    Private Sub btnSetBOMOptionsONLY_Click(sender As Object, e As EventArgs) Handles btnSetBOMOptionsONLY.Click
        SetBOMOptions()
    End Sub
    ''' <summary>
    ''' Applies the chosen BOM part-number source to each configuration in ConfDataTableData.
    ''' Derived configurations are not in the table, so they are left alone. When the option is
    ''' user-specific, each configuration's AlternateName comes from the grid, with a fallback for
    ''' blank cells, and UseAlternateNameInBOM is turned on.
    ''' </summary>
    Private Sub SetBOMOptions()
        Dim ConfigCount As Integer
        ConfigCount = swModel.GetConfigurationCount
        Dim swConf As Configuration
        Dim configNames = swModel.GetConfigurationNames

        ' Runs over the table rows, not the model's list, so the values come from what the user
        ' edited in the grid.
        For i As Integer = 0 To ConfDataTableData.Rows.Count - 1
            swConf = swModel.GetConfigurationByName(ConfDataTableData.Rows(i).Field(Of String)("Name"))
            If rbDocumentname.Checked = True Then
                swConf.BOMPartNoSource = 1
            ElseIf rbConfigurationname.Checked = True Then
                swConf.BOMPartNoSource = 2
            ElseIf rbUserSpecificName.Checked = True Then
                swConf.BOMPartNoSource = 8
                Dim ReplacementValue As String = ConfDataTableData.Rows(i).Field(Of String)("Value")
                ' A blank or whitespace-only cell falls back to either the configuration name or
                ' the document title, depending on the replacement option.
                If Trim(ReplacementValue) <> "" Then
                    swConf.AlternateName = ReplacementValue
                Else
                    If rbRepConfigurationName.Checked = True Then
                        swConf.AlternateName = swConf.Name
                    Else
                        Dim ModelTitle As String = swModel.GetTitle
                        ' Strips a 7-character part or assembly extension, case-insensitively. For
                        ' example, a title "Bracket.SLDPRT" gives "Bracket", while a title shown
                        ' without an extension, such as "Bracket", is used as it is.
                        If UCase(Strings.Right(ModelTitle, 7)) = ".SLDPRT" Or UCase(Strings.Right(ModelTitle, 7)) = ".SLDASM" Then
                            swConf.AlternateName = Strings.Left(ModelTitle, Len(ModelTitle) - 7)
                        Else
                            swConf.AlternateName = ModelTitle
                        End If
                    End If
                End If
                swConf.UseAlternateNameInBOM = True
            Else
                ' Reached only when none of the three source options is checked. It then uses the
                ' same source as the document-name option.
                swConf.BOMPartNoSource = 1
            End If
        Next i
        ' Reloads the table from the model, so the grid shows the alternate names that were
        ' actually stored, fallbacks included.
        CreateConfigDataTable()
        WriteSingleUserSettings(Me.Name, rbDocumentname.Name, CStr(rbDocumentname.Checked))
        WriteSingleUserSettings(Me.Name, rbConfigurationname.Name, CStr(rbConfigurationname.Checked))
        WriteSingleUserSettings(Me.Name, rbUserSpecificName.Name, CStr(rbUserSpecificName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepDocumentName.Name, CStr(rbRepDocumentName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepConfigurationName.Name, CStr(rbRepConfigurationName.Checked))
    End Sub
    ''' <summary>
    ''' Sets SuppressNewFeatures and AddRebuildSaveMark on every configuration from the two
    ''' checkboxes. Derived configurations are included here, unlike in SetBOMOptions, because the
    ''' loop runs over the model's full name list.
    ''' </summary>
    Private Sub SetAdvancedOptions()
        Dim ConfigCount As Integer
        ConfigCount = swModel.GetConfigurationCount
        Dim swConf As Configuration
        Dim configNames = swModel.GetConfigurationNames
        For i As Integer = 0 To ConfigCount - 1
            swConf = swModel.GetConfigurationByName(configNames(i))
            If chkSuppressNewFeatures.Checked Then
                swConf.SuppressNewFeatures = True
            Else
                swConf.SuppressNewFeatures = False
            End If
            If chkAddRebuildSaveMark.Checked Then
                swConf.AddRebuildSaveMark = True
            Else
                swConf.AddRebuildSaveMark = False
            End If
        Next i
        WriteSingleUserSettings(Me.Name, chkAddRebuildSaveMark.Name, CStr(chkAddRebuildSaveMark.Checked))
        WriteSingleUserSettings(Me.Name, chkSuppressNewFeatures.Name, CStr(chkSuppressNewFeatures.Checked))
    End Sub
    Private Sub btnSetAdvancedOptions_Click(sender As Object, e As EventArgs) Handles btnSetAdvancedOptions.Click
        SetAdvancedOptions()
    End Sub
    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click
        For I As Integer = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(I).Checked = True
        Next
    End Sub
    Private Sub cmdUncheckAll_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll.Click
        For I As Integer = 0 To lstConfigNames.Items.Count - 1
            lstConfigNames.Items(I).Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Deletes each checked configuration and reports how many of the checked ones
    ''' DeleteConfiguration2 actually removed. With none checked, it only shows a hint and returns.
    ''' </summary>
    Private Sub btnDeleteSelectedConfigurations_Click(sender As Object, e As EventArgs) Handles btnDeleteSelectedConfigurations.Click
        Dim NumSelectedConfigs As Integer = lstConfigNames.CheckedItems.Count
        If NumSelectedConfigs = 0 Then
            MessageBox.Show(msgtext(2), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim NumDeleted As Integer = 0
        For i As Integer = 0 To lstConfigNames.Items.Count - 1
            If lstConfigNames.Items.Item(i).Checked Then
                ' Counts a deletion only when DeleteConfiguration2 returns True. For example, 3
                ' checked with 1 failure reports 2 of 3.
                If swModel.DeleteConfiguration2(lstConfigNames.Items.Item(i).Text) Then
                    NumDeleted += 1
                End If
            End If
        Next i
        MessageBox.Show(msgtext(3) + " " + CStr(NumDeleted) + " " + msgtext(4) + " " + CStr(NumSelectedConfigs) + " " + msgtext(5), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' All three tabs list configurations, so each is rebuilt to drop the deleted ones.
        TablePage1_Initialisieren()
        TablePage2_Initialisieren()
        TablePage3_Initialisieren()
    End Sub
    Private Sub cmdCheckAll2_Click(sender As Object, e As EventArgs) Handles cmdCheckAll2.Click
        For I As Integer = 0 To lstConfigNames2.Items.Count - 1
            lstConfigNames2.Items(I).Checked = True
        Next
    End Sub
    Private Sub cmdUncheckAll2_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll2.Click
        For I As Integer = 0 To lstConfigNames2.Items.Count - 1
            lstConfigNames2.Items(I).Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Removes the property named in cmbProperties from each checked configuration. The form is
    ''' hidden behind a wait form while the model is changed, and the property lists are rebuilt
    ''' afterwards.
    ''' </summary>
    Private Sub btnDeletePropertieFromConfig_Click(sender As Object, e As EventArgs) Handles btnDeletePropertieFromConfig.Click
        Dim NumSelectedConfigs As Integer = lstConfigNames2.CheckedItems.Count
        If NumSelectedConfigs = 0 Then
            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Hide()
        Dim waitForm As New frmWait
        waitForm.Show()

        For i As Integer = 0 To lstConfigNames2.Items.Count - 1
            If lstConfigNames2.Items.Item(i).Checked = True Then
                ' Gets the property manager by configuration name through the model extension. The
                ' lookup is by the list item's text.
                Dim swconf As CustomPropertyManager = swModel.Extension.CustomPropertyManager(lstConfigNames2.Items.Item(i).Text)
                Dim nPropCount As Integer = swconf.Count
                Dim vPropNames As Object, vType As Object, vlink As Object, vValue As Object, vResValue As Object
                swconf.GetAll3(vPropNames, vType, vValue, vResValue, vlink)

                For j As Integer = 0 To nPropCount - 1
                    ' The name must match the combo text. Under Option Compare Text the match
                    ' ignores case, so a differently cased name is deleted too.
                    If vPropNames(j) = cmbProperties.Text Then
                        Dim result As Boolean = swconf.Delete2(vPropNames(j).ToString)
                    End If
                Next j
            End If
        Next i

        TablePage1_Initialisieren()
        TablePage2_Initialisieren()
        TablePage3_Initialisieren()

        ' Each combo gets its own BindingSource over a separate list, so their selections stay
        ' independent. DataSource is cleared before Items.Clear, because items of a bound combo
        ' can't be cleared.
        Dim bs1 = New BindingSource
        bs1.DataSource = LoadPropertiesFromConfigs()
        Dim bs2 = New BindingSource
        bs2.DataSource = LoadPropertiesFromConfigs()

        cmbProperties.DataSource = Nothing
        cmbProperties2.DataSource = Nothing
        cmbProperties.Items.Clear()
        cmbProperties2.Items.Clear()
        cmbProperties.DataSource = bs1
        cmbProperties2.DataSource = bs2

        waitForm.Close()
        Me.Show()

        MessageBox.Show(msgtext(8), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Only one name source is active at a time: the free-text box for a new name, or
    ''' cmbProperties2 for an existing one.
    ''' </summary>
    Private Sub rbNewProperty_CheckedChanged(sender As Object, e As EventArgs) Handles rbNewProperty.CheckedChanged
        If rbNewProperty.Checked = True Then
            txtNewProperty.Enabled = True
            cmbProperties2.Enabled = False
        Else
            txtNewProperty.Enabled = False
            cmbProperties2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Replaces the value input to suit the chosen type. The yes/no type (index 3) gets a fixed
    ''' Yes/No drop-down, and every other type gets a TextBox checked on Leave. Both are named
    ''' "undefValue", the key that MyValueControl_Leave and btnGenerateOrUpdateProperties_Click use
    ''' to find the current input.
    ''' </summary>
    Private Sub cbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbType.SelectedIndexChanged
        gbValue.Controls.Clear()
        If cbType.SelectedIndex = 3 Then
            Dim cb As New ComboBox
            Me.Controls.Remove(cb)
            cb.Name = "undefValue"
            cb.Left = 30
            cb.Top = 30
            cb.Width = 250
            cb.Height = 20
            With cb
                .Items.Add("Yes")
                .Items.Add("No")
                .Visible = True
                .DropDownStyle = ComboBoxStyle.DropDownList
            End With
            gbValue.Controls.Add(cb)
            ' Yes is preselected, so the yes/no value is never empty.
            cb.SelectedIndex = 0
        Else
            Dim tb As New TextBox
            Me.Controls.Remove(tb)
            tb.Name = "undefValue"
            tb.Left = 30
            tb.Top = 30
            tb.Width = 250
            tb.Height = 20
            tb.Visible = True
            AddHandler tb.Leave, AddressOf MyValueControl_Leave
            gbValue.Controls.Add(tb)
        End If

    End Sub
    ''' <summary>
    ''' Checks the typed value when the TextBox loses focus, and only for non-blank text. The number
    ''' type only warns and keeps the text; the date type either normalizes the text or clears it.
    ''' </summary>
    Protected Sub MyValueControl_Leave(sender As Object, e As EventArgs)
        Dim tb As TextBox = gbValue.Controls("undefValue")
        If cbType.Text = OptionText(2) AndAlso Trim(tb.Text) <> "" Then
            ' A warning shows whenever the text holds a non-digit, so signs, decimal points and
            ' spaces inside the number all trigger it.
            If IntOnly(tb.Text) = True Then
                MessageBox.Show(
                    msgtext(0),
                    "SWXHelper",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation)
            End If
        ElseIf cbType.Text = OptionText(1) AndAlso Trim(tb.Text) <> "" Then
            ' Accepts day-month-year with a one- or two-digit day and month, a four-digit year,
            ' and "-", "." or "/" as the separator. Month-first input is not among these formats.
            Dim formats() As String = {"d-MM-yyyy", "dd-MM-yyyy", "dd-M-yyyy", "d-M-yyyy",
                "d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy",
                "d/MM/yyyy", "dd/MM/yyyy", "dd/M/yyyy", "d/M/yyyy"}
            Dim parsedDate As DateTime
            If DateTime.TryParseExact(tb.Text, formats, CultureInfo.InvariantCulture, DateTimeStyles.None, parsedDate) Then
                Console.WriteLine("Success! {0}", parsedDate.ToString)
                Dim culture As String = "dd.MM.yyyy"
                ' Rewrites any accepted form as zero-padded dd.MM.yyyy, so every stored date has
                ' the same layout.
                tb.Text = parsedDate.ToString(culture)
            Else
                MessageBox.Show(
                    msgtext(1),
                    "SWXHelper",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation)
                ' Input that can't be parsed is cleared, so a bad date can't be saved.
                tb.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds or overwrites one custom property on every checked configuration, using the chosen
    ''' name, type and value. It first checks that at least one configuration is checked and that a
    ''' new-property name is not blank.
    ''' </summary>
    Private Sub btnGenerateOrUpdateProperties_Click(sender As Object, e As EventArgs) Handles btnGenerateOrUpdateProperties.Click
        Dim NumSelectedConfigs As Integer = lstConfigNames2.CheckedItems.Count
        If NumSelectedConfigs = 0 Then
            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If rbNewProperty.Checked And Trim(txtNewProperty.Text) = "" Then
            MessageBox.Show(msgtext(9), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Hide()
        Dim waitForm As New frmWait
        waitForm.Show()

        For i As Integer = 0 To lstConfigNames2.Items.Count - 1
            If lstConfigNames2.Items.Item(i).Checked = True Then
                Dim swconf As CustomPropertyManager = swModel.Extension.CustomPropertyManager(lstConfigNames2.Items.Item(i).Text)
                Dim PropName As String
                Dim PropValue As String
                If rbNewProperty.Checked = True Then
                    PropName = txtNewProperty.Text
                ElseIf rbExistingProperty.Checked = True Then
                    PropName = cmbProperties2.Text
                Else
                    Exit Sub
                End If

                ' The type is matched by the combo's display text against OptionText, so it
                ' depends on SetFormLanguage having filled OptionText with the same strings as
                ' cbType's items.
                Dim cbTypeSelected As String = cbType.Text

                ' The cast depends on the value control created for the current type: a ComboBox
                ' for index 3 and a TextBox for all others.
                If cbType.SelectedIndex = 3 Then
                    Dim cb As ComboBox = CType(gbValue.Controls("undefValue"), ComboBox)
                    PropValue = cb.Text
                Else
                    Dim tb As TextBox = CType(gbValue.Controls("undefValue"), TextBox)
                    PropValue = tb.Text
                End If

                Dim PropType As String
                Select Case cbTypeSelected
                    Case OptionText(0)
                        PropType = CStr(swCustomInfoType_e.swCustomInfoText)
                    Case OptionText(1)
                        PropType = CStr(swCustomInfoType_e.swCustomInfoDate)
                    Case OptionText(2)
                        PropType = CStr(swCustomInfoType_e.swCustomInfoNumber)
                    Case OptionText(3)
                        PropType = CStr(swCustomInfoType_e.swCustomInfoYesOrNo)
                    Case Else
                        ' An unmatched type text falls back to a text property.
                        PropType = CStr(swCustomInfoType_e.swCustomInfoText)
                End Select
                ' With the delete-and-add option, an existing property of the same name is
                ' replaced, type included, rather than kept.
                Dim propresult As Long = swconf.Add3(PropName, CInt(PropType), PropValue, swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)
            End If
        Next i

        TablePage1_Initialisieren()
        TablePage2_Initialisieren()
        TablePage3_Initialisieren()

        Dim bs1 = New BindingSource
        bs1.DataSource = LoadPropertiesFromConfigs()
        Dim bs2 = New BindingSource
        bs2.DataSource = LoadPropertiesFromConfigs()

        cmbProperties.DataSource = Nothing
        cmbProperties2.DataSource = Nothing
        cmbProperties.Items.Clear()
        cmbProperties2.Items.Clear()
        cmbProperties.DataSource = bs1
        cmbProperties2.DataSource = bs2

        waitForm.Close()
        Me.Show()

        MessageBox.Show(msgtext(7), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Saves all option states, hides this form, and shows the part menu modally. This form is
    ''' disposed only after that dialog closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        WriteSingleUserSettings(Me.Name, rbDocumentname.Name, CStr(rbDocumentname.Checked))
        WriteSingleUserSettings(Me.Name, rbConfigurationname.Name, CStr(rbConfigurationname.Checked))
        WriteSingleUserSettings(Me.Name, rbUserSpecificName.Name, CStr(rbUserSpecificName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepDocumentName.Name, CStr(rbRepDocumentName.Checked))
        WriteSingleUserSettings(Me.Name, rbRepConfigurationName.Name, CStr(rbRepConfigurationName.Checked))
        WriteSingleUserSettings(Me.Name, chkAddRebuildSaveMark.Name, CStr(chkAddRebuildSaveMark.Checked))
        WriteSingleUserSettings(Me.Name, chkSuppressNewFeatures.Name, CStr(chkSuppressNewFeatures.Checked))
        Dim objfrmPart As New frmPart
        objfrmPart.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs GlobalCloseRoutine only when the user closes the window. Closes started by code don't
    ''' go through it here.
    ''' </summary>
    Private Sub frmPartConfigurationManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub
End Class
