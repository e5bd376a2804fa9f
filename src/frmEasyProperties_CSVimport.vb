Option Compare Text

Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class frmEasyProperties_CSVimport

    Public Property TargetDGV As DataGridView
    Public Property OptionText As String

    ''' <summary>
    ''' Slots 0 to 6 are filled by SetFormLanguage when the form loads, so they are empty until
    ''' then.
    ''' </summary>
    Dim msgtext(99) As String 'Meldungstexte aus LanguageFile

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Close()
    End Sub

    Private Sub cmdGetCSVFile_Click(sender As Object, e As EventArgs) Handles cmdGetCSVFile.Click
        Dim strTmp As String
        Dim ofd As New Windows.Forms.OpenFileDialog()

        ' This is the initial text of the file-name box, not a real path.
        ofd.FileName = "Select an CSV or TXT-file"
        ofd.Filter = "Files (*.csv; *.txt)|*.csv;*.txt"

        If ofd.ShowDialog() = DialogResult.OK Then
            strTmp = ofd.FileName
            ' The file is read with the current separator, so a new separator only applies to the
            ' next file chosen.
            Try
                LoadCsvToDataGridView(strTmp, dgvCSVImport)
            Catch ex As MalformedLineException
                dgvCSVImport.Rows.Clear()
                dgvCSVImport.Columns.Clear()
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                strTmp = ""
            End Try

            'Set Focus off Control so no cell is markt as selected
            Me.ActiveControl = Nothing

            'Check checken CheckBox Status and load Strings into Combobox
            EvaluateCheckedChange()

            ' Sorting must stay off because ToggleHeaders relies on row 0 being the header line it
            ' inserted.
            DisableDGVSorting(dgvCSVImport)
        Else
            ' Cancelling clears the path, so Apply is refused even though the grid keeps the
            ' earlier file's rows.
            strTmp = ""
        End If

        txtPathToCSV.Text = strTmp

        With Me.dgvCSVImport
            'Clear Selection of Cells in DGV
            .ClearSelection()

            'Ensure no current cell is selected
            .CurrentCell = Nothing

            'Keep unselected cells highlighted in the normal color
            .DefaultCellStyle.SelectionBackColor = .DefaultCellStyle.BackColor
            .DefaultCellStyle.SelectionForeColor = .DefaultCellStyle.ForeColor
        End With
    End Sub
    Private Sub DisableDGVSorting(dgv As DataGridView)
        If dgv Is Nothing Then Exit Sub
        For Each col As DataGridViewColumn In dgv.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub LoadCsvToDataGridView(csvPath As String, dgv As DataGridView)
        ' Nothing in the click handler catches this exception.
        If Not IO.File.Exists(csvPath) Then
            Throw New IO.FileNotFoundException("CSV Datei nicht gefunden.", csvPath)
        End If

        ' Vorherige Daten löschen
        dgv.Rows.Clear()
        dgv.Columns.Clear()

        ' The first line always becomes the column headers; ToggleHeaders turns it back into a
        ' data row when the header box is unchecked.
        Using parser As New FileIO.TextFieldParser(csvPath, System.Text.Encoding.UTF8)
            parser.TextFieldType = FieldType.Delimited
            parser.SetDelimiters(cboSeperator.Text)
            parser.HasFieldsEnclosedInQuotes = True

            ' Erste Zeile lesen
            If Not parser.EndOfData Then
                Dim headerFields As String() = parser.ReadFields()

                ' Spalten dynamisch anlegen basierend auf der ersten Zeile
                For Each header In headerFields
                    dgv.Columns.Add(header, header)
                Next
            End If

            ' Restliche Zeilen einlesen
            While Not parser.EndOfData
                Dim fields As String() = parser.ReadFields()
                ' Falls weniger Felder als Spalten, Array auf Spaltenanzahl erweitern; falls mehr,
                ' überzählige Felder abschneiden
                If fields.Length <> dgv.Columns.Count Then
                    ' The padded entries stay Nothing, and the import reads them as empty strings.
                    ReDim Preserve fields(dgv.Columns.Count - 1)
                End If

                dgv.Rows.Add(fields)
            End While
        End Using
    End Sub

    Private Sub frmEasyProperties_CSVimport_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Add Imports-Seperators into ComboBox and select Default-Value select . (first value)
        cboSeperator.Items.Add(",")
        cboSeperator.Items.Add(";")
        ' Index 0 selects ",", so the parser never gets an empty separator.
        cboSeperator.SelectedIndex = 0
        'Set-Up the language
        SetFormLanguage()

        'Mark Header Font bold
        Dim style As DataGridViewCellStyle = dgvCSVImport.ColumnHeadersDefaultCellStyle
        ' The style is the grid's own header style, not a copy; setting it to Nothing below only
        ' drops the local reference.
        style.Font = New Font(dgvCSVImport.Font, FontStyle.Bold)
        style.Alignment = DataGridViewContentAlignment.MiddleCenter
        style = Nothing

    End Sub

    Private Sub cboSeperator_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboSeperator.DrawItem
        e.DrawBackground()
        ' The background is drawn first so that an empty entry is still painted.
        If e.Index < 0 Then Exit Sub ' e.index == -1 wenn keine Item selected ist

        Dim cbo As ComboBox = CType(sender, ComboBox)
        Dim text As String = cbo.Items(e.Index).ToString()

        Using sf As New StringFormat()
            sf.Alignment = StringAlignment.Center ' Horizontales Zentrieren
            sf.LineAlignment = StringAlignment.Center ' Vertikales Zentrieren

            Using br As New SolidBrush(cbo.ForeColor)
                e.Graphics.DrawString(text, cbo.Font, br, e.Bounds, sf)
            End Using
        End Using
        e.DrawFocusRectangle()
    End Sub

    Private Sub SetFormLanguage()
        ' Set-up language of the Form
        gbCSVSelection.Text = ReadFromLanguageFile(Me.Name, "*5100")           'CSV-Datei wählen
        gbPropertySelection.Text = ReadFromLanguageFile(Me.Name, "*5101")      'Eigenschaftenauswahl
        lblPropertyName.Text = ReadFromLanguageFile(Me.Name, "*5102")          'Eigenschaftsname
        lblPropertyValue.Text = ReadFromLanguageFile(Me.Name, "*5103")         'Wert
        chkIgnoreHeader.Text = ReadFromLanguageFile(Me.Name, "*5104")          'Die Datei verfügt über einen CSV-Header
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*5105")            'Zurück
        btnApplyValues.Text = ReadFromLanguageFile(Me.Name, "*5106")           'Werte übernehmen
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*5107")                    'Bitte eine CSV-Datei auf der die Eigenschaftswerte abgebildet sind wählen.
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*5108")                    'Bitte die CSV-Datei wählen.
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*5109")                    'Bitte einen Eigenschaftsnamen markieren.
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*5110")                    'Bitte einen Eigenschaftswert markieren.
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*5111")                    'Fehler beim Hinzufügen zur Tabelle:
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*5112")                    'Möglicherweise existiert dieser Eigenschaftsname bereits.
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*5113")                    'Die Spalten dürfen nicht identisch sein.
        gbSelectSeperator.Text = ReadFromLanguageFile(Me.Name, "*5114")        'Trennzeichen wählen

    End Sub

    Private Sub chkIgnoreHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkIgnoreHeader.CheckedChanged
        ' The header texts change and the combo boxes are reloaded with nothing selected, so old
        ' column highlights would point at nothing.
        ResetDGVColumnColors(dgvCSVImport)           'Remove color-mark when header visibility changes
        EvaluateCheckedChange()
    End Sub

    Private Sub EvaluateCheckedChange()
        If chkIgnoreHeader.Checked = True Then
            ToggleHeaders(dgvCSVImport, True)
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyName)      'Load DGV Headers into ComboBox Name
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyValue)    'Load DGV Headers into ComboBox Value
        Else
            ToggleHeaders(dgvCSVImport, False)
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyName)      'Load DGV Headers into ComboBox Name
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyValue)    'Load DGV Headers into ComboBox Value
        End If
    End Sub

    Private Sub ToggleHeaders(dgv As DataGridView, useFirstRowAsHeader As Boolean)
        If dgv.Columns.Count = 0 Then Exit Sub ' no Columns, so nothing to do

        If Not useFirstRowAsHeader Then
            'Check if Header is already syntheticly
            Dim allSynthetic As Boolean = True
            For i As Integer = 0 To dgv.Columns.Count - 1
                'If HeaderText is not container Column 1, Column 2, ... then FALSE
                If dgv.Columns(i).HeaderText <> $"Column {i + 1}" Then
                    allSynthetic = False
                    Exit For
                End If
            Next

            If allSynthetic = True Then Exit Sub 'synthetic Header exist already

            'Save orginal Header in Variable headers
            Dim headers As New List(Of String)
            For Each col As DataGridViewColumn In dgv.Columns
                headers.Add(col.HeaderText)
            Next

            ' The header texts go back in as the first data row, so "Name;Value" becomes row 0
            ' above the data.
            dgv.Rows.Insert(0, headers.ToArray()) 'Add Header as first row with orginal header values

            'Set Header temporary to Column 1, Column 2, ...
            For i = 0 To dgv.Columns.Count - 1
                dgv.Columns(i).HeaderText = $"Column {i + 1}"
            Next
        End If

        If useFirstRowAsHeader Then
            'Check if Rows bigger that 0 and save the tempoarry Column names in the first row as Headername
            If dgv.Rows.Count = 0 Then Exit Sub

            'Only synthetic headers mean row 0 holds the original header line
            For i As Integer = 0 To dgv.Columns.Count - 1
                If dgv.Columns(i).HeaderText <> $"Column {i + 1}" Then Exit Sub
            Next

            ' Row 0 is expected to be the header line that the unchecked branch inserted.
            Dim firstRow As DataGridViewRow = dgv.Rows(0)
            For i As Integer = 0 To dgv.Columns.Count - 1
                Dim headerVal As Object = firstRow.Cells(i).Value
                If headerVal IsNot Nothing Then
                    dgv.Columns(i).HeaderText = headerVal.ToString()
                Else
                    ' An empty header is left out of the combo boxes, so that column cannot be
                    ' chosen.
                    dgv.Columns(i).HeaderText = ""  ' oder ein beliebiger Standardname
                End If
            Next

            dgv.Rows.RemoveAt(0)
        End If

    End Sub

    Private Sub LoadDGVHeadersToComboBox(dgv As DataGridView, cbo As ComboBox)
        ' Clear combobox
        cbo.Items.Clear()

        If dgv.Columns.Count = 0 Then
            Exit Sub
        End If

        For Each col As DataGridViewColumn In dgv.Columns
            ' Because some columns are skipped, combo box positions do not line up with column
            ' indices, so all lookups go by header text.
            If Not String.IsNullOrWhiteSpace(col.HeaderText) Then
                cbo.Items.Add(col.HeaderText)
            End If
        Next

        ' No index is selected
    End Sub

    Public Sub HighlightDGVColumnByComboBox(dgv As DataGridView,
                                        cbo As ComboBox,
                                        highlightColor As Color,
                                        Optional selectionColor As Color = Nothing)

        If dgv Is Nothing OrElse cbo Is Nothing Then Exit Sub

        ' A Color parameter left as Nothing is Color.Empty, and in that case the highlight color
        ' is used for selections too.
        If selectionColor = Nothing Then selectionColor = highlightColor

        'Reset Number-Column Color
        For Each col As DataGridViewColumn In dgv.Columns
            ' Only columns in this combo box's color are reset, so the other box's highlight
            ' stays. For example, choosing a new name column clears the yellow one and leaves the
            ' green one.
            If col.DefaultCellStyle.BackColor = highlightColor Then
                col.DefaultCellStyle.BackColor = dgv.DefaultCellStyle.BackColor
            End If
            If col.DefaultCellStyle.SelectionBackColor = selectionColor Then
                col.DefaultCellStyle.SelectionBackColor = dgv.DefaultCellStyle.SelectionBackColor
            End If
        Next

        If cbo.SelectedItem Is Nothing Then Exit Sub

        Dim selectedText As String = cbo.SelectedItem.ToString()
        For Each col As DataGridViewColumn In dgv.Columns
            ' When two headers share a text, only the first matching column is colored.
            If String.Equals(col.HeaderText, selectedText, StringComparison.OrdinalIgnoreCase) Then
                col.DefaultCellStyle.BackColor = highlightColor
                col.DefaultCellStyle.SelectionBackColor = selectionColor
                Exit For
            End If
        Next
    End Sub

    Private Sub EnsureDifferentComboBoxValues(cbo1 As ComboBox, cbo2 As ComboBox)
        If cbo1 Is Nothing OrElse cbo2 Is Nothing Then Exit Sub
        If cbo1.SelectedItem Is Nothing OrElse cbo2.SelectedItem Is Nothing Then Exit Sub

        ' Vergleichen (case-insensitive)
        If String.Equals(cbo1.SelectedItem.ToString(), cbo2.SelectedItem.ToString(), StringComparison.OrdinalIgnoreCase) Then
            ' The value box is always the one changed, even when the name box caused the clash.
            ' Its new selection raises the handler again, but the boxes now differ, so this does
            ' not repeat. If only one item exists, the two boxes stay equal.
            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ' Anderes Element finden, das nicht identisch ist
            For Each item In cbo2.Items
                If Not String.Equals(item.ToString(), cbo1.SelectedItem.ToString(), StringComparison.OrdinalIgnoreCase) Then
                    cbo2.SelectedItem = item
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub ResetDGVColumnColors(dgv As DataGridView)
        For Each col As DataGridViewColumn In dgv.Columns
            col.DefaultCellStyle.BackColor = dgv.DefaultCellStyle.BackColor
            col.DefaultCellStyle.SelectionBackColor = dgv.DefaultCellStyle.SelectionBackColor
        Next
    End Sub

    Private Sub cboPropertyName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyName.SelectedIndexChanged
        EnsureDifferentComboBoxValues(cboPropertyName, cboPropertyValue) 'Check if ComboBox have the same value
        HighlightDGVColumnByComboBox(dgvCSVImport, cboPropertyName, Color.LightYellow)   'Color selected column in DGV for better visibility
    End Sub

    Private Sub cboPropertyValue_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyValue.SelectedIndexChanged
        EnsureDifferentComboBoxValues(cboPropertyName, cboPropertyValue) 'Check if ComboBox have the same value
        HighlightDGVColumnByComboBox(dgvCSVImport, cboPropertyValue, Color.LightGreen)  'Color selected column in DGV for better visibility
    End Sub

    Private Sub btnApplyValues_Click(sender As Object, e As EventArgs) Handles btnApplyValues.Click
        ' Safety Check if CSV file is selected - else display Messagebox
        If txtPathToCSV.Text = "" Then
            MessageBox.Show(msgtext(1), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Safety Check if any Property Name is selected - else display Messagebox
        If cboPropertyName.Text = "" Then
            MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Safety Check if any Property Value is selected - else display Messagebox
        If cboPropertyValue.Text = "" Then
            MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Import the selected colums into the DGV
        ImportSelectedColumnsToDGV(dgvCSVImport, Me.TargetDGV, cboPropertyName, cboPropertyValue)
        ' OK is returned even if the import stopped early without adding rows.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ImportSelectedColumnsToDGV(sourceDGV As DataGridView, targetDGV As DataGridView, cboPropertyName As ComboBox, cboPropertyValue As ComboBox)
        If sourceDGV Is Nothing Then Exit Sub
        If targetDGV Is Nothing Then Exit Sub

        If cboPropertyName.SelectedItem Is Nothing Then Exit Sub
        If cboPropertyValue.SelectedItem Is Nothing Then Exit Sub

        ' The target table needs at least three columns: index 0 for the name, 1 for OptionText
        ' and 2 for the value.
        If targetDGV.Columns.Count < 3 Then Exit Sub

        Dim propertyName As String = cboPropertyName.SelectedItem.ToString()
        Dim propertyValue As String = cboPropertyValue.SelectedItem.ToString()

        ' Index of the selected Columns
        Dim nameColIndex As Integer = -1
        Dim valueColIndex As Integer = -1

        For Each col As DataGridViewColumn In sourceDGV.Columns
            If String.Equals(col.HeaderText, propertyName, StringComparison.OrdinalIgnoreCase) Then
                ' There is no Exit For, so with duplicate header texts the last matching column is
                ' used.
                nameColIndex = col.Index
            End If
            If String.Equals(col.HeaderText, propertyValue, StringComparison.OrdinalIgnoreCase) Then
                valueColIndex = col.Index
            End If
        Next

        ' If Indizes not found -> End loading
        If nameColIndex = -1 Then Exit Sub
        If valueColIndex = -1 Then Exit Sub

        ' Import only the rows from source DGV in targetDGV
        For Each srcRow As DataGridViewRow In sourceDGV.Rows
            If srcRow.IsNewRow Then Continue For ' don´t import an empty row

            Dim nameValue As String = ""
            Dim valueValue As String = ""

            If srcRow.Cells(nameColIndex).Value IsNot Nothing Then
                nameValue = srcRow.Cells(nameColIndex).Value.ToString()
            End If
            If srcRow.Cells(valueColIndex).Value IsNot Nothing Then
                valueValue = srcRow.Cells(valueColIndex).Value.ToString()
            End If

            ' Zeile überspringen, wenn beide Werte leer sind
            If String.IsNullOrWhiteSpace(nameValue) AndAlso String.IsNullOrWhiteSpace(valueValue) Then
                Continue For
            End If

            ' Get the tabel from the targetDGV and add a new row on the end.
            Dim dtTarget As DataTable = DirectCast(targetDGV.DataSource, DataTable)
            Dim newRow As DataRow = dtTarget.NewRow()

            newRow(0) = nameValue
            newRow(1) = OptionText
            newRow(2) = valueValue

            ' Handle DubletProperty Name 
            Try
                ' Any failed Add is reported and the loop goes on, so rows already added stay in
                ' the table.
                dtTarget.Rows.Add(newRow)
            Catch ex As Exception
                MessageBox.Show(msgtext(4) & nameValue & msgtext(5), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Next
    End Sub

End Class
