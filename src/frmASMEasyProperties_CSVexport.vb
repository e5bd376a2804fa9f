Option Compare Text
Imports SolidWorks.Interop.sldworks
Public Class frmASMEasyProperties_CSVexport
    Public Property TargetDGV As DataGridView
    Public Property myCurrentChildModelDoc As ModelDoc

    ''' <summary>
    ''' Only indexes 0 to 4 are filled, by SetFormLanguage.
    ''' </summary>
    Private msgtext(99) As String

    Private Sub frmASMEasyProperties_CSVexport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Add Items to cboSeparators
        cboSeperator.Items.Add(",")
        cboSeperator.Items.Add(";")
        ' Setzt Standard auf erstes Element
        cboSeperator.SelectedIndex = 0

        ' Needs a saved document whose path contains a backslash. For example, "C:\Work\A.x" gives
        ' "C:\Work\". An empty path makes InStrRev return 0, and Left(…, -1) throws.
        txtFolderPath.Text = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1) + "\"
        ' Keeps the text after the last backslash and drops its last 7 characters. For example, a
        ' 12-character name part leaves its first 5. A name part shorter than 7 characters makes
        ' the length negative, and Left then throws.
        txtFileName.Text = Strings.Left(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName)), Len(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName))) - 7)

        ' This must run before any button can be used, because the save messages read msgtext,
        ' which is only filled here.
        SetFormLanguage()
        ResizeListViewColumns()
        LoadDGVToListView(TargetDGV, lstPropertySelection)
    End Sub

    Private Sub SetFormLanguage()
        chkCSVWithoutHeader.Text = ReadFromLanguageFile(Me.Name, "*5200") 'Exportieren ohne Header
        lblHeaderFurEigenschaftsname.Text = ReadFromLanguageFile(Me.Name, "*5201")
        lblHeaderFurEigenschaftswert.Text = ReadFromLanguageFile(Me.Name, "*5202")
        lstPropertySelection.Columns(0).Text = ReadFromLanguageFile(Me.Name, "*5203") 'PropertyName
        lstPropertySelection.Columns(1).Text = ReadFromLanguageFile(Me.Name, "*5204") 'PropertyValue
        lblSeperator.Text = ReadFromLanguageFile(Me.Name, "*5205") 'Select a seperator
        lblSavePath.Text = ReadFromLanguageFile(Me.Name, "*5206") 'Save to...
        lblFilename.Text = ReadFromLanguageFile(Me.Name, "*5207") 'Filename

        btnApplyValues.Text = ReadFromLanguageFile(Me.Name, "*5208") 'Save CSV
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*5209") 'Go back

        msgtext(0) = ReadFromLanguageFile(Me.Name, "*5210") 'Msg: PropertyHeader is missing!
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*5211") 'Msg: Folder path is missing
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*5212") 'Msg: Filename is missing
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*5213") 'Msg: The CSV File was saved sucessfully to
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*5214") 'Msg: Select a folder to save your CSV file:

    End Sub

    Private Sub ResizeListViewColumns()
        ' Resize can fire while the control is being laid out, so columns are only indexed once
        ' both exist.
        If lstPropertySelection.Columns.Count >= 2 Then
            ' Leaves 4 pixels of the client width unused and splits the rest. CInt rounds halves
            ' to even, so a width of 749 gives 745 / 2 = 372.5, which becomes 372.
            Dim halfWidth As Integer = CInt((lstPropertySelection.ClientSize.Width - 4) / 2)
            lstPropertySelection.Columns(0).Width = halfWidth
            lstPropertySelection.Columns(1).Width = halfWidth
        End If
    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Close()
    End Sub

    Private Sub lstPropertySelection_Resize(sender As Object, e As EventArgs) Handles lstPropertySelection.Resize
        ResizeListViewColumns()
    End Sub

    Private Sub LoadDGVToListView(targetDGV As DataGridView, lst As ListView)
        ' Without a grid, the list stays empty and no message is shown.
        If targetDGV Is Nothing OrElse lst Is Nothing Then Exit Sub

        lst.Items.Clear() 'Clear the Listview before load

        lst.CheckBoxes = True  ' Set CheckBoxes
        lst.View = System.Windows.Forms.View.Details  ' Set View more details
        lst.FullRowSelect = True  ' Set RowMarking
        ' Cell 2 is read below, so a grid with fewer than 3 columns loads no rows at all.
        If targetDGV.Columns.Count >= 3 Then
            For Each row As DataGridViewRow In targetDGV.Rows
                If Not row.IsNewRow Then
                    Dim value As String = ""
                    Dim description As String = ""

                    'In dieser Reihenfolge werden die Zellen bereits in der SheetformatTabelle sortiert =DGVReihenfolge_Laden= und in tblCSVContent und tblConfig angezeigt:
                    'Eigenschaftsname, Konfiguration, Eigenschaftswert

                    'Get the values on the referenced CSV Columns

                    If row.Cells(0).Value IsNot Nothing Then value = row.Cells(0).Value.ToString()
                    ' Cell 0 becomes the name and cell 2 the value. Cell 1 is not used here.
                    If row.Cells(2).Value IsNot Nothing Then description = row.Cells(2).Value.ToString()


                    Dim newItem As New ListViewItem(value)  ' Erstellt ein neues ListView-Item mit dem Wert aus der ersten Spalte
                    newItem.SubItems.Add(description)  ' Fügt die Description als zweites Subitem hinzu
                    ' Every row starts checked, so the export includes all properties unless the
                    ' user unchecks some.
                    newItem.Checked = True
                    lst.Items.Add(newItem)  ' Fügt das neue ListView-Item dem ListView hinzu

                End If
            Next
        End If
    End Sub

    Private Sub btnApplyValues_Click(sender As Object, e As EventArgs) Handles btnApplyValues.Click
        ' Validierungen
        If chkCSVWithoutHeader.Checked = False AndAlso ((Trim(txtPropertyNameHeader.Text) = "") Or (Trim(txtPropertyValueHeader.Text) = "")) Then
            MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Trim(txtFolderPath.Text) = "" Then
            MessageBox.Show(msgtext(1), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Trim(txtFileName.Text) = "" Then
            MessageBox.Show(msgtext(2), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Listview speichern
        SaveCheckedListViewItemsAsCSV(lstPropertySelection, txtFolderPath.Text)
    End Sub


    ''' <summary>
    ''' Saves the Values with the Checkmark to a CSV file
    ''' </summary>
    ''' <param name="lst"></param>
    ''' <param name="csvFolderPath"></param>
    Private Sub SaveCheckedListViewItemsAsCSV(ByVal lst As ListView, ByVal csvFolderPath As String)
        If lst Is Nothing OrElse String.IsNullOrWhiteSpace(csvFolderPath) Then Exit Sub

        ' Stelle sicher, dass der Ordner existiert.
        If Not System.IO.Directory.Exists(csvFolderPath) Then
            ' This creates every missing folder in the path, not just the last one.
            System.IO.Directory.CreateDirectory(csvFolderPath)
        End If

        ' Dateiname MIT Endung
        Dim csvFileName As String = txtFileName.Text & ".csv"
        Dim fullPath As String = System.IO.Path.Combine(csvFolderPath, csvFileName)

        ' Erstelle eine Liste, die die CSV-Zeilen enthalten wird.
        Dim csvLines As New List(Of String)
        ' Optional: Kopfzeile hinzufügen
        If chkCSVWithoutHeader.Checked = False Then
            ' The separator is inserted as it is. Names and values are quoted by CsvEscape when
            ' they contain a separator, a quote or a line break.
            csvLines.Add(CsvEscape(txtPropertyNameHeader.Text) & cboSeperator.Text & CsvEscape(txtPropertyValueHeader.Text))
        End If

        ' Durchlaufe alle Items in der ListView.
        For Each item As ListViewItem In lst.Items
            If item.Checked Then
                'Hole die Textwerte.
                Dim itemText As String = item.Text
                Dim elements As String = ""
                ' SubItems(0) is the item text itself, so the value is SubItems(1).
                If item.SubItems.Count > 1 Then elements = item.SubItems(1).Text
                csvLines.Add(CsvEscape(itemText) & cboSeperator.Text & CsvEscape(elements))
            End If
        Next

        ' Schreibe alle Zeilen in die CSV-Datei (überschreibt ggf. bestehende Datei).
        Try
            System.IO.File.WriteAllLines(fullPath, csvLines, System.Text.Encoding.UTF8)
        Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
            MessageBox.Show(ex.Message & vbNewLine & fullPath, System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        MessageBox.Show(msgtext(3) & vbNewLine & fullPath, System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' Funktion zum Escaping von CSV-Werten
    Private Function CsvEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' Quoting is triggered by a comma, a semicolon, a quote, CR or LF. For example,
        ' a"b becomes "a""b".
        If value.Contains(",") OrElse value.Contains(";") OrElse value.Contains("""") OrElse value.Contains(vbCr) OrElse value.Contains(vbLf) Then
            value = value.Replace("""", """""")  ' Escape interne Anführungsstriche
            Return """" & value & """"
        End If
        Return value
    End Function

    Private Sub cmdGetOldName_Click(sender As Object, e As EventArgs) Handles cmdGetOldName.Click
        txtFileName.Text = Strings.Left(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName)), Len(Mid(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") + 1, Len(myCurrentChildModelDoc.GetPathName))) - 7)
    End Sub

    Private Sub btnGetPartLocation_Click(sender As Object, e As EventArgs) Handles btnGetPartLocation.Click
        txtFolderPath.Text = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1) + "\"
    End Sub

    Private Sub btnSetSavingPath_Click(sender As Object, e As EventArgs) Handles btnSetSavingPath.Click
        'Speicherpfad auswählen (Existierender Ordner)
        Dim selectedPath As String = ""
        Using folderDialog As New FolderBrowserDialog()
            folderDialog.Description = msgtext(4)
            ' The dialog starts in the document's folder, without a trailing backslash.
            folderDialog.SelectedPath = Strings.Left(myCurrentChildModelDoc.GetPathName, InStrRev(myCurrentChildModelDoc.GetPathName, "\") - 1)
            If folderDialog.ShowDialog() = DialogResult.OK Then
                selectedPath = folderDialog.SelectedPath
            End If
        End Using
        ' If the dialog is cancelled, selectedPath is still empty, so the folder box is cleared
        ' and saving then stops with msgtext(1).
        txtFolderPath.Text = selectedPath
    End Sub

    Private Sub chkCSVWithoutHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkCSVWithoutHeader.CheckedChanged
        EvaluateHeaderCheckbox()
    End Sub

    Private Sub EvaluateHeaderCheckbox()
        ' The enabled state of both header boxes follows the checkbox. Load does not call this, so
        ' the state at startup comes from the designer defaults.
        If chkCSVWithoutHeader.Checked = True Then
            txtPropertyNameHeader.Enabled = False
            txtPropertyValueHeader.Enabled = False
        Else
            txtPropertyNameHeader.Enabled = True
            txtPropertyValueHeader.Enabled = True
        End If
    End Sub

    Private Sub cboSeperator_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboSeperator.DrawItem
        ' Hintergrund zeichnen
        e.DrawBackground()

        ' Sicherheitsprüfung
        If e.Index < 0 Then Exit Sub

        ' Senderobjekt als ComboBox-Instanz abrufen
        Dim combo As ComboBox = DirectCast(sender, ComboBox)

        ' Item-Text abrufen
        Dim itemText As String = combo.Items.Item(e.Index).ToString()

        ' Standardformatierung (optional, z. B. zentriert)
        Using stringFormat As New StringFormat(), textBrush As New SolidBrush(combo.ForeColor)
            stringFormat.Alignment = StringAlignment.Center
            stringFormat.LineAlignment = StringAlignment.Center

            ' Text zeichnen
            e.Graphics.DrawString(itemText, combo.Font, textBrush, CType(e.Bounds, RectangleF), stringFormat)
        End Using

        ' Fokuskasten immer zeichnen (nur wenn Steuerelement den Fokus hat)
        e.DrawFocusRectangle()
    End Sub
End Class
