Option Compare Text

Imports System.Data
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO


Public Class frmASMEasyProperties_CSVimport

    Public Property TargetDGV As DataGridView
    Public Property OptionText As String

    Dim msgtext(99) As String

    ' Abbrechen
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        ' Button-OK: Fenster schliessen
        Me.Close()

    End Sub

    Private Sub cmdGetCSVFile_Click(sender As Object, e As EventArgs) Handles cmdGetCSVFile.Click

        ' Öffne Dateiauswahldialog
        Dim dlg = New OpenFileDialog
        dlg.FileName = "Select an CSV or TXT-file"
        dlg.Filter = "Files (*.csv; *.txt)|*.csv;*.txt"
        Dim csvFileName As String
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

            csvFileName = dlg.FileName
            Try
                LoadCsvToDataGridView(csvFileName, dgvCSVImport)
            Catch ex As MalformedLineException
                dgvCSVImport.Rows.Clear()
                dgvCSVImport.Columns.Clear()
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                csvFileName = ""
            End Try
            ' Verhindert Selektion nach dem Laden des CSV
            Me.ActiveControl = Nothing
            ' Brings the freshly loaded grid in line with the checkbox and refills both column
            ' lists from the current headers.
            EvaluateCheckedChange()
            ' Row 0 is treated as the header row when the checkbox toggles, so sorting is turned
            ' off to keep that row in place.
            DisableDGVSorting(dgvCSVImport)

        Else

            ' Cancelling clears the path but leaves the previous grid content. The empty path then
            ' blocks Apply.
            csvFileName = ""

        End If

        ' Gib zurück, ob was geladen wurde
        txtPathToCSV.Text = csvFileName

        ' Setze alle Farbeinstellungen wieder auf Standard zurück
        dgvCSVImport.ClearSelection()
        ' Selection colours are made equal to the normal colours so a clicked cell does not hide
        ' the column highlight, which sets its own selection colour per column.
        dgvCSVImport.CurrentCell = Nothing
        ' Setze die Selection-Farben auf die normalen Grid-Farben zurück
        dgvCSVImport.DefaultCellStyle.SelectionBackColor = dgvCSVImport.DefaultCellStyle.BackColor
        dgvCSVImport.DefaultCellStyle.SelectionForeColor = dgvCSVImport.DefaultCellStyle.ForeColor

    End Sub

    Private Sub DisableDGVSorting(dgv As DataGridView)

        If dgv Is Nothing Then Exit Sub

        For Each col As DataGridViewColumn In dgv.Columns
            ' alternativ enumSortMode.Programmatic für erlaubte Programmsortierung
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub LoadCsvToDataGridView(csvPath As String, dgv As DataGridView)

        If Not IO.File.Exists(csvPath) Then Throw New IO.FileNotFoundException("CSV Datei nicht gefunden.", csvPath)

        ' Alte Daten löschen
        dgv.Rows.Clear()
        dgv.Columns.Clear()

        ' CSV mit TextFieldParser lesen (Quotes + Delimiter korrekt handhaben); UTF8 bei Sonderzeichen
        Using parser As New TextFieldParser(csvPath, Encoding.UTF8)
            parser.TextFieldType = FieldType.Delimited
            ' The separator is read only when a file is loaded. Changing it afterwards needs a new
            ' load.
            parser.SetDelimiters(cboSeperator.Text)      ' gewähltes Trennzeichen
            ' A quoted field may contain the separator, e.g. "1;2" stays one field when ";" is
            ' chosen.
            parser.HasFieldsEnclosedInQuotes = True

            ' Erste Zeile als Header interpretieren
            If Not parser.EndOfData Then
                Dim headers = parser.ReadFields()
                For Each h In headers
                    dgv.Columns.Add(h, h)
                Next
            End If

            ' Restliche Zeilen anfügen
            While Not parser.EndOfData
                Dim fields = parser.ReadFields()
                ' Werte Array auf Spaltenanzahl bringen
                If fields.Length <> dgv.Columns.Count Then
                    ' Short lines are padded with Nothing, e.g. three columns and "a;b" give {"a",
                    ' "b", Nothing}. Nothing later reads as an empty string. Long lines, such as one
                    ' with a trailing separator, are cut to the columns.
                    ReDim Preserve fields(dgv.Columns.Count - 1)
                End If
                dgv.Rows.Add(fields)
            End While
        End Using

    End Sub

    Private Sub frmASMEasyProperties_CSVimport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Seperator hinzufügen
        cboSeperator.Items.Add(",")
        cboSeperator.Items.Add(";")
        ' 1. Index auswählen
        cboSeperator.SelectedIndex = 0
        ' Sprache setzen
        SetFormLanguage()

        ' Stelle die Kopfzeile als fett ein
        Dim style As DataGridViewCellStyle = dgvCSVImport.ColumnHeadersDefaultCellStyle
        style.Font = New Font(dgvCSVImport.Font, FontStyle.Bold)
        style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub cboSeperator_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboSeperator.DrawItem

        e.DrawBackground()

        ' Index is -1 when the box draws with no item. The background is still painted so the area
        ' is cleared.
        If e.Index >= 0 Then
            Dim combo As ComboBox = CType(sender, ComboBox)
            Dim text As String = combo.Items(e.Index).ToString()

            ' Zentrierung
            Using sf As New StringFormat(), br As New SolidBrush(combo.ForeColor)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center

                e.Graphics.DrawString(text, combo.Font, br, e.Bounds, sf)
            End Using

            e.DrawFocusRectangle()
        End If

    End Sub

    Private Sub SetFormLanguage()

        ' SWX Language
        gbCSVSelection.Text = ReadFromLanguageFile(Me.Name, "*5100")
        gbPropertySelection.Text = ReadFromLanguageFile(Me.Name, "*5101")
        lblPropertyName.Text = ReadFromLanguageFile(Me.Name, "*5102")
        lblPropertyValue.Text = ReadFromLanguageFile(Me.Name, "*5103")
        chkIgnoreHeader.Text = ReadFromLanguageFile(Me.Name, "*5104")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*5105")
        btnApplyValues.Text = ReadFromLanguageFile(Me.Name, "*5106")

        ' Messages
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*5107")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*5108")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*5109")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*5110")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*5111")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*5112")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*5113")

        ' Select Seperator
        gbSelectSeperator.Text = ReadFromLanguageFile(Me.Name, "*5114")

    End Sub

    Private Sub chkIgnoreHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkIgnoreHeader.CheckedChanged

        ' entfernt alle Selektionsfarben
        ResetDGVColumnColors(dgvCSVImport)
        ' Löscht alle Eigenschaftenfelder und setzt auf Default (Selektor)
        EvaluateCheckedChange()

    End Sub

    Private Sub EvaluateCheckedChange()

        ' Checked means the first row is used as the header.
        If chkIgnoreHeader.Checked Then
            ' Ist gesetzt: 
            ' 1. Generiere Header
            ToggleHeaders(dgvCSVImport, True)
            ' 2. Überschreibe die Comboboxen
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyName)
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyValue)
        Else
            ' Ist nicht gesetzt: 
            ' 1. Generiere Header
            ToggleHeaders(dgvCSVImport, False)
            ' 2. Überschreibe die Comboboxen
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyName)
            LoadDGVHeadersToComboBox(dgvCSVImport, cboPropertyValue)
        End If

    End Sub

    Private Sub ToggleHeaders(dgv As DataGridView, useFirstRowAsHeader As Boolean)

        If dgv.Columns.Count = 0 Then
            Exit Sub
        End If

        ' The grid always starts with the first CSV line as its headers. Unchecked means that line
        ' is pushed back down as row 0 and the headers become "Column 1".."Column n", e.g. three
        ' columns give "Column 1", "Column 2", "Column 3". Under Option Compare Text the "<>" test
        ' ignores case, and a file whose real headers already match this pattern is taken as
        ' already demoted.
        If Not useFirstRowAsHeader Then
            ' Prüfe ob Überschriften bereits generiert sind (also "Column 1, 2, ..., n")
            Dim headersAlreadyGenerated As Boolean = True
            For i As Integer = 0 To dgv.Columns.Count - 1
                Dim defaultName As String = $"Column {i + 1}"
                If dgv.Columns(i).HeaderText <> defaultName Then
                    headersAlreadyGenerated = False
                    Exit For
                End If
            Next
            If headersAlreadyGenerated Then Exit Sub

            ' Speichere die aktuellen Header als erste Datenzeile
            Dim currentHeaders As New List(Of String)
            For Each col As DataGridViewColumn In dgv.Columns
                currentHeaders.Add(col.HeaderText)
            Next
            dgv.Rows.Insert(0, currentHeaders.ToArray())

            ' Setze neue Header: Column 1, Column 2, ... Column n
            For i As Integer = 0 To dgv.Columns.Count - 1
                dgv.Columns(i).HeaderText = $"Column {i + 1}"
            Next

        Else
            ' Nur übernehmen, wenn die Überschriften generiert sind (also "Column 1, 2, ..., n")
            For i As Integer = 0 To dgv.Columns.Count - 1
                ' The first row is promoted only while the generated names are in place, so
                ' checking twice never eats a data row. With no rows the generated names stay.
                If dgv.Columns(i).HeaderText <> $"Column {i + 1}" Then Exit Sub
            Next

            ' Nehme Werte aus der ersten Zeile als Header
            If dgv.Rows.Count > 0 Then
                Dim firstRow As DataGridViewRow = dgv.Rows(0)
                For i As Integer = 0 To dgv.Columns.Count - 1
                    Dim cellValue = firstRow.Cells(i).Value
                    If cellValue IsNot Nothing Then
                        dgv.Columns(i).HeaderText = cellValue.ToString()
                    Else
                        ' A missing cell gives an empty header, which the column lists then skip,
                        ' so that column cannot be picked.
                        dgv.Columns(i).HeaderText = ""
                    End If
                Next
                ' Entferne die erste Zeile aus dem DataGridView
                dgv.Rows.RemoveAt(0)
            End If
        End If

    End Sub

    Private Sub LoadDGVHeadersToComboBox(dgv As DataGridView, cbo As ComboBox)

        ' Die Liste der Elemente leeren
        cbo.Items.Clear()

        ' CBO mit endgültiger Namensliste überschreiben
        If dgv.Columns.Count <> 0 Then
            For Each col As DataGridViewColumn In dgv.Columns
                ' Blank headers are left out, so list positions need not match column indexes.
                ' Matching is done by header text.
                If Not String.IsNullOrWhiteSpace(col.HeaderText) Then
                    cbo.Items.Add(col.HeaderText)
                End If
            Next
        End If

    End Sub

    Public Sub HighlightDGVColumnByComboBox(dgv As DataGridView, cbo As ComboBox, highlightColor As Color, Optional selectionColor As Color = Nothing)

        If dgv Is Nothing OrElse cbo Is Nothing Then Exit Sub

        ' Color is a structure, so Nothing here is Color.Empty. In that case selected cells take
        ' the highlight colour.
        If selectionColor = Nothing Then selectionColor = highlightColor

        ' Entferne Markierung von allen Spalten
        For Each col As DataGridViewColumn In dgv.Columns
            ' Only cells painted in this list's own colour are reset, so the other list's column
            ' keeps its highlight.
            If col.DefaultCellStyle.BackColor = highlightColor Then
                col.DefaultCellStyle.BackColor = dgv.DefaultCellStyle.BackColor
            End If
            If col.DefaultCellStyle.SelectionBackColor = selectionColor Then
                col.DefaultCellStyle.SelectionBackColor = dgv.DefaultCellStyle.SelectionBackColor
            End If
        Next

        ' Hole den Wert aus der ComboBox
        If cbo.SelectedItem Is Nothing Then Exit Sub
        Dim selectedHeader As String = cbo.SelectedItem.ToString()

        ' Spalte per Namen suchen (nur exakte Übereinstimmung, nicht Case-Sensitive)
        For Each col As DataGridViewColumn In dgv.Columns
            If String.Equals(col.HeaderText, selectedHeader, StringComparison.OrdinalIgnoreCase) Then
                col.DefaultCellStyle.BackColor = highlightColor
                col.DefaultCellStyle.SelectionBackColor = selectionColor
                ' With duplicate headers only the first match is painted.
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sorgt dafür, dass zwei ComboBoxen nicht denselben Werte zugewiesen hat. Bei Duplikat wird cbo2 auf den ersten gefundenen Wert gesetzt, der nicht gleich cbo1 ist.
    ''' </summary>
    Private Sub EnsureDifferentComboBoxValues(cbo1 As ComboBox, cbo2 As ComboBox)

        If cbo1 Is Nothing OrElse cbo2 Is Nothing Then Exit Sub

        If cbo1.SelectedItem Is Nothing OrElse cbo2.SelectedItem Is Nothing Then Exit Sub

        Dim val1 As String = cbo1.SelectedItem.ToString()
        Dim val2 As String = cbo2.SelectedItem.ToString()

        ' Wenn Werte gleich sind, suche einen alternativen Wert für cbo2
        If String.Equals(val1, val2, StringComparison.OrdinalIgnoreCase) Then

            MessageBox.Show(msgtext(6), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ' Only the value list is ever changed, whichever list caused the clash. Setting its
            ' item raises its own change event, which runs this check again, but the values now
            ' differ so it stops. With a single column no other item exists and the duplicate
            ' stays after the warning.
            For Each item In cbo2.Items
                Dim itemStr = item.ToString()
                If Not String.Equals(itemStr, val1, StringComparison.OrdinalIgnoreCase) Then
                    cbo2.SelectedItem = item
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub ResetDGVColumnColors(dgv As DataGridView)

        ' Entferne Markierung von allen Spalten
        For Each col As DataGridViewColumn In dgv.Columns
            col.DefaultCellStyle.BackColor = dgv.DefaultCellStyle.BackColor
            col.DefaultCellStyle.SelectionBackColor = dgv.DefaultCellStyle.SelectionBackColor
        Next

    End Sub

    Private Sub cboPropertyName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyName.SelectedIndexChanged

        ' Stelle sicher, dass cboPropertyName und cboPropertyValue nicht denselben Wert haben.
        EnsureDifferentComboBoxValues(cboPropertyName, cboPropertyValue)
        ' Markiere die ausgewählte Spalte
        HighlightDGVColumnByComboBox(dgvCSVImport, cboPropertyName, Color.LightYellow)

    End Sub

    Private Sub cboPropertyValue_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPropertyValue.SelectedIndexChanged

        ' Stelle sicher, dass cboPropertyName und cboPropertyValue nicht denselben Wert haben.
        EnsureDifferentComboBoxValues(cboPropertyName, cboPropertyValue)
        ' Markiere die ausgewählte Spalte
        HighlightDGVColumnByComboBox(dgvCSVImport, cboPropertyValue, Color.LightGreen)

    End Sub

    Private Sub btnApplyValues_Click(sender As Object, e As EventArgs) Handles btnApplyValues.Click

        ' Under Option Compare Text these checks compare text without regard to case.
        If txtPathToCSV.Text = "" Then
            MessageBox.Show(msgtext(1), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If cboPropertyName.Text = "" Then
            MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If cboPropertyValue.Text = "" Then
            MessageBox.Show(msgtext(3), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Daten übertragen
        ImportSelectedColumnsToDGV(dgvCSVImport, TargetDGV, cboPropertyName, cboPropertyValue)

        ' Dialog übergeben und Fenster schließen
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub ImportSelectedColumnsToDGV(sourceDGV As DataGridView, destDGV As DataGridView, cboPropertyName As ComboBox, cboPropertyValue As ComboBox)

        If sourceDGV Is Nothing OrElse destDGV Is Nothing Then Exit Sub
        If cboPropertyName.SelectedItem Is Nothing OrElse cboPropertyValue.SelectedItem Is Nothing Then Exit Sub
        If destDGV.Columns.Count < 3 Then Exit Sub ' Muss mindestens die drei neuen Spalten enthalten

        Dim propNameString As String = cboPropertyName.SelectedItem.ToString()
        Dim propValueString As String = cboPropertyValue.SelectedItem.ToString()

        ' Ermittle Spaltenindex anhand des Texts
        Dim propNameColIndex As Integer = -1
        Dim propValueColIndex As Integer = -1

        For Each col As DataGridViewColumn In sourceDGV.Columns
            If String.Equals(col.HeaderText, propNameString, StringComparison.OrdinalIgnoreCase) Then
                ' No loop exit, so with duplicate headers the last matching column is used.
                propNameColIndex = col.Index
            End If
            If String.Equals(col.HeaderText, propValueString, StringComparison.OrdinalIgnoreCase) Then
                propValueColIndex = col.Index
            End If
        Next

        If propNameColIndex = -1 OrElse propValueColIndex = -1 Then Exit Sub

        ' Mono's grid, bound to an empty table, moves into its new-row line when the first row is
        ' added and starts a blank row there: the line is off while the rows are added.
        destDGV.AllowUserToAddRows = False
        For Each row As DataGridViewRow In sourceDGV.Rows

            If row.IsNewRow Then
                ' Überspring leere Zeile
            Else

                Dim propName As String = ""
                Dim propValue As String = ""

                If row.Cells(propNameColIndex).Value IsNot Nothing Then
                    propName = row.Cells(propNameColIndex).Value.ToString()
                End If
                If row.Cells(propValueColIndex).Value IsNot Nothing Then
                    propValue = row.Cells(propValueColIndex).Value.ToString()
                End If

                ' Sicherheitscheck: Überspringe leere Zeile
                If String.IsNullOrWhiteSpace(propName) AndAlso String.IsNullOrWhiteSpace(propValue) Then
                    Continue For
                End If

                ' Übertrage ins Ziel-Datagridview
                Dim dt As DataTable = CType(destDGV.DataSource, DataTable)
                Dim rowTMP As DataRow = dt.NewRow()
                rowTMP.Item(0) = propName
                rowTMP.Item(1) = OptionText
                rowTMP.Item(2) = propValue
                Try
                    dt.Rows.Add(rowTMP)
                Catch
                    ' If the table rejects the row, the message names the property and the loop
                    ' moves on to the next row.
                    MessageBox.Show(msgtext(4) & propName & msgtext(5), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If

        Next
        destDGV.AllowUserToAddRows = True

    End Sub

End Class
