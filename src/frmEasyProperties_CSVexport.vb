' Exports property names and values from a caller-supplied grid to a CSV file, letting the user
' pick which rows to include. On load, the document path sets the default folder and file name,
' and the grid is copied into a checkable list view with every row checked. The export button
' checks the header and path inputs, then writes one escaped line per checked item, using the
' chosen separator. TargetDGV and myCurrentChildModelDoc must both be assigned before the form
' loads, because the Load handler reads them straight away.
Option Compare Text

Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic.ApplicationServices

Public Class frmEasyProperties_CSVexport

    Public Property TargetDGV As DataGridView
    ''' <summary>
    ''' The Load handler and the folder and name reset buttons call GetPathName on this with no
    ''' Nothing check.
    ''' </summary>
    Public Property myCurrentChildModelDoc As SolidWorks.Interop.sldworks.ModelDoc

    ''' <summary>
    ''' Holds localized message texts. SetFormLanguage fills only indices 0 to 4, which the
    ''' validation, success and folder dialog steps use.
    ''' </summary>
    Dim msgtext(99) As String

    Private Sub frmEasyProperties_CSVexport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cboSeperator.Items.Add(",")
        cboSeperator.Items.Add(";")
        cboSeperator.SelectedIndex = 0

        ' Cuts the path at its last backslash and adds the backslash back. For example,
        ' C:\Work\Bracket.SLDPRT has its last backslash at position 8, so Left takes 7 characters,
        ' giving C:\Work, and the result is C:\Work\.
        txtFolderPath.Text = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1) & "\"
        ' Takes the text after the last backslash and drops its final seven characters. For
        ' example, Bracket.SLDPRT (14 characters) becomes Bracket, and the export later appends
        ' .csv to it.
        txtFileName.Text = Strings.Left(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName)), Len(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName))) - 7)


        SetFormLanguage()

        ' Runs before the list is filled so the two columns split the control width evenly from
        ' the start.
        ResizeListViewColumns()

        LoadDGVToListView(TargetDGV, lstPropertySelection)

    End Sub

    Private Sub SetFormLanguage()

        chkCSVWithoutHeader.Text = ReadFromLanguageFile(Name, "*5200")
        lblHeaderFurEigenschaftsname.Text = ReadFromLanguageFile(Name, "*5201")
        lblHeaderFurEigenschaftswert.Text = ReadFromLanguageFile(Name, "*5202")

        lstPropertySelection.Columns(0).Text = ReadFromLanguageFile(Name, "*5203")
        lstPropertySelection.Columns(1).Text = ReadFromLanguageFile(Name, "*5204")

        lblSeperator.Text = ReadFromLanguageFile(Name, "*5205")

        lblSavePath.Text = ReadFromLanguageFile(Name, "*5206")
        lblFilename.Text = ReadFromLanguageFile(Name, "*5207")

        btnApplyValues.Text = ReadFromLanguageFile(Name, "*5208")
        btnBackToMenu.Text = ReadFromLanguageFile(Name, "*5209")

        msgtext(0) = ReadFromLanguageFile(Name, "*5210")
        msgtext(1) = ReadFromLanguageFile(Name, "*5211")
        msgtext(2) = ReadFromLanguageFile(Name, "*5212")
        msgtext(3) = ReadFromLanguageFile(Name, "*5213")
        msgtext(4) = ReadFromLanguageFile(Name, "*5214")

    End Sub

    Private Sub ResizeListViewColumns()
        If (lstPropertySelection.Columns.Count < 2) Then Exit Sub

        ' Splits the width minus 4 evenly between the columns. A client width of 404 gives 200 per
        ' column. A width of 405 gives 200.5, which CInt rounds to the even value 200.
        Dim colW As Integer = CInt((lstPropertySelection.ClientSize.Width - 4) / 2)
        lstPropertySelection.Columns(0).Width = colW
        lstPropertySelection.Columns(1).Width = colW
    End Sub

    'für funktion zurück-button
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Close()
    End Sub

    Private Sub lstPropertySelection_Resize(sender As Object, e As EventArgs) Handles lstPropertySelection.Resize
        ResizeListViewColumns()
    End Sub

    Private Sub LoadDGVToListView(ByVal targetDGV As DataGridView, ByVal lst As ListView)
        If targetDGV Is Nothing Then Exit Sub
        If lst Is Nothing Then Exit Sub

        lst.Items.Clear()
        lst.CheckBoxes = True
        lst.View = View.Details
        lst.FullRowSelect = True

        ' Cells 0 and 2 are read below, so a grid with fewer than three columns leaves the list
        ' empty. Column 1 is never copied.
        If (targetDGV.Columns.Count < 3) Then Exit Sub

        For Each row As DataGridViewRow In targetDGV.Rows
            ' Skips the grid's blank entry row for new input, so it never becomes an export line.
            If row.IsNewRow Then Continue For

            Dim nameText As String = ""
            Dim valueText As String = ""

            ' A Nothing cell becomes an empty string, which later exports as an empty field.
            If row.Cells(0).Value IsNot Nothing Then nameText = row.Cells(0).Value.ToString()
            If row.Cells(2).Value IsNot Nothing Then valueText = row.Cells(2).Value.ToString()

            Dim li As New ListViewItem(nameText)
            li.SubItems.Add(valueText)
            li.Checked = True                 ' 3. Checkbox
            lst.Items.Add(li)
        Next
    End Sub

    Private Sub btnApplyValues_Click(sender As Object, e As EventArgs) Handles btnApplyValues.Click

        If chkCSVWithoutHeader.Checked = False Then
            ' Header texts are required only when a header line will be written. Whitespace-only
            ' text counts as empty.
            If Trim(txtPropertyNameHeader.Text) = "" Or Trim(txtPropertyValueHeader.Text) = "" Then
                MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(1), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Trim(txtFileName.Text) = "" Then
            MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Only the folder is passed in. The file name is read from txtFileName inside the save
        ' routine.
        SaveCheckedListViewItemsAsCSV(lstPropertySelection, txtFolderPath.Text)

    End Sub

    Private Sub SaveCheckedListViewItemsAsCSV(ByVal lst As ListView, ByVal csvFolderPath As String)
        If lst Is Nothing Then Exit Sub
        If String.IsNullOrWhiteSpace(csvFolderPath) Then Exit Sub

        ' Ordner sicherstellen
        If Not IO.Directory.Exists(csvFolderPath) Then
            ' Creates a missing folder, including nested levels, before the file is written.
            IO.Directory.CreateDirectory(csvFolderPath)
        End If

        Dim myNewFileName As String = txtFileName.Text & ".csv"

        ' Path.Combine accepts the folder with or without the trailing backslash that Load adds.
        Dim filePath As String = IO.Path.Combine(csvFolderPath, myNewFileName)

        Dim lines As New System.Collections.Generic.List(Of String)

        'add header
        If chkCSVWithoutHeader.Checked = False Then
            ' The header uses the same escaping and separator as the data lines, so a header
            ' containing the separator is quoted.
            lines.Add(CsvEscape(txtPropertyNameHeader.Text) & cboSeperator.Text & CsvEscape(txtPropertyValueHeader.Text))
        End If

        For Each li As ListViewItem In lst.Items
            If Not li.Checked Then
                Continue For
            End If

            Dim propName As String = li.Text
            Dim propValue As String = ""

            If li.SubItems.Count > 1 Then propValue = li.SubItems(1).Text

            ' Names and values are escaped and joined. One line is written per checked item, in
            ' list order.
            lines.Add(CsvEscape(propName) & cboSeperator.Text & CsvEscape(propValue))

        Next

        ' Datei schreiben (UTF8)
        Try
            ' Replaces any existing file of the same name. Encoding.UTF8 writes a byte order mark
            ' at the start of the file.
            IO.File.WriteAllLines(filePath, lines, System.Text.Encoding.UTF8)
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            MessageBox.Show(ex.Message & vbNewLine & filePath, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        MessageBox.Show(msgtext(3) & vbNewLine & filePath, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Quotes the value when it holds the chosen separator, a double quote, CR or LF, doubling any inner quotes. For
    ''' example, 5"x becomes "5""x".
    ''' </summary>
    Private Function CsvEscape(ByVal value As String) As String
        ' A Nothing value becomes an empty, unquoted field.
        If value Is Nothing Then Return ""

        ' Wenn der Text Trennzeichen oder Sonderzeichen enthält -> in Anführungszeichen packen
        If value.Contains(cboSeperator.Text) OrElse value.Contains("""") OrElse value.Contains(Chr(13)) OrElse value.Contains(Chr(10)) Then
            ' Anführungszeichen des Textes verdoppeln
            value = value.Replace("""", """""")
            Return """" & value & """"   ' Text in Anführungszeichen einschließen
        End If

        Return value
    End Function

    Private Sub cmdGetOldName_Click(sender As Object, e As EventArgs) Handles cmdGetOldName.Click
        ' Restores the default file name with the same seven-character trim used on load.
        txtFileName.Text = Strings.Left(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName)), Len(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName))) - 7)
    End Sub

    Private Sub btnGetPartLocation_Click(sender As Object, e As EventArgs) Handles btnGetPartLocation.Click
        ' Restores the folder of the current document, with its trailing backslash.
        txtFolderPath.Text = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1) & "\"
    End Sub


    Private Sub btnSetSavingPath_Click(sender As Object, e As EventArgs) Handles btnSetSavingPath.Click
        Dim selectedPath As String = ""

        Using dlg As New FolderBrowserDialog()
            dlg.Description = msgtext(4)
            ' Opens the dialog in the document's folder, given here without the trailing
            ' backslash.
            dlg.SelectedPath = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1)

            If dlg.ShowDialog() = DialogResult.OK Then
                selectedPath = dlg.SelectedPath
            End If
        End Using

        'Falls etwas ausgewählt wurde...
        If selectedPath <> "" Then
            txtFolderPath.Text = selectedPath
        End If
    End Sub

    Private Sub chkCSVWithoutHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkCSVWithoutHeader.CheckedChanged
        EvaluateHeaderCheckbox()
    End Sub

    ''' <summary>
    ''' Disables the header boxes while no header is written, matching the validation, which ignores
    ''' them in that case.
    ''' </summary>
    Private Sub EvaluateHeaderCheckbox()
        If chkCSVWithoutHeader.Checked Then
            txtPropertyNameHeader.Enabled = False
            txtPropertyValueHeader.Enabled = False
        Else
            txtPropertyNameHeader.Enabled = True
            txtPropertyValueHeader.Enabled = True
        End If
    End Sub

    Private Sub cboSeperator_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboSeperator.DrawItem
        ' Hintergrund zeichnen (für Hover/Selected/Unselected)
        e.DrawBackground()

        ' An index below zero means there is no item to draw. Only the background is painted.
        If e.Index < 0 Then Exit Sub

        Dim combo = CType(sender, ComboBox)
        Dim itemText As String = combo.Items(e.Index).ToString()

        ' Text zentriert zeichnen
        Using sf As New StringFormat(), br As New SolidBrush(combo.ForeColor)
            ' Both alignments are centred, so the one-character separators sit in the middle of
            ' each item's bounds.
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            e.Graphics.DrawString(itemText,
                          combo.Font,
                          br,
                          e.Bounds,
                          sf)
        End Using

        ' Fokusrahmen zeichnen (Top/Bottom Dropdown)
        e.DrawFocusRectangle()
    End Sub

End Class
