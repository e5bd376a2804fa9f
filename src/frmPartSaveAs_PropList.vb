' Shows each listed configuration of the active SolidWorks part as a grid row and each listed
' custom property as a column, lets the user edit the values, and exports every configuration in
' each checked file format. Load sets texts, builds the grid columns, fills DataTableData from
' each configuration's property manager, checks for duplicate file names and empty cells, and
' reads the write-protection state. The export button is enabled only while both checks pass, and
' they run again after every cell edit. Edits reach the part only when ProtectionState is 2.
' Export fills the file-name template once per configuration, then calls ExportAs once per format,
' passing folder, extension and name through shared variables.
Option Compare Text

Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SWXHelper.frmPartSaveAs

Public Class frmPartSaveAs_PropList
    ''' <summary>
    ''' One row per configuration in ListOfConfigurations order: column 0 holds the configuration
    ''' name, and column n holds property ListOfProperties(n - 1).
    ''' </summary>
    Dim DataTableData As DataTable
    ''' <summary>
    ''' Result of CheckForWriteProtection. Only 2 lets grid edits be written back to the part.
    ''' </summary>
    Dim ProtectionState As Integer
    ''' <summary>
    ''' Cell text captured by CellBeginEdit, compared in CellEndEdit against NewValue to detect a
    ''' real change.
    ''' </summary>
    Dim OldValue As String
    Dim NewValue As String
    ''' <summary>
    ''' Full path of the file ExportAs last saved, also shown in the error message when a save
    ''' fails.
    ''' </summary>
    Dim PartNewNAme As String
    ''' <summary>
    ''' Localized texts. SetFormLanguage fills indices 0 to 9 only.
    ''' </summary>
    Dim msgtext(99) As String

    ' Opens home for Property handling
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        ' The menu opens modally, so this form is disposed and closed only after the menu has been
        ' closed.
        Dim frmNew As New frmPartSaveAs
        Hide()
        frmNew.ShowDialog()
        MyBase.Dispose()
        Close()
    End Sub

    ' Closes the Application
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Hide()
        ' Shutdown is handed to GlobalCloseRoutine after the form is hidden.
        GlobalCloseRoutine()
    End Sub

#Region "Form Load Or Close"
    ' Set Language for Form
    Private Sub SetFormLanguage()
        'Buttons
        cmdSaveFiles.Text = ReadFromLanguageFile(Me.Name, "*0001")
        ' Keys run in sequence across the form: buttons use *0001 to *0003, messages *0004 to
        ' *0013, and view options *0014 to *0016.
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*0002")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*0003")

        'Messagetexts
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*0004")
        ' Index n always reads key n + 4. For example, msgtext(9) comes from *0013 and becomes the
        ' Name column header in dgvProperties_Initialisieren, so this method must run first.
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*0005")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*0006")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*0007")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*0008")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*0009")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*0010")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*0011")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*0012")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*0013")

        'Display Options
        gbViewOptions.Text = ReadFromLanguageFile(Me.Name, "*0014")
        rbCells.Text = ReadFromLanguageFile(Me.Name, "*0015")
        rbFill.Text = ReadFromLanguageFile(Me.Name, "*0016")
    End Sub


    ' Form is Loaded
    Private Sub frmPartSaveAs_PropList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Write to logfile
        LogMessage("Loading list of properties", "")

        ' Set Language
        SetFormLanguage()

        ' Show .please wait. Window
        Dim WaitForm = New frmWait
        ' Order matters: grid columns come first, DataTableData must exist before the two checks
        ' read it, and the checks set the status labels shown when the form appears.
        WaitForm.Show()

        ' Initialize datagridview for Properties
        dgvProperties_Initialisieren()

        ' Define Datatable for Properties
        DefineAndBuildDataTable()

        ' Check for identical Names
        CheckForDoubleNames()

        ' Check for empty fields
        CheckForEmptyFields()

        ' Check for write protection
        ProtectionState = CheckForWriteProtection(swModelDoc.GetPathName)

        ' 0 and 3 are errors that show a message and close. 1 shows a lock icon and an info
        ' message, and edits then stay in the grid only. 2 shows an unlock icon. Any other value
        ' changes nothing here.
        Select Case ProtectionState
            Case 0
                MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                GlobalCloseRoutine()
            Case 1
                pbFileProtection.Image = My.Resources.Lock_24x24
                lblFileProtection.Text = msgtext(1)
                MessageBox.Show(msgtext(2), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 2
                pbFileProtection.Image = My.Resources.Unlock_24x24
                lblFileProtection.Text = msgtext(3)
            Case 3
                MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                GlobalCloseRoutine()
        End Select

        ' Both checks run again here to set the export button, even though Load has just called
        ' them.
        CheckSavingPermission()


        ' Close . please wait. Window
        WaitForm.Close()

        ' The form is shown only after the wait window closes, so the user sees the finished grid.
        Show()
        Activate()
    End Sub

#End Region

#Region "Plausibility checks"
    ' Check for redundent value sets or for empty values. Deactivate "export" button
    Private Sub CheckSavingPermission()
        ' Or, not OrElse, makes both checks always run, so each one updates its own label and icon
        ' even when the other has already failed.
        If CheckForDoubleNames() = True Or CheckForEmptyFields() = True Then
            cmdSaveFiles.Enabled = False
        Else
            cmdSaveFiles.Enabled = True
        End If
    End Sub

    ' Check for empty values in the table
    Private Function CheckForEmptyFields() As Boolean
        ' Stays False unless some cell is empty. The loops do not stop at the first hit, and a
        ' table with no rows reports no empty fields.
        Dim FoundEmptyField As Boolean
        Dim FoundEmptyFieldStatus As Boolean

        For i = 0 To DataTableData.Rows.Count - 1
            ' Starts at 1 so the Name column is skipped. Trim means a value of only spaces counts
            ' as empty.
            For InRow = 1 To DataTableData.Columns.Count - 1
                If Trim(DataTableData.Rows(i).Item(InRow).ToString()) = "" Then
                    FoundEmptyField = True
                End If
            Next
        Next

        If FoundEmptyField = True Then
            lblFoundEmptyField.Text = msgtext(5)
            pbPropsWithoutValues.Image = My.Resources.Warning_24x24
            FoundEmptyFieldStatus = True
        Else
            lblFoundEmptyField.Text = msgtext(6)
            pbPropsWithoutValues.Image = My.Resources.Apply_24x24
            FoundEmptyFieldStatus = False
        End If

        Return FoundEmptyFieldStatus

    End Function

    ' Check for redundent value sets
    Private Function CheckForDoubleNames() As Boolean
        LogMessage("Search for double names", "")
        Dim ListOfToCheckNames As New List(Of String)
        Dim FoundDoubleNames As Boolean
        Dim DoubleStatus As Boolean

        For RowCount = 0 To DataTableData.Rows.Count - 1
            ' PropertyRawString is the file-name template with <Property> placeholders, the same
            ' one cmdSaveFiles_Click fills.
            Dim NameString As String = PropertyRawString

            ' Each row's key is the file name ExportAs builds from its property values. The Name
            ' column is left out, so two configurations whose values give one name count as duplicates.
            For ColumnCount = 1 To DataTableData.Columns.Count - 1
                ' Column n holds property n - 1. Example: template "<PartNo>_<Rev>" with values
                ' "A100" and "B" gives "A100_B". A placeholder for a property not in the list
                ' stays as written.
                NameString = NameString.Replace("<" + ListOfProperties(ColumnCount - 1) + ">", DataTableData.Rows(RowCount).Item(ColumnCount).ToString)
            Next

            ' List.Contains compares case-sensitively, whatever Option Compare Text says, so the
            ' key is upper-cased first: Windows file names ignore case.
            NameString = CleanFilename(NameString, "_").ToUpperInvariant()
            ' The flag is set when the second copy of a name is met and is never reset. Every key
            ' is added after the test, so a third copy is caught as well.
            If ListOfToCheckNames.Contains(NameString) Then
                FoundDoubleNames = True
            End If

            ListOfToCheckNames.Add(NameString)
        Next

        If FoundDoubleNames Then
            lblDoubleStateMessage.Text = msgtext(7)
            pbDoubleState.Image = My.Resources.Warning_24x24
            LogMessage("Double names found", "")
            DoubleStatus = True
        Else
            lblDoubleStateMessage.Text = msgtext(8)
            pbDoubleState.Image = My.Resources.Apply_24x24
            LogMessage("No double names found", "")
            DoubleStatus = False
        End If

        Return DoubleStatus
    End Function
#End Region

#Region "Datatable and datagridview Initialisation"
    ' Define datatable header for properties and values
    Private Sub DefineAndBuildDataTable()
        LogMessage("Define datatable", "")
        Dim swCustProp As CustomPropertyManager
        DataTableData = New DataTable
        DataTableData.Clear()
        DataTableData.Constraints.Clear()
        DataTableData.Columns.Clear()

        ' Added first so it is column 0, the offset every other loop relies on.
        DataTableData.Columns.Add("Name", GetType(String))

        'Columns
        For ColumnCount = 0 To ListOfProperties.Count - 1
            ' Column names are the property names, so a name that appears twice in
            ' ListOfProperties would make DataColumnCollection.Add throw.
            DataTableData.Columns.Add(ListOfProperties(ColumnCount), GetType(String))
        Next


        ' Rows
        For Confcount = 0 To ListOfConfigurations.Count - 1
            ' Each configuration has its own property manager, so the same property can hold a
            ' different value per row.
            swCustProp = swModelDoc.Extension.CustomPropertyManager(ListOfConfigurations(Confcount))
            ' Rows are appended in configuration order, so row index Confcount matches
            ' ListOfConfigurations(Confcount).
            DataTableData.Rows.Add()
            'Rownames
            DataTableData.Rows(Confcount).Item("Name") = ListOfConfigurations(Confcount)

            'Rowdata
            For Propcount = 0 To ListOfProperties.Count - 1
                Select Case ListOfProperties(Propcount)
                    ' $FN and $CN are filled from the file and configuration names, not read from
                    ' the part. Option Compare Text makes these Case matches ignore letter case.
                    Case = "$FN"
                        DataTableData.Rows(Confcount).Item(ListOfProperties(Propcount)) = GetCurrFileName()
                    Case = "$CN"
                        DataTableData.Rows(Confcount).Item(ListOfProperties(Propcount)) = ListOfConfigurations(Confcount)
                    Case Else
                        DataTableData.Rows(Confcount).Item(ListOfProperties(Propcount)) = swCustProp.Get(ListOfProperties(Propcount))
                End Select
            Next
        Next

        dgvProperties.DataSource = DataTableData
        ' The configuration name is the key that CellEndEdit uses to find the property manager, so
        ' it cannot be edited.
        dgvProperties.Columns(0).ReadOnly = True

        ' Columnlayout
        For ColWidth = 0 To dgvProperties.Columns.Count - 1
            ' The computed $FN and $CN columns are made read-only and greyed, because their values
            ' come from names rather than stored properties.
            If dgvProperties.Columns(ColWidth).HeaderText = "$FN" Then
                dgvProperties.Columns(ColWidth).ReadOnly = True
                dgvProperties.Columns(ColWidth).DefaultCellStyle.BackColor = Color.LightGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.ForeColor = Color.DarkGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.SelectionBackColor = Color.LightGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.SelectionForeColor = Color.DarkGray
            End If
            If dgvProperties.Columns(ColWidth).HeaderText = "$CN" Then
                dgvProperties.Columns(ColWidth).ReadOnly = True
                dgvProperties.Columns(ColWidth).DefaultCellStyle.BackColor = Color.LightGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.ForeColor = Color.DarkGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.SelectionBackColor = Color.LightGray
                dgvProperties.Columns(ColWidth).DefaultCellStyle.SelectionForeColor = Color.DarkGray
            End If
        Next
    End Sub

    ' Initialise datagridview with column name and properties columns
    Private Sub dgvProperties_Initialisieren()
        LogMessage("Initalize properties", "")
        ' Removing the old binding and columns first keeps a repeated call from stacking duplicate
        ' columns.
        dgvProperties.DataSource = Nothing
        dgvProperties.Columns.Clear()

        Dim ColumnLeft As New DataGridViewTextBoxColumn
        With ColumnLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .HeaderText = msgtext(9)
            .DataPropertyName = "Name"
            ' Disabling sorting keeps grid row order equal to DataTableData and
            ' ListOfConfigurations order, which cmdSaveFiles_Click relies on when it reads
            ' dgvProperties.Rows by configuration index.
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        dgvProperties.Columns.Add(ColumnLeft)


        For ColumnCount = 0 To ListOfProperties.Count - 1
            Dim ColumnRemain As New DataGridViewTextBoxColumn
            With ColumnRemain
                .HeaderText = ListOfProperties(ColumnCount)
                ' DataPropertyName ties this column to the DataTable column of the same property
                ' name.
                .DataPropertyName = ListOfProperties(ColumnCount)
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            dgvProperties.Columns.Add(ColumnRemain)
        Next

    End Sub

#End Region

#Region "dgvProperties graphic settings"
    ' Set column sizing of datagridview depending on the selected view option
    Private Sub rbCells_CheckedChanged(sender As Object, e As EventArgs) Handles rbCells.CheckedChanged
        ' Only rbCells is handled. Its CheckedChanged also fires when it is unchecked because
        ' rbFill was picked, which selects Fill.
        If rbCells.Checked = True Then
            dgvProperties.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Else
            dgvProperties.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
    End Sub
#End Region

#Region "dgvProperties Value handling (for window design and for file handling"
    ' To exit connection when cancelling
    Private Sub frmPartSaveAs_PropList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user triggers the shutdown routine.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

    ' Check if new input is the same as old value
    Private Sub dgvProperties_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProperties.CellEndEdit
        Dim swCustProp As CustomPropertyManager
        Dim InputValue As String
        Dim InputConfig As String
        Dim InputProp As String
        ' CurrentCell is still the edited cell here. Under Option Compare Text, a change in letter
        ' case alone counts as no change and is not written back.
        NewValue = dgvProperties.CurrentCell.Value.ToString

        ' Case for change: Old value is being replaces from the new value
        If OldValue = NewValue Then
        Else
            LogMessage("Table changed", "")
            ' When the file is locked (state 1), the edit stays in the grid and still affects
            ' export names, but the part is left unchanged.
            If ProtectionState = 2 Then
                InputValue = dgvProperties.CurrentCell.Value.ToString()
                ' The configuration comes from the Name cell of the edited row, and the property
                ' name from the column header.
                InputConfig = dgvProperties.Rows(e.RowIndex).Cells(0).Value
                InputProp = dgvProperties.Columns(e.ColumnIndex).HeaderText
                swCustProp = swModelDoc.Extension.CustomPropertyManager(InputConfig)
                ' ReplaceValue overwrites an existing property or adds a new text property to that
                ' configuration.
                swCustProp.Add3(InputProp, swCustomInfoType_e.swCustomInfoText, InputValue, swCustomPropertyAddOption_e.swCustomPropertyReplaceValue)
                LogMessage("Return changes to Part", "")
            End If
        End If

        ' Runs after every edit, even an unchanged one, so clearing a cell or creating a duplicate
        ' name disables export at once.
        CheckSavingPermission()
    End Sub

    ' Collects old value
    Private Sub dgvProperties_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvProperties.CellBeginEdit
        ' Stored before editing starts so CellEndEdit can tell whether the value really changed.
        OldValue = dgvProperties.CurrentCell.Value.ToString
    End Sub
#End Region

#Region "File handling"
    ' Exports files
    Private Sub cmdSaveFiles_Click(sender As Object, e As EventArgs) Handles cmdSaveFiles.Click
        Hide()
        Dim WaitForm = New frmWait
        WaitForm.Show()
        LogMessage("Export files...", "")

        ' Loop to export each file with configurationname of each used configuration
        For ComfigCount = 0 To ListOfConfigurations.Count - 1
            ' Activates the configuration so each saved file contains that configuration's
            ' geometry.
            swModelDoc.ShowConfiguration(ListOfConfigurations(ComfigCount))
            Dim TemporaryPartname As String = PropertyRawString

            ' Replace variables from filename string with metadata values    
            For PropCount = 0 To ListOfProperties.Count - 1
                ' Reads the grid, not the part, so edits that were not written back on a locked
                ' file still shape the file name. Cell PropCount + 1 skips the Name column.
                TemporaryPartname = TemporaryPartname.Replace("<" + ListOfProperties(PropCount) + ">", dgvProperties.Rows(ComfigCount).Cells(PropCount + 1).Value.ToString)
            Next

            ' Shared with ExportAs, which joins it with the folder and extension.
            PropertyOutputString = CleanFilename(TemporaryPartname, "_")

            ' Batch-triggers for each export-type
            If _IgesCheckBool = True Then
                ' Each block must set FormatFolderName and PartXtension before calling ExportAs,
                ' because ExportAs reads and changes both.
                FormatFolderName = "IGS"
                PartXtension = ".igs"
                ExportAs()
            End If

            If _StepCheck203Bool = True Then
                FormatFolderName = "STEP_AP203"
                ' The _AP203 and _AP214 suffixes keep the two STEP variants from overwriting each
                ' other when both go into one folder.
                PartXtension = "_AP203.step"
                ' The STEP protocol is an application preference, so it is set just before the
                ' save. ExportAs restores OldStep afterwards.
                bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP203)
                ExportAs()
            End If

            If _StepCheck214Bool = True Then
                FormatFolderName = "STEP_AP214"
                PartXtension = "_AP214.step"
                bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, swStepAP_e.swStepAP214_CD)
                ExportAs()
            End If

            If _X_BCheckBool = True Then
                FormatFolderName = "X_B"
                PartXtension = ".x_b"
                ExportAs()
            End If

            If _X_TCheckBool = True Then
                FormatFolderName = "X_T"
                PartXtension = ".x_t"
                ExportAs()
            End If


            If _SatCheckBool = True Then
                FormatFolderName = "SAT"
                PartXtension = ".sat"
                ExportAs()
            End If


            If _StlCheckBool = True Then
                FormatFolderName = "STL"
                PartXtension = ".stl"
                ExportAs()
            End If
        Next

        WaitForm.Close()
        LogMessage("Export finished", "")
        Show()
        Activate()
    End Sub

    ' Export actual file
    Private Sub ExportAs()
        ' Reloads the active document into the shared swModelDoc before saving.
        swModelDoc = swApp.ActiveDoc

        ' Check and update folders
        If _chkFormatFoldersBool = True Then
            ' Dir returns an empty string when the subfolder is missing, and MkDir then creates
            ' one level.
            If Dir(txtFolderPathString & "" & FormatFolderName, FileAttribute.Directory) = "" Then
                MkDir(txtFolderPathString & "" & FormatFolderName)
            End If
            ' The trailing separator is added here, and every caller resets FormatFolderName
            ' before the next call, so separators do not pile up.
            FormatFolderName += "\"
        Else
            ' With format folders off, every format is saved directly into txtFolderPathString.
            FormatFolderName = ""
        End If

        ' The parts are joined with no separator, so txtFolderPathString must already end in one.
        ' Example: folder path ending in a separator, "STEP_AP203\", "A100_B" and "_AP203.step"
        ' become that path followed by STEP_AP203\A100_B_AP203.step.
        PartNewNAme = txtFolderPathString & "" & FormatFolderName & PropertyOutputString & PartXtension
        ' Silent save. The file extension decides the export format, and a non-zero result means
        ' an error.
        Dim SaveErrors As Integer = swModelDoc.SaveAs3(PartNewNAme, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent)
        ' Restored after every save, including non-STEP formats, so the user's STEP setting is
        ' back in place between exports.
        bRet = swApp.SetUserPreferenceIntegerValue(swUserPreferenceIntegerValue_e.swStepAP, OldStep)
        ' A failure is logged and shown for that file only, and the export loop continues with the
        ' next format or configuration.
        If SaveErrors <> 0 Then
            LogMessage("Export failed", PartNewNAme)
            MessageBox.Show(PartNewNAme, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region
End Class
