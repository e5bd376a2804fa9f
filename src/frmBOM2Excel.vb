' Exports a bill of materials table from the active SolidWorks drawing into an Excel workbook, one
' chosen BOM column at a time. Selecting a BOM rebuilds a panel with one row of controls per table
' column. It then reads the table text into arrBOMArray and applies a saved profile of target
' letters, column states and options. The export routine validates the panel, starts Excel and
' writes each enabled column into its target letter column. It starts at the chosen first row,
' then saves the workbook as .xls or .xlsx and releases Excel. Every handler relies on the shared
' swTable, NumberOfColumns, arrBOMArray and PackedRowCount, and on controls named by column index
' 0 to NumberOfColumns - 1.
Option Compare Text

Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Class frmBOM2Excel

    '-----------------------------------------------------------
    'Constants and variables 
    '-----------------------------------------------------------
    Private swDraw As DrawingDoc
    Private swFeat As Feature
    Private swBomFeat As BomFeature
    ''' <summary>
    ''' Holds what GetTableAnnotations returns for the selected BOM feature; only element 0 is ever
    ''' read into swTable.
    ''' </summary>
    Private vTableArr
    Private swTable As TableAnnotation
    ''' <summary>
    ''' Total column count of the selected BOM table, set in BuildTransferPanel. Every loop over the
    ''' panel builds control names from indexes 0 to NumberOfColumns - 1, so it must match the
    ''' controls that currently exist.
    ''' </summary>
    Private NumberOfColumns As Integer
    ''' <summary>
    ''' Extension of the workbook source, either ".xlsx" for a new empty workbook or the template's
    ''' own extension. It picks the save extension and format code after the copy.
    ''' </summary>
    Private sTemplateExtension As String
    ''' <summary>
    ''' Text of the BOM, sized rows by columns from the table's totals. Rows are packed from index 0
    ''' in table order, so skipped hidden rows leave trailing rows as Nothing.
    ''' </summary>
    Private arrBOMArray(,) As String = New String(0, 0) {}
    ''' <summary>
    ''' Number of rows actually written into arrBOMArray by IniComboboxes; below the table's row
    ''' count when hidden rows are not exported.
    ''' </summary>
    Private PackedRowCount As Integer
    Private arrExcelColumn() As Object
    Private sFilepath As String
    ''' <summary>
    ''' Localized message texts by slot. Handlers show them by fixed index, so each slot must keep
    ''' the language key it is loaded from.
    ''' </summary>
    Private msgtext(99) As String
    'Excel Objects
    Private xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
    ''' <summary>
    ''' Excel objects of the current export; they are filled in cmdSaveBOM2Excel_Click and handed to
    ''' CleanupExcelAndClose at its end.
    ''' </summary>
    Private xlWorkbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
    Private xlWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

    '-----------------------------------------------------------
    'Form language
    '-----------------------------------------------------------
    Private Sub SetFormLanguage()

        'Set texts of controls
        lblFirstRow.Text = ReadFromLanguageFile(Me.Name, "*1400")
        lblInputFile.Text = ReadFromLanguageFile(Me.Name, "*1401")
        lblOutputFolder.Text = ReadFromLanguageFile(Me.Name, "*1402")
        cmdSaveBOM2Excel.Text = ReadFromLanguageFile(Me.Name, "*1403")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*1404")
        chkNewFile.Text = ReadFromLanguageFile(Me.Name, "*1405")
        chkSkipTitle.Text = ReadFromLanguageFile(Me.Name, "*1406")

        'Set texts for messages
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*1407")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*1408")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*1409")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*1410")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*1411")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*1412")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*1413")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*1414")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*1415")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*1416")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*1417")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*1418")

        'Bill of material
        gbBillOfMaterial.Text = ReadFromLanguageFile(Me.Name, "*1419")
        ' The slots continue at 12 while the keys skip *1420, which the export routine reads
        ' straight from the language file when Excel can't be started.
        msgtext(12) = ReadFromLanguageFile(Me.Name, "*1421")
        msgtext(13) = ReadFromLanguageFile(Me.Name, "*1422")
        msgtext(14) = ReadFromLanguageFile(Me.Name, "*1423")
        msgtext(15) = ReadFromLanguageFile(Me.Name, "*1424")
        msgtext(16) = ReadFromLanguageFile(Me.Name, "*1425")
        msgtext(17) = ReadFromLanguageFile(Me.Name, "*1426")
        msgtext(18) = ReadFromLanguageFile(Me.Name, "*1427")
        msgtext(19) = ReadFromLanguageFile(Me.Name, "*1428")
        msgtext(20) = ReadFromLanguageFile(Me.Name, "*1429")

        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*1430")
        msgtext(21) = ReadFromLanguageFile(Me.Name, "*1431")
        msgtext(22) = ReadFromLanguageFile(Me.Name, "*1432")
        msgtext(23) = ReadFromLanguageFile(Me.Name, "*1433")
        msgtext(24) = ReadFromLanguageFile(Me.Name, "*1434")
        msgtext(25) = ReadFromLanguageFile(Me.Name, "*1435")
        msgtext(26) = ReadFromLanguageFile(Me.Name, "*1436")
        lblFilename.Text = ReadFromLanguageFile(Me.Name, "*1437")
        msgtext(27) = ReadFromLanguageFile(Me.Name, "*1438")
        gbHiddenRows.Text = ReadFromLanguageFile(Me.Name, "*1439")
        chkExportHiddenRows.Text = ReadFromLanguageFile(Me.Name, "*1440")
        msgtext(28) = ReadFromLanguageFile(Me.Name, "*1442")
        btnOpenTemplate.Text = ReadFromLanguageFile(Me.Name, "*1443")
        ' msgtext(29) shares its key with the template button text; it is the message shown when
        ' the workbook source has none of the four handled extensions.
        msgtext(29) = ReadFromLanguageFile(Me.Name, "*1443")

    End Sub

    '-----------------------------------------------------------
    'New file by template
    '-----------------------------------------------------------
    Private Sub chkNewFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewFile.CheckedChanged

        ' A new empty workbook needs no source file, so the file box, its browse button and the
        ' open-template button are locked while this is checked.
        If chkNewFile.Checked = True Then
            cmdGetExcelFile.Enabled = False
            txtExcelFile.Enabled = False
            btnOpenTemplate.Enabled = False
        Else
            cmdGetExcelFile.Enabled = True
            txtExcelFile.Enabled = True
            btnOpenTemplate.Enabled = True
        End If

    End Sub

    '-----------------------------------------------------------

    Private Sub chkColumnX_CheckedChanged(sender As Object, e As EventArgs)

        ' Every row is re-evaluated, not just the sender, so one handler serves all checkboxes
        ' created in BuildTransferPanel.
        For i = 0 To NumberOfColumns - 1

            Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
            Dim CboColumn As ComboBox = DirectCast(Me.pnlTransfer.Controls("cboOriginColumn" & i), ComboBox)
            Dim TxtColumn As TextBox = DirectCast(Me.pnlTransfer.Controls("txtTargetColumn" & i), TextBox)

            If ChkColumn.Checked = True Then
                CboColumn.Enabled = True
                TxtColumn.Enabled = True
            Else
                CboColumn.Enabled = False
                ' A disabled row loses its target letter and its origin goes back to the
                ' same-index column. Export skips it, and the duplicate and empty checks ignore
                ' it.
                CboColumn.Text = Nothing
                If CboColumn.Items.Count > i Then CboColumn.SelectedIndex = i
                TxtColumn.Enabled = False
                TxtColumn.Text = Nothing
            End If

        Next

        ' Clearing a target can end a clash, so the highlight is recomputed after every change.
        CheckDoubleColumnValue()

    End Sub

    '-----------------------------------------------------------

    Private Sub CheckDoubleColumnValue()

        Dim j As Integer
        Dim iNumberOfSameEntries As Boolean

        ' Compares each target box with every other one by name, an O(n²) pass over the panel. For
        ' targets A, B, A the boxes of rows 0 and 2 are tinted and row 1 stays normal.
        For i = 0 To NumberOfColumns - 1

            iNumberOfSameEntries = False

            For j = 0 To NumberOfColumns - 1

                If pnlTransfer.Controls("txtTargetColumn" & j).Name <> pnlTransfer.Controls("txtTargetColumn" & i).Name Then

                    ' Empty targets never count as duplicates, so two cleared rows are not
                    ' highlighted.
                    If pnlTransfer.Controls("txtTargetColumn" & j).Text = pnlTransfer.Controls("txtTargetColumn" & i).Text And pnlTransfer.Controls("txtTargetColumn" & j).Text <> Nothing Then iNumberOfSameEntries = True

                End If

            Next j

            If iNumberOfSameEntries = True Then
                pnlTransfer.Controls("txtTargetColumn" & i).BackColor = System.Drawing.SystemColors.Info
            Else
                pnlTransfer.Controls("txtTargetColumn" & i).BackColor = System.Drawing.SystemColors.Window
            End If

        Next i

    End Sub

    '-----------------------------------------------------------
    'User form is loading
    '-----------------------------------------------------------
    Private Sub frmBOM2Excel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Analyisis
        Dim th As New System.Threading.Thread(AddressOf AnalyticDataSender)
        ' The analytics call runs on a background thread so the form doesn't wait for it and the
        ' process can exit while it is still running.
        th.IsBackground = True ' closes thread when parent thread is closed
        th.Start(Me.Name)

        'Set form language 
        SetFormLanguage()

        txtExcelFile.BackColor = SystemColors.Window
        ' The output name starts as the current document's name; cmdGetOldName_Click restores it
        ' the same way.
        txtBOMFilename.Text = GetCurrFileName()

        'Get the drawing
        swDraw = swModelDoc

        'Reset table variable
        arrBOMArray = Nothing
        ' Table state is cleared so nothing from a previous session is used before a BOM is chosen
        ' and read.
        vTableArr = Nothing
        swTable = Nothing

        txtFirstRow.Value = 1

        'Get all available BOM in the dropdown list box
        Dim CurrBOMName As String

        For Each CurrBOMName In GetListOfBOMTables()
            cboBOMList.Items.Add(CurrBOMName)
        Next

        ' Selecting the first BOM raises cboBOMList_SelectedIndexChanged, which builds the column
        ' panel, writes the Default profile and reads the table before the form is shown.
        cboBOMList.SelectedIndex = 0

        'Set the profile list
        Dim BOM2Excel As List(Of String) = New List(Of String)
        ' Profile names are the keys of the BOM2Excel-Profiles section in the per-user ini file
        ' named after the Windows user.
        BOM2Excel = GetKeysFromIniSection(My.Application.Info.DirectoryPath & "\UserSettings\" & Environ("Username") & ".ini", "BOM2Excel-Profiles")

        'filter default values (because BOM dependend)
        For i = BOM2Excel.Count - 1 To 0 Step -1

            ' Each profile is stored as one key for its target letters plus six keys with these
            ' suffixes. Only the plain keys are offered as profiles, so any name containing a
            ' suffix is hidden too.
            If BOM2Excel(i).Contains("_FirstRow") = True Or BOM2Excel(i).Contains("_TemplateFolder") = True Or BOM2Excel(i).Contains("_SkipTitle") = True Or BOM2Excel(i).Contains("_NewEmptyFile") = True Or BOM2Excel(i).Contains("_ExportHiddenRows") = True Or BOM2Excel(i).Contains("_ColumnState") = True Then
                BOM2Excel.RemoveAt(i)
            End If

        Next

        ' cbProfiles is bound only after the BOM has been loaded above, so applying a profile
        ' finds the per-column controls already built.
        cbProfiles.DataSource = BOM2Excel

    End Sub

    '-----------------------------------------------------------

    Private Sub ScaleAllFormIcons()

        ' The folder icon is rescaled by the same scaleFactor used for the panel geometry.
        Me.cmdGetExcelFile.Image = ScaleImage(My.Resources.Folder_24x24, scaleFactor)

    End Sub

    '-----------------------------------------------------------
    'Build table panel columns
    '-----------------------------------------------------------
    Private Sub BuildTransferPanel()

        'Delete all existing controls
        For k As Integer = pnlTransfer.Controls.Count - 1 To 0 Step -1
            ' Disposing a control removes it from the collection, so the loop runs from the last
            ' index downward to keep the remaining indexes valid.
            pnlTransfer.Controls(k).Dispose()
        Next
        pnlTransfer.Controls.Clear()

        'Choose one of the many BOMs
        Dim strBOMname As String

        swDraw = swModelDoc

        'Reset table variable
        vTableArr = Nothing
        swTable = Nothing

        strBOMname = cboBOMList.Text

        ' Walks the drawing's feature tree to the BomFeat whose name equals the dropdown text.
        ' Option Compare Text makes both the type name and feature name checks case-insensitive.
        swFeat = CObj(swDraw).FirstFeature

        Do
            If swFeat Is Nothing Then

                Exit Do
            End If

            If swFeat.GetTypeName = "BomFeat" And swFeat.Name = strBOMname Then
                swBomFeat = swFeat.GetSpecificFeature2
                vTableArr = swBomFeat.GetTableAnnotations
                ' Only the first table annotation of the BOM feature is used; its columns define
                ' the panel.
                swTable = vTableArr(0)

                Exit Do

            End If

            swFeat = swFeat.GetNextFeature
        Loop

        If swTable IsNot Nothing Then

            ' Total column count includes every column of the table annotation, so the panel gets
            ' one row per column in table order.
            NumberOfColumns = swTable.TotalColumnCount

            Dim i As Long
            Dim ChkColumn As CheckBox
            Dim ChkLocationY As Integer = 10
            Dim offset As Integer = 27

            For i = 0 To NumberOfColumns - 1
                ChkColumn = New CheckBox
                ChkColumn.Name = "chkColumn" & i
                ChkColumn.Size = New System.Drawing.Size(scaleFactor * 20, scaleFactor * 20)
                ' Rows sit 27 units apart from y = 10, all multiplied by scaleFactor; row 2 is at
                ' 10 + 2 × 27 = 64 before scaling.
                ChkColumn.Location = New System.Drawing.Point(15 * scaleFactor, ChkLocationY * scaleFactor)
                ChkColumn.Checked = True
                pnlTransfer.Controls.Add(ChkColumn)
                AddHandler ChkColumn.CheckedChanged, AddressOf chkColumnX_CheckedChanged

                Dim CboColumn = New ComboBox
                CboColumn.Name = "cboOriginColumn" & i
                CboColumn.Size = New System.Drawing.Size(scaleFactor * 196, scaleFactor * 21)
                CboColumn.Location = New System.Drawing.Point(35 * scaleFactor, ChkLocationY * scaleFactor)
                CboColumn.DropDownStyle = ComboBoxStyle.DropDownList
                pnlTransfer.Controls.Add(CboColumn)

                Dim PbArrow = New PictureBox
                PbArrow.Name = "pbArrow" & i
                PbArrow.Size = New System.Drawing.Size(scaleFactor * 21, scaleFactor * 21)
                PbArrow.Location = New System.Drawing.Point(235 * scaleFactor, ChkLocationY * scaleFactor)
                PbArrow.Image = My.Resources.Forward
                PbArrow.SizeMode = PictureBoxSizeMode.CenterImage
                pnlTransfer.Controls.Add(PbArrow)

                Dim TxtColumn = New TextBox
                TxtColumn.Name = "txtTargetColumn" & i
                TxtColumn.Size = New System.Drawing.Size(scaleFactor * 40, scaleFactor * 21)
                TxtColumn.Location = New System.Drawing.Point(255 * scaleFactor, ChkLocationY * scaleFactor)
                ' Two letters allow target columns A to ZZ, which is what Excel's Cells accepts as
                ' a column name here.
                TxtColumn.MaxLength = 2
                pnlTransfer.Controls.Add(TxtColumn)
                ' Duplicate targets are highlighted when a box loses focus. OnlyAlphabet filters
                ' and uppercases each typed character.
                AddHandler TxtColumn.LostFocus, Sub() CheckDoubleColumnValue()
                AddHandler TxtColumn.KeyPress, AddressOf OnlyAlphabet

                ChkLocationY = ChkLocationY + offset
            Next


        Else

            'Tell the user if no table is found
            MessageBox.Show(msgtext(28), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Without a table no controls exist and no profile is applied. NumberOfColumns still
            ' holds the value from the previous table.
            Exit Sub
        End If

        'Load first profile
        If cbProfiles.Items.Count > 0 Then
            ' Selecting the first profile only raises its handler if the index changes; the BOM
            ' change handler applies the profile again explicitly after the table is read.
            cbProfiles.SelectedIndex = 0
        End If

    End Sub

    '-----------------------------------------------------------
    'END AND CLOSE
    '-----------------------------------------------------------
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click

        Me.Hide()
        ' Settings are saved after hiding so the user sees the form close at once;
        ' GlobalCloseRoutine then ends the program.
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()

    End Sub

    '-----------------------------------------------------------
    'Choose the Excel Template
    '-----------------------------------------------------------
    Private Sub cmdGetExcelFile_Click(sender As Object, e As EventArgs) Handles cmdGetExcelFile.Click

        Dim strFilename As String

        ofdInputFile.FileName = "Select an Excelfile or Template"

        ' Both workbooks and templates are offered, since the export opens the file and later
        ' saves under the matching non-template extension.
        ofdInputFile.Filter = "Excel Files (*.xls; *.xlsx; *.xlt; *.xltx)|*.xls;*.xlsx;*.xlt;*.xltx"

        If ofdInputFile.ShowDialog() = DialogResult.OK Then
            strFilename = ofdInputFile.FileName
        Else
            strFilename = ""
        End If

        txtExcelFile.Text = strFilename

    End Sub

    '-----------------------------------------------------------
    'Choose the output path
    '-----------------------------------------------------------
    Private Sub cmdGetOutputPath_Click(sender As Object, e As EventArgs) Handles cmdGetOutputPath.Click

        fbdOutputFolder.Description = msgtext(10)
        fbdOutputFolder.SelectedPath() = GetCurrWorkingDir()
        If fbdOutputFolder.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim outputPath As String = fbdOutputFolder.SelectedPath

        ' The backslash is needed because the save path joins folder, name and extension by plain
        ' concatenation. Cancelling the dialog keeps the folder chosen before.
        If outputPath <> Nothing Then outputPath = outputPath & "\"

        txtOutputPath.Text = outputPath

    End Sub

    '-----------------------------------------------------------
    'Main Routine: Export BOM to Excel
    '-----------------------------------------------------------
    Private Sub cmdSaveBOM2Excel_Click(sender As Object, e As EventArgs) Handles cmdSaveBOM2Excel.Click

        'Create a new instance of MS Excel and assign to xlApp

        Try

            ' Excel is started before any input is checked, so every early exit below leaves this
            ' instance created and unused.
            xlApp = New Excel.Application

        Catch ex As Exception

            MessageBox.Show(ReadFromLanguageFile(Me.Name, "*1420"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GlobalCloseRoutine()

        End Try

        'Variables
        Dim i As Long
        Dim j As Long
        ' This local shadows the field of the same name; only the local array is filled and
        ' written to the sheet.
        Dim arrExcelColumn() As String

        'Check User Input
        If txtOutputPath.Text = Nothing Then
            ' An empty output folder is refused because the save path is folder, name and
            ' extension joined by plain concatenation.
            MsgBox(msgtext(0), MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Check User Input
        If Trim(txtBOMFilename.Text) = Nothing Then
            MsgBox(msgtext(25), MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Check User Input
        If txtExcelFile.Text = Nothing And chkNewFile.Checked = False Then

            ' With neither a source file nor the new-file option, the user may switch to a new
            ' empty workbook; answering yes continues the export with that option set.
            Dim reply = MsgBox(msgtext(2) & vbCrLf & msgtext(3), vbCritical + vbQuestion + vbYesNo, "")

            Select Case reply

                Case vbYes
                    chkNewFile.Checked = True

                Case vbNo
                    Exit Sub

            End Select

        End If

        'Check User Input
        Dim OutputExtension As String = If(chkNewFile.Checked = False And (Path.GetExtension(txtExcelFile.Text) = ".xls" Or Path.GetExtension(txtExcelFile.Text) = ".xlt"), ".xls", ".xlsx")
        ' Predicts the saved extension the same way as the Select Case after the copy: .xls only
        ' for an .xls or .xlt source when no new file is made. The overwrite prompt therefore
        ' checks the path that will really be written.
        If File.Exists(txtOutputPath.Text & txtBOMFilename.Text & OutputExtension) = True Then

            Dim reply As DialogResult = MessageBox.Show(msgtext(26), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            Select Case reply

                Case DialogResult.Yes
                    'do nothing and continue

                Case DialogResult.No
                    Exit Sub

            End Select

        End If

        'Check User Input 
        Dim CboTarget As Control
        Dim CboTarget2 As Control

        ' Validates every pair of target boxes, counting only the enabled ones. With enabled
        ' targets A, B, A the run stops at the first clash; an enabled empty box stops it as well.
        For i = 0 To NumberOfColumns - 1

            CboTarget = pnlTransfer.Controls("txtTargetColumn" & i)

            For j = 0 To NumberOfColumns - 1

                CboTarget2 = pnlTransfer.Controls("txtTargetColumn" & j)

                If CboTarget.Name <> CboTarget2.Name Then

                    'Stop if there are double entries
                    If CboTarget.Text = CboTarget2.Text And CboTarget2.Enabled = True Then
                        MsgBox(msgtext(4), MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    'Stop if there is no entry
                    If CboTarget2.Text = Nothing And CboTarget2.Enabled = True Then
                        MsgBox(msgtext(5), MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                End If

            Next j

        Next i

        ' The form is hidden while Excel works and the wait form is shown instead; both are
        ' reversed at the end of the routine.
        Me.Hide()

        Dim frmWait As New frmWait()

        frmWait.Show()

        'Make Excel application invisible
        xlApp.Visible = False

        'If there is no Template, create an empty Workbook; if given a template open it otherwise
        If chkNewFile.Checked = True Then

            ' A new workbook becomes the active one, which is the sheet and workbook used below; a
            ' new file is always saved as .xlsx.
            xlApp.Workbooks.Add()
            sTemplateExtension = ".xlsx"

        Else

            xlApp.Workbooks.Open(txtExcelFile.Text)
            'get extension from template
            sTemplateExtension = Path.GetExtension(txtExcelFile.Text)

        End If

        'Get TytleHeader of Excel Table and the BOM number of rows
        Dim HeadStyle As Integer
        ' The header style and total row count decide which part of arrBOMArray each Excel column
        ' receives.
        HeadStyle = swTable.GetHeaderStyle
        Dim RowCount As Integer
        RowCount = swTable.TotalRowCount

        Dim ChkColumn As CheckBox
        Dim TxtColumn As TextBox
        Dim CboOriginColumn As ComboBox

        For i = 0 To NumberOfColumns - 1

            ChkColumn = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
            TxtColumn = DirectCast(Me.pnlTransfer.Controls("txtTargetColumn" & i), TextBox)
            CboOriginColumn = DirectCast(Me.pnlTransfer.Controls("cboOriginColumn" & i), ComboBox)

            ' Only rows that are checked and still enabled are copied;
            ' CboOriginColumn.SelectedIndex is the source column because every combo lists all
            ' titles in table order.
            If ChkColumn.Checked = True And TxtColumn.Enabled = True Then

                'Use the array from offset if titles should be skipped
                If chkSkipTitle.Checked = True And HeadStyle = 1 Then
                    ' With header style 1 and skip-title set, array row 0 is dropped. For a 5-row
                    ' table rows 1 to 4 fill a 4-entry array.
                    ReDim arrExcelColumn(RowCount - 2)

                    For j = 0 To RowCount - 2
                        arrExcelColumn(j) = arrBOMArray(j + 1, CboOriginColumn.SelectedIndex)
                    Next

                ElseIf chkSkipTitle.Checked = True And HeadStyle = 2 Then
                    ReDim arrExcelColumn(RowCount - 2)

                    For j = 0 To RowCount - 2
                        ' With header style 2 the copy starts at row 0 and stops before
                        ' PackedRowCount - 1. The last packed row is left out and any later slots
                        ' stay Nothing.
                        If j < PackedRowCount - 1 Then arrExcelColumn(j) = arrBOMArray(j, CboOriginColumn.SelectedIndex)
                    Next

                Else
                    'Use the whole array if titles should be included
                    ReDim arrExcelColumn(RowCount - 1)

                    ' Otherwise every row is copied, so a 5-row table gives 5 entries; rows not
                    ' filled because hidden rows were left out arrive as empty cells.
                    For j = 0 To RowCount - 1
                        arrExcelColumn(j) = arrBOMArray(j, CboOriginColumn.SelectedIndex)
                    Next

                End If

                'Set WorkSheet string so its independant of language
                xlWorksheet = xlApp.ActiveSheet

                ' Cells takes the first row and the column letter, Resize extends it down by the
                ' array length, and Transpose turns the one-dimensional array into a column. Five
                ' entries to "C" from row 3 fill C3:C7.
                xlWorksheet.Cells(txtFirstRow.Value, TxtColumn.Text).Resize(UBound(arrExcelColumn, 1) - LBound(arrExcelColumn, 1) + 1) = xlApp.WorksheetFunction.Transpose(arrExcelColumn)

            End If

        Next

        'End frmWaitBox
        frmWait.Close()

        'Rewrite Filename depending on template (either its an Excel file or Excel template, os its a macro-enabled excel or template file)

        'Get the template extension (building extenions is epic trial and error)
        Dim FileExtension As String
        Dim FileFilter As String

        ' Templates are saved as plain workbooks: .xlt becomes .xls and .xltx becomes .xlsx. The
        ' code passed to SaveAs is the format that goes with that extension. Option Compare Text
        ' makes these matches case-insensitive.
        Select Case True

            Case sTemplateExtension = ".xlsx"
                FileExtension = ".xlsx"
                FileFilter = "51"

            Case sTemplateExtension = ".xls"
                FileExtension = ".xls"
                FileFilter = "56"

            Case sTemplateExtension = ".xlt"
                FileExtension = ".xls"
                FileFilter = "56"

            Case sTemplateExtension = ".xltx"
                FileExtension = ".xlsx"
                FileFilter = "51"

            Case Else
                MessageBox.Show(msgtext(29), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GlobalCloseRoutine()
        End Select

        'Save file (turn off for nonexisting file warning and also no permission)
        Try

            ' Alerts are turned off so that saving over a file the user already agreed to replace
            ' doesn't raise an Excel prompt.
            xlApp.DisplayAlerts = False
            xlWorkbook = CType(xlApp.ActiveWorkbook, Excel.Workbook)

            ' The workbook saved is whichever is active, which is the one added or opened above.
            xlWorkbook.SaveAs(txtOutputPath.Text & txtBOMFilename.Text & FileExtension, FileFilter)

        Catch ex As Exception

            ' A failed save is reported but still falls through to the cleanup, so Excel is
            ' released either way.
            MessageBox.Show(msgtext(21), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        'Release objects and ends the program
        CleanupExcelAndClose(xlApp, xlWorkbook, xlWorksheet)

        'Clear RAM
        GC.Collect()
        ' Collecting and waiting for finalizers lets the runtime wrappers of the released COM
        ' objects go, so the Excel process can end.
        GC.WaitForPendingFinalizers()

        'return to form
        Me.Show()
        Me.Activate()

    End Sub

    '-----------------------------------------------------------

    Private Sub OnlyAlphabet(CurrSender As Object, CurrKeypressEventArgs As KeyPressEventArgs)

        'Allow only alphabets and backspace.
        If Asc(CurrKeypressEventArgs.KeyChar) = 8 Then
            'always allow backspace
        ElseIf ((Asc(CurrKeypressEventArgs.KeyChar) >= Asc("a") And Asc(CurrKeypressEventArgs.KeyChar) <= Asc("z")) Or (Asc(CurrKeypressEventArgs.KeyChar) >= Asc("A") And Asc(CurrKeypressEventArgs.KeyChar) <= Asc("Z"))) Then
            'letter allowed
            CurrKeypressEventArgs.KeyChar = UCase(CurrKeypressEventArgs.KeyChar) 'Convert to capital letter
        Else
            'Stop the character
            CurrKeypressEventArgs.KeyChar = ChrW(0)
            ' Backspace (code 8) passes unchanged, letters pass uppercased, and any other key is
            ' replaced by the null character and marked handled, so targets can only hold letters.
            CurrKeypressEventArgs.Handled = True
        End If
    End Sub

    'Garbage Collection Functions--------------------------------------------------------
    Private Sub ReleaseComObject(ByVal obj As Object)
        Try
            If obj IsNot Nothing AndAlso Marshal.IsComObject(obj) Then

                ' FinalReleaseComObject drops every reference the runtime wrapper holds and
                ' returns the remaining count. The loop repeats until it reports zero, and any
                ' error is swallowed; GC.Collect runs in Finally in every case.
                Do While Marshal.FinalReleaseComObject(obj) > 0
                Loop

                obj = Nothing
            End If

        Catch
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Converts a 1-based column number into Excel letters, as bijective base 26, by building the
    ''' string from its last letter. 28 gives "B" (c = 1), then n = 1 gives "A", so "AB"; 26 gives
    ''' "Z". The number must be at least 1.
    ''' </summary>
    Public Function ColumnLetter(ByVal ColumnNumber As Long) As String
        Dim n As Long
        Dim c As Byte
        Dim s As String = ""

        n = ColumnNumber
        Do
            ' Subtracting one before the modulo maps 1 to 26 onto 0 to 25, so "Z" needs no extra
            ' carry.
            c = ((n - 1) Mod 26)
            s = Chr(c + 65) & s
            n = (n - c) \ 26
        Loop While n > 0

        ColumnLetter = s
    End Function

    ''' <summary>
    ''' Same mapping as ColumnLetter, done recursively: numbers up to 26 become one letter, larger
    ''' ones recurse on the quotient and append the remainder letter.
    ''' </summary>
    Public Function ColumnNumberToLetter(ByVal iCol As Long) As String
        If iCol <= 26 Then
            ColumnNumberToLetter = Chr(iCol + 64)
            Exit Function
        End If

        Dim iAlpha As Long
        Dim iRemainder As Long = iCol Mod 26
        iAlpha = Int(iCol / 26)
        ' A remainder of 0 means the last letter is Z and one is borrowed from the quotient. 52
        ' gives quotient 1 and remainder 26, so "AZ"; 53 gives "BA".
        If iRemainder = 0 Then
            iRemainder = 26
            iAlpha = iAlpha - 1
        End If
        ColumnNumberToLetter = ColumnNumberToLetter(iAlpha) & Chr(iRemainder + 64)
    End Function

#Region "Set Up Form"

    '-----------------------------------------------------------
    'Update all data and change the combobox selection
    '-----------------------------------------------------------
    Private Sub IniComboboxes()

        Dim i As Integer
        Dim j As Integer
        Dim l As Long
        Dim TitleStr As String

        'Reset table variable
        swDraw = swModelDoc

        ' Rebuilds the origin combos and arrBOMArray from the selected BOM. It must run after
        ' BuildTransferPanel, because it addresses the combos by the current NumberOfColumns.
        arrBOMArray = Nothing
        vTableArr = Nothing
        swTable = Nothing

        For l = 0 To NumberOfColumns - 1

            CType(pnlTransfer.Controls("cboOriginColumn" & l), ComboBox).Items.Clear()

        Next

        'Loop through the feature manager tree to find the right feature

        swFeat = CObj(swDraw).FirstFeature

        Do
            If swFeat Is Nothing Then

                Exit Do

            End If

            ' The feature walk matches on the dropdown text again rather than on swTable from
            ' BuildTransferPanel, since all table state was cleared above.
            If swFeat.GetTypeName = "BomFeat" And swFeat.Name = cboBOMList.Text Then
                swBomFeat = swFeat.GetSpecificFeature2
                vTableArr = swBomFeat.GetTableAnnotations
                swTable = vTableArr(0)

                ' The array is sized from the table's total rows and columns, so it always fits
                ' even when hidden rows are skipped.
                ReDim arrBOMArray(swTable.TotalRowCount - 1, swTable.TotalColumnCount - 1)

                For j = 0 To swTable.TotalColumnCount - 1 'Watch out! Works only for one (first) row

                    ' Titles come from GetColumnTitle2 with line breaks removed. An untitled
                    ' column becomes "EmptyColumnTitle" plus its index so every combo entry is
                    ' visible and its position still matches the column.
                    TitleStr = swTable.GetColumnTitle2(j, False)

                    'just get rid of line breaks
                    TitleStr = Replace(TitleStr, vbCrLf, "")

                    'give the empty columns something to be called
                    If TitleStr = "" Then
                        TitleStr = "EmptyColumnTitle" & j
                    End If

                    For l = 0 To NumberOfColumns - 1

                        ' Every combo gets the full title list in table order, so a combo's
                        ' SelectedIndex is directly the source column index in arrBOMArray.
                        CType(pnlTransfer.Controls("cboOriginColumn" & l), ComboBox).Items.Add(TitleStr)

                    Next l

                Next

                'write the array, depending on user choice
                Dim k As Boolean
                Dim m As Integer = 0 'do not copy the rows but store in array strating with "0"

                For i = 0 To swTable.TotalRowCount - 1

                    ' Hidden rows are copied only when chkExportHiddenRows is checked. Otherwise
                    ' they are skipped and later rows move up: with row 2 of 5 hidden, table rows
                    ' 3 and 4 land in array rows 2 and 3 and PackedRowCount is 4.
                    k = swTable.RowHidden(i)

                    'Case: Hidden row, no export -> go to next row
                    If k = True And chkExportHiddenRows.CheckState = CheckState.Unchecked Then

                        'Case: Hidden row WITH export -> export the row
                    ElseIf k = True And chkExportHiddenRows.CheckState = CheckState.Checked Then
                        For j = 0 To swTable.TotalColumnCount - 1
                            arrBOMArray(m, j) = swTable.Text2(i, j, True)
                        Next

                        m = m + 1

                        'Case: A visible row export -> print every row
                    ElseIf k = False Then
                        For j = 0 To swTable.TotalColumnCount - 1
                            arrBOMArray(m, j) = swTable.Text2(i, j, True)
                        Next

                        m = m + 1
                    End If

                Next

                ' Recorded for the header-style-2 copy in the export routine, which stops before
                ' the last packed row.
                PackedRowCount = m

            End If

            swFeat = swFeat.GetNextFeature
        Loop

        'have the boxes show the first values again to enable for direct correction
        For l = 0 To NumberOfColumns - 1
            ' Each combo starts on its own column, so column i maps to source column i until the
            ' user changes it.
            CType(pnlTransfer.Controls("cboOriginColumn" & l), ComboBox).SelectedIndex = l
        Next

    End Sub

    '-----------------------------------------------------------
    'Changing Bill of Material 
    '-----------------------------------------------------------
    Private Sub cboBOMList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBOMList.SelectedIndexChanged

        Dim frmWait As New frmWait()
        frmWait.Show()

        Me.Hide()
        ' The order is fixed: the panel and NumberOfColumns first, then the Default profile for
        ' that column count, then the table read that fills the combos. Only then is the selected
        ' profile applied again explicitly, after the combos exist.
        BuildTransferPanel()
        SetNewDefaultProfile()
        IniComboboxes()

        cbProfiles_SelectedIndexChanged(cbProfiles, EventArgs.Empty)

        Me.Show()
        frmWait.Close()

    End Sub

    '-----------------------------------------------------------
    'Write the default profile just for comfort when needed to produce fast
    '-----------------------------------------------------------
    Private Sub SetNewDefaultProfile()

        Dim ColumnString As String = ""

        For i = 0 To NumberOfColumns - 1

            If i > 0 Then ColumnString = ColumnString & ";"

            ' The Default profile maps each column straight across; a 4-column BOM writes
            ' "A;B;C;D". It is rewritten on every BOM change so it always fits the current table.
            ColumnString = ColumnString & ColumnLetter(i + 1)

        Next

        WriteSingleUserSettings("BOM2Excel-Profiles", "Default", ColumnString)

    End Sub

#End Region

#Region "Local Routines"
    '--------------------------------------------------------------------------------------------------------
    Private Sub btnOpenTemplate_Click(sender As Object, e As EventArgs) Handles btnOpenTemplate.Click

        'check if the file exists
        If My.Computer.FileSystem.FileExists(txtExcelFile.Text) Then

            'generate Excel variables only necessary for this routine
            Dim XL = CreateObject("excel.application")

            ' Opens the source workbook in a separate, visible Excel instance for the user to look
            ' at; it is not tied to the export's Excel objects.
            XL.Visible = True
            Dim wbTemplate = XL.Workbooks.Open(txtExcelFile.Text)
            wbTemplate.Worksheets(1).Range("A1")

        Else

            MsgBox(msgtext(11))

        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub cbProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbProfiles.SelectedIndexChanged

        '---------------------------------
        'Get and check the physical copy boxes
        Dim AllColumnState As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_ColumnState")

        'Make fake string array if empty
        Dim ColumnState() As String = AllColumnState.Split(";")

        ' Split on an empty string still gives one empty entry, so the missing-key case is handled
        ' first and every column is checked.
        If AllColumnState = "" Then

            'No saved state: check all columns
            For i = 0 To NumberOfColumns - 1

                Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                ChkColumn.Checked = True

            Next

        ElseIf NumberOfColumns - 1 > UBound(ColumnState) Then

            'If there is more than copied during this instance of excel (shouldn't happen but who knows :( )
            For i = 0 To UBound(ColumnState)

                ' When fewer states are stored than the table has columns, only the stored ones
                ' are applied and later checkboxes keep their current state. Five columns with
                ' "True;False;True" change only rows 0 to 2.
                Dim State = ColumnState(i)

                If State = "False" Then

                    Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                    ChkColumn.Checked = False

                ElseIf State = "True" Then

                    Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                    ChkColumn.Checked = True

                Else

                    Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                    ChkColumn.Checked = True

                End If

            Next

        Else

            For i = 0 To NumberOfColumns - 1


                ' Anything other than "False" checks the box, so stored "True" or a blank entry
                ' both enable the column. Changing Checked raises chkColumnX_CheckedChanged, which
                ' clears the target of an unchecked row.
                If ColumnState(i) = "False" Then

                    Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                    ChkColumn.Checked = False

                Else

                    Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)
                    ChkColumn.Checked = True

                End If

            Next

        End If


        ' The target letters are applied after the column states because unchecking a row clears
        ' its target; reversed, the stored letters would be wiped.
        Dim Columns = CStr(ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text)).Split(";")

        'If there are less columns than copied during this instance of excel (should not happen normally but who knows :( )
        If NumberOfColumns - 1 > UBound(Columns) Then

            ' As with the states, a shorter stored list fills only the first rows and leaves the
            ' rest untouched.
            For i = 0 To UBound(Columns)

                pnlTransfer.Controls("txtTargetColumn" & i).Text = Columns(i)

            Next

        Else

            For i = 0 To NumberOfColumns - 1

                pnlTransfer.Controls("txtTargetColumn" & i).Text = Columns(i)

            Next

        End If

        'Get and check First Row
        Dim FirstRow As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_FirstRow")

        If FirstRow <> "" Then

            ' The stored text is converted to the numeric first-row value; a missing key falls
            ' back to row 1.
            txtFirstRow.Value = FirstRow

        Else

            txtFirstRow.Value = 1

        End If

        'Get and check the template folder
        Dim TemplateFolder As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_TemplateFolder")

        If TemplateFolder <> "" Then

            ' Despite the key name, the value is the full path of the source workbook; a path that
            ' no longer exists is reported and cleared rather than kept.
            If File.Exists(TemplateFolder) = False Then

                MessageBox.Show(msgtext(22), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtExcelFile.Text = Nothing

            Else

                txtExcelFile.Text = TemplateFolder

            End If

        Else

            txtExcelFile.Text = Nothing

        End If

        'Get and check if the title should be copied
        Dim SkipTitle As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_SkipTitle")

        ' Booleans are stored as the text "True" or "False"; any other value, including a missing
        ' key, counts as false.
        If SkipTitle = "True" Then

            chkSkipTitle.Checked = True

        Else

            chkSkipTitle.Checked = False

        End If

        'Get and check if a new file should be created
        Dim NewEmptyFile As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_NewEmptyFile")

        ' Setting this box runs chkNewFile_CheckedChanged, which locks or unlocks the source file
        ' controls accordingly.
        If NewEmptyFile = "True" Then

            chkNewFile.Checked = True

        Else

            chkNewFile.Checked = False

        End If

        'Get and check if hidden rows should be exported
        Dim ExportHiddenRows As String = ReadSingleUserSettings("BOM2Excel-Profiles", cbProfiles.Text & "_ExportHiddenRows")

        ' A change of this box runs chkExportHiddenRows_CheckedChanged, which rereads the table
        ' and resets every origin combo to its own column.
        If ExportHiddenRows = "True" Then

            chkExportHiddenRows.Checked = True

        Else

            chkExportHiddenRows.Checked = False

        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------
    'Save new profile dialog
    '--------------------------------------------------------------------------------------------------------
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Dim frmInputbox As New frmInputbox

        frmInputbox.Text = msgtext(14)
        frmInputbox.lblMessage.Text = msgtext(15)
        frmInputbox.btnOK.Text = msgtext(16)
        frmInputbox.btnCancel.Text = msgtext(17)
        frmInputbox.msgtext.Add(msgtext(18))
        frmInputbox.msgtext.Add(msgtext(19))
        frmInputbox.msgtext.Add(msgtext(20))
        frmInputbox.msgtext.Add(msgtext(20))
        Dim ProfileName As String

        If frmInputbox.ShowDialog(Me) = DialogResult.OK Then
            ' The entered name becomes the profile's main key; saving under an existing name
            ' overwrites that profile's keys.
            ProfileName = frmInputbox.Input

            'Save settings
            SaveCurrentSettings(ProfileName)

            'refresh the dropdown
            cbProfiles.DataSource = RenewListOfProfiles()

            'new entry should be the selected item
            cbProfiles.SelectedIndex = cbProfiles.FindStringExact(ProfileName)

        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------
    'Delete profile and write a new one according to the profiles
    '--------------------------------------------------------------------------------------------------------
    Private Sub btnDeleteProfile_Click(sender As Object, e As EventArgs) Handles btnDeleteProfile.Click

        'Prevent deleting default
        If cbProfiles.Text = "Default" Then
            ' Default is rewritten on every BOM change, so it cannot be deleted. With Option
            ' Compare Text the check also matches any other letter case.
            MessageBox.Show(msgtext(12), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        Dim reply As DialogResult = MessageBox.Show(msgtext(13), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If reply <> DialogResult.Yes Then

            Exit Sub

        Else

            'Delete the profile and write default values
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text)

            ' All seven keys of the profile are removed, the main key and the six suffixed ones,
            ' so no stray settings stay behind under this name.
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_FirstRow")
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_TemplateFolder")
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_SkipTitle")
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_NewEmptyFile")
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_ExportHiddenRows")
            DeleteUserSettingsKey("BOM2Excel-Profiles", cbProfiles.Text & "_ColumnState")

            'refresh the dropdown
            cbProfiles.DataSource = RenewListOfProfiles()

        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        Me.Hide()

        'Save user settings that are not safed by default
        SaveUserSettings(Me, Me.Name)

        ' The menu form is shown modally, and this form is disposed only once that dialog returns.
        Dim newWindow2 = New frmDrawing
        newWindow2.ShowDialog()
        Me.Dispose()

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a close by the user ends the program; closes started by code, such as disposing
        ' this form on the way back to the menu, skip the global close.
        If e.CloseReason() = CloseReason.UserClosing Then

            'Start the global close routine (closing.vb) to prevent other open forms
            GlobalCloseRoutine()
        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------

    Private Sub cmdGetOldName_Click(sender As Object, e As EventArgs) Handles cmdGetOldName.Click

        ' Restores the output name to the current document's name after the user has edited it.
        txtBOMFilename.Text = GetCurrFileName()

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub btnSaveProfile_Click(sender As Object, e As EventArgs) Handles btnSaveProfile.Click

        'Prevent overwriting default
        If cbProfiles.Text = "Default" Then
            ' Default is regenerated from the column count on each BOM change, so saving over it
            ' would be lost; the check is case-insensitive.
            MessageBox.Show(msgtext(27), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        SaveCurrentSettings(cbProfiles.Text)

        MessageBox.Show(msgtext(24), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub SaveCurrentSettings(ProfileName As String)

        'Get all values and write them in asettings strings
        Dim ColumnOrder As String = ""

        For i = 0 To NumberOfColumns - 1

            If i > 0 Then ColumnOrder = ColumnOrder & ";"

            ' Targets are joined with ";" in column order and disabled rows add an empty entry,
            ' e.g. "A;;C". The profile handler splits this by the same positions.
            ColumnOrder = ColumnOrder & pnlTransfer.Controls("txtTargetColumn" & i).Text

        Next

        'Get the boolean of the physical column
        Dim ColumnState As String = ""

        For i = 0 To NumberOfColumns - 1

            If i > 0 Then ColumnState = ColumnState & ";"

            Dim ChkColumn As CheckBox = DirectCast(Me.pnlTransfer.Controls("chkColumn" & i), CheckBox)

            ' Concatenating the Boolean writes "True" or "False", the exact texts the profile
            ' handler compares against, e.g. "True;False;True".
            ColumnState = ColumnState & ChkColumn.Checked

        Next

        'Write the profile
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName, ColumnOrder)

        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_FirstRow", txtFirstRow.Value)
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_TemplateFolder", txtExcelFile.Text)
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_SkipTitle", chkSkipTitle.Checked)
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_NewEmptyFile", chkNewFile.Checked)
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_ExportHiddenRows", chkExportHiddenRows.Checked)
        WriteSingleUserSettings("BOM2Excel-Profiles", ProfileName & "_ColumnState", ColumnState)

    End Sub

    '--------------------------------------------------------------------------------------------------------
    'Renew the list of the profiles for update and faster selection
    '--------------------------------------------------------------------------------------------------------
    Private Function RenewListOfProfiles() As List(Of String)

        'Set the profile list
        Dim BOM2Excel As List(Of String) = New List(Of String)
        ' Same list as built on load: the per-user ini section's keys with the six suffixed
        ' setting keys removed.
        BOM2Excel = GetKeysFromIniSection(My.Application.Info.DirectoryPath & "\UserSettings\" & Environ("Username") & ".ini", "BOM2Excel-Profiles")

        'filter default values (because BOM dependend)
        For i = BOM2Excel.Count - 1 To 0 Step -1

            If BOM2Excel(i).Contains("_FirstRow") = True Or BOM2Excel(i).Contains("_TemplateFolder") = True Or BOM2Excel(i).Contains("_SkipTitle") = True Or BOM2Excel(i).Contains("_NewEmptyFile") = True Or BOM2Excel(i).Contains("_ExportHiddenRows") = True Or BOM2Excel(i).Contains("_ColumnState") = True Then
                BOM2Excel.RemoveAt(i)
            End If

        Next

        Return BOM2Excel

    End Function

#End Region

    '-----------------------------------------------------------
    'Show or hide hidden rows
    '-----------------------------------------------------------
    Private Sub chkExportHiddenRows_CheckedChanged(sender As Object, e As EventArgs) Handles chkExportHiddenRows.CheckedChanged

        Dim frmWait As New frmWait()
        frmWait.Show()

        'disable everything
        Me.Enabled = False

        ' The hidden-row option changes which rows reach arrBOMArray, so the table is read again.
        ' This also resets every origin combo to its own column.
        IniComboboxes()

        frmWait.Close()

        ' The form was disabled during the reread so no handler could use the combos or array
        ' while they were being rebuilt.
        Me.Enabled = True
        Me.BringToFront()

    End Sub

    Private Sub chkSkipTitle_CheckedChanged(sender As Object, e As EventArgs) Handles chkSkipTitle.CheckedChanged


    End Sub
End Class
