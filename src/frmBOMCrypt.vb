Option Compare Text
Option Strict Off

Imports System.Threading
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Public Class frmBOMCrypt

    '*** Define variables
    'Array to store all messages
    Dim msgtext(100) As String
    'Store status of form
    Dim boolstatus As Boolean
    'Store the view of an active drawing
    Dim swView As Object

    '@' SUBS and FUNCTIONS '@'
    '@' Set setup texts '@'
    Private Sub SetFormLanguage()
        lblManufacturerColumn.Text = ReadFromLanguageFile(Me.Name, "*1500") 'Hersteller-Spalte:
        lblOrderNrColumn.Text = ReadFromLanguageFile(Me.Name, "*1501") 'Bestellnr.-Spalte:
        lblAlternativName.Text = ReadFromLanguageFile(Me.Name, "*1502") 'Alternativer Name:
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*1503") 'Alle auswählen
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*1504") 'Alle abwählen
        cmdDelPartCrypt.Text = ReadFromLanguageFile(Me.Name, "*1505") 'BOMCrypt-Infos entfernen
        cmdSetPartCrypt.Text = ReadFromLanguageFile(Me.Name, "*1506") 'BOMCrypt-Infos schreiben
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*1507") 'Abbrechen
        ' The msgtext slots 0 to 10 are referenced by index in the MsgBox and InputBox calls
        ' below. Keep the indices stable.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*1508") 'Bitte geben Sie einen Master-Key ein
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*1509") 'Es wurden keine Spalten zum Kopieren ausgewählt!
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*1510") 'Es wurde kein Hersteller oder Bestellnr. gewählt!
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*1511") 'Es wurde kein Hersteller gewählt!
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*1512") 'Es wurde kein Bestellnr. gewählt!
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*1513") 'Hersteller-Daten werden kopiert...
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*1514") 'Bestellnr.-Daten werden kopiert...
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*1515") 'Vorsicht!
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*1516") 'Wenn Sie das hier aktuell erstellte Feld bearbeiten und aktualisieren (z.B. neue Einträge hinzufügen), wird ein NEUES crypt-Feld erstellt und kann nicht mehr dekodiert werden.
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*1517") 'Um ein vorhandenes BOMCrypt-Feld zu bearbeiten, anstelle "EDIT" eintragen!
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*1518") 'Das Master-Key Feld bleibt bis zum Schließen des Dialogs gesperrt! \r\nAlle mit diesem Master-Key verschlüsselten Daten bleiben erhalten.\r\n\


        txtDescription.Text = ReadFromLanguageFile(Me.Name, "*1519") 'Die original Spalten bleiben erhalten
        obEmptyCell.Text = ReadFromLanguageFile(Me.Name, "*1520") 'Eintrag löschen
        obEncrypt.Text = ReadFromLanguageFile(Me.Name, "*1521") 'Eintrag verschlüsseln
        lblBOMName.Text = ReadFromLanguageFile(Me.Name, "*1522") 'Stückliste
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*1523") 'Zurück
        ' msgtext(10) is assigned twice, and this later value from *1524 is the one that gets
        ' shown.
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*1524") 'Das Master-Key Feld bleibt bis zum Schließen des Dialogs gesperrt! \r\nAlle mit diesem Master-Key verschlüsselten Daten bleiben erhalten.\r\n\
    End Sub

    '@' Generates a random Key for Cryptcode '@'
    Public Function PasswordGenerator(ByVal lngLength As Long) As String
        ' Any error makes the function return an empty string after a message box. Callers get no
        ' exception.
        On Error GoTo HandleError

        '*** Declare variables
        'The string that all characters are appended to
        Dim part As String
        'Random integer for characters
        Dim intRnd As Integer
        'Loop through each input character
        Dim i As Long

        '*** Loop through each input character
        For i = 1 To lngLength
            'Store one random number in a temporary variable
            Dim charType$
            ' charType$ is a string, so Int(3 * r + 1) with r in [0, 1) becomes "1", "2" or "3".
            ' For example, r = 0.5 gives Int(2.5) = 2, which means an upper-case letter. The Else
            ' branch below cannot be reached while SecureRnd stays below 1.
            charType$ = Int(3 * SecureRnd() + 1)
            'Based on random number add certain type of character
            If charType$ = "1" Then
                'Get random integer for number (0-9)
                intRnd = Int(10 * SecureRnd() + 48)
            ElseIf charType$ = "2" Then
                'Get random integer for caps (A-Z)
                intRnd = Int(26 * SecureRnd() + 65)
            ElseIf charType$ = "3" Then
                'Get random integer for small (a-z)
                intRnd = Int(26 * SecureRnd() + 97)
            Else
                'Only gets run if there was an error some how
                Err.Raise(20000, , "Fehler beim erstellen des Master Crypt-Keys.")
            End If
            'Convert integer to appropriate character relative to ACSII table
            part = part & Chr(intRnd)
        Next i

        '*** All done with the sub
        '-> Set result of function to generated password
        PasswordGenerator = part
ExitHere:
        Exit Function

        '*** Error handling
HandleError:
        MsgBox(Err.Number & ": " & Err.Description, vbCritical)
        '-> Set result of function to null string
        PasswordGenerator = vbNullString
        Resume ExitHere
    End Function

    '@' Returns a cryptographically strong random number in [0, 1) '@'
    Private Shared Function SecureRnd() As Single
        ' Four bytes are read for one Int32; the mask below discards the top byte.
        Dim randomBytes(3) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(randomBytes)
        End Using
        ' Only the low 24 bits are kept because a Single holds 24 significand bits, so the
        ' quotient is exact and never rounds up to 1.0. For example, &HFFFFFF gives 16777215 /
        ' 16777216 ≈ 0.99999994.
        Return CSng((BitConverter.ToInt32(randomBytes, 0) And &HFFFFFF) / 16777216.0)
    End Function

    '@' Read out solidworks BOM FeatureTable and write table arrys and values in form.lstBOMSelect '@'
    Private Sub cboBOMList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboBOMList.SelectedIndexChanged
        LogMessage("Reading BillOfMaterial...", "")
        Call ReadOutBOM()
        LogMessage("BOM read out successfully", "")
    End Sub

    '@' Check all BOMTable rows '@'
    Private Sub cmdCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckAll.Click
        Dim iCheck As Integer
        For iCheck = 0 To lstBOMSelect.Items.Count - 1
            lstBOMSelect.Items(iCheck).Checked = True
        Next
        LogMessage("Check all rows", "")
    End Sub

    '@' Delete all BOMCrypt coloums in solidworks BOMTable '@'
    Private Sub cmdDelPartCrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelPartCrypt.Click
        LogMessage("Start to delete BOMCrypt columns", "")
        Me.Hide()
        ' Columns are unhidden before deleting so that ColumnCount reaches every generated column.
        Call ShowAllColumns()
        Call DeleteColumns()
        ' The list is re-read because the table's columns have changed.
        Call ReadOutBOM()
        Me.Show()
        LogMessage("BOMCrypt columns successfully removed", "")
    End Sub

    '@' End BOMCrypt '@'
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Hide()
        ' Settings are saved while the form still exists, before the global close routine runs.
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    '@' Generate and display a Cryptcode'@'
    Private Sub cmdGenerateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateCode.Click
        ' The key length is fixed at 36 characters, drawn from digits, A-Z and a-z.
        Me.txtMasterCryptCode.Text = PasswordGenerator(36)
    End Sub

    '@' Refresh solidworks BOMTable '@'
    Private Sub cmdRefreshBOM_Click()
        Call ReadOutBOM()
    End Sub

    '@' Generate and write BOMCrypt column in solidworks BOMTable '@'
    Private Sub cmdSetPartCrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetPartCrypt.Click
        LogMessage("Start to generate BOMCrypt column...", "")

        ' Settings are saved before validation, so the chosen values persist even when the checks
        ' below abort.
        SaveUserSettings(Me, Me.Name)

        '***Kontrolle ob etwas zum Kopieren ausgewählt wurde
        Dim control As Boolean
        Dim intRowCount As Integer
        For intRowCount = 0 To lstBOMSelect.Items.Count - 1
            If lstBOMSelect.Items(intRowCount).Checked = True Then
                control = True
            End If
        Next

        ' Checks run in a fixed order. A missing selection of both columns is reported before
        ' either single one, and the master key is only required in encrypt mode.
        If control = False Then
            MsgBox(msgtext(1)) 'Es wurden keine Spalten zum Kopieren ausgewählt!
            Exit Sub
        ElseIf cboManufacturer.Text = "" And cboOrderNr.Text = "" Then
            MsgBox(msgtext(2)) 'Es wurde kein Hersteller oder Bestellnr. gewählt!
            Exit Sub
        ElseIf cboManufacturer.Text = "" Then
            MsgBox(msgtext(3)) 'Es wurde kein Hersteller gewählt!
            Exit Sub
        ElseIf cboOrderNr.Text = "" Then
            MsgBox(msgtext(4)) 'Es wurde kein Bestellnr. gewählt!
            Exit Sub
        ElseIf obEncrypt.Checked And txtMasterCryptCode.Text = "" Then
            MsgBox(msgtext(0)) 'Please enter an mastercryptcode!
            Exit Sub
        End If

        Me.Hide()
        ' Unhiding first makes ColumnCount and TotalColumnCount cover the same columns. The column
        ' indices used below and in ReadOutBOM depend on that.
        Call ShowAllColumns()

        Dim swDoc As SolidWorks.Interop.sldworks.ModelDoc2
        swDoc = swApp.ActiveDoc
        Dim swFeat As Feature
        Dim varTableAnn As Object
        Dim swComFeat As BomFeature
        Dim swBomTable As TableAnnotation
        Dim intRows As Integer
        Dim strTitle As String

        ' The active document must be a drawing, or this cast fails.
        swFeat = CType(swDoc, DrawingDoc).FirstFeature

        '*** Disable graphics view for faster processing
        swView = swDoc.ActiveView
        swView.EnableGraphicsUpdate = False

        '*** Get the note match the specified bom table
        Do While Not swFeat Is Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                swComFeat = swFeat.GetSpecificFeature2
                ' Every BOM feature in the drawing is walked, but only the one named in cboBOMList
                ' is changed.
                If cboBOMList.SelectedItem = swComFeat.Name Then
                    varTableAnn = swComFeat.GetTableAnnotations()
                    ' Only the first table annotation of the feature is used.
                    swBomTable = varTableAnn(0)
                    '*** Delete all BomCrypt
                    Dim i As Integer
                    ' Columns are deleted from the highest index down, so a deletion never shifts
                    ' a column that has not been checked yet.
                    For i = swBomTable.ColumnCount - 1 To 0 Step -1
                        strTitle = swBomTable.GetColumnTitle2(i, True)
                        ' Generated columns are the selected title plus a trailing apostrophe.
                        ' That suffix is what deletion here, DeleteColumns and the combo filter in
                        ' ReadOutBOM all recognise.
                        If Strings.Right(strTitle, 1) = "'" Then
                            Call swBomTable.DeleteColumn2(i, True)
                        End If
                    Next

                    '*** Set variable for collaps function
                    Dim intSmartCollaps As Long
                    intSmartCollaps = swBomTable.ColumnCount - 1

                    '*** Generate new colums for Manufacturer
                    Dim dblOrigWidth As Double
                    Dim dblOrigRowHeight As Double
                    Dim swFmt As TextFormat
                    ' A For loop evaluates its upper bound once. The column appended inside this
                    ' loop is therefore never scanned itself.
                    For i = 0 To swBomTable.ColumnCount - 1
                        strTitle = swBomTable.GetColumnTitle2(i, True)
                        ' InStr makes this a case-insensitive substring match, and Exit For means
                        ' only the first matching column is copied.
                        If InStr(1, strTitle, cboManufacturer.Text, vbTextCompare) >= 1 Then
                            ' We have to store the original width,
                            ' because at this stage the table is
                            ' not yet updated with the new columns.
                            dblOrigWidth = 0#
                            dblOrigWidth = swBomTable.GetColumnWidth(i)

                            ' Same for the row height
                            dblOrigRowHeight = 0#
                            ' The header row height is saved before the insert and restored after
                            ' it.
                            dblOrigRowHeight = swBomTable.GetRowHeight(0)

                            ' Get the current font from the header of the column.
                            swFmt = swBomTable.GetCellTextFormat(0, i)

                            ' Add new column as title
                            ' Nr. 4 means insert at the end.
                            swBomTable.InsertColumn2(swTableItemInsertPosition_e.swTableItemInsertPosition_After, swBomTable.ColumnCount, cboManufacturer.Text + "'", 0)
                            ' Here we must set the font again, if we set text with translated
                            ' characters in Asian languages
                            swBomTable.SetLockColumnWidth(swBomTable.ColumnCount - 1, False)
                            ' The result of SetColumnWidth is ignored.
                            If swBomTable.SetColumnWidth(swBomTable.ColumnCount - 1, dblOrigWidth, 0) = 0 Then
                                ' don't care yet
                            End If
                            swBomTable.SetCellTextFormat(0, swBomTable.ColumnCount - 1, False, swFmt)

                            ' Set the row height to the value we stored earlier
                            swBomTable.SetRowHeight(0, dblOrigRowHeight, 0)

                            ' Table row 0 is the header. Data row n corresponds to list item n -
                            ' 1, which holds only while lstBOMSelect was filled by ReadOutBOM from
                            ' this same table.
                            For intRows = 1 To swBomTable.RowCount - 1
                                'loader screen
                                frmLoadScreen.CalculateLoadScreen(intRows, swBomTable.RowCount - 1, msgtext(5))
                                ' A cancel during the manufacturer copy only leaves this column's
                                ' remaining rows empty; the order number pass still runs.
                                If frmLoadScreen.blnFrmCancel = True Then
                                    frmLoadScreen.Hide()
                                    Exit For
                                Else

                                    ' Reset the variables for row height
                                    dblOrigRowHeight = 0#
                                    dblOrigRowHeight = swBomTable.GetRowHeight(intRows)

                                    ' Get the current font from row cell
                                    swFmt = swBomTable.GetCellTextFormat(intRows, i)
                                    ' Set the current font
                                    swBomTable.SetCellTextFormat(intRows, swBomTable.ColumnCount - 1, False, swFmt)

                                    ' Checked rows get the alternative name, and unchecked rows
                                    ' keep a copy of the original text.
                                    If lstBOMSelect.Items(intRows - 1).Checked = True Then
                                        swBomTable.Text(intRows, swBomTable.ColumnCount - 1) = txtALTManufacturer.Text
                                    Else
                                        swBomTable.Text(intRows, swBomTable.ColumnCount - 1) = swBomTable.Text(intRows, i)
                                    End If

                                End If

                            Next intRows

                            Exit For
                        End If
                    Next

                    'Generate new colums for OrderNr
                    For i = 0 To swBomTable.ColumnCount - 1
                        strTitle = swBomTable.GetColumnTitle2(i, True)
                        If InStr(1, strTitle, cboOrderNr.Text, vbTextCompare) >= 1 Then
                            ' We have to store the original width,
                            ' because at this stage the table is
                            ' not yet updated with the new columns.
                            dblOrigWidth = 0#
                            dblOrigWidth = swBomTable.GetColumnWidth(i)

                            ' Same for the row height
                            dblOrigRowHeight = 0#
                            dblOrigRowHeight = swBomTable.GetRowHeight(0)

                            ' Get the current font from the header of the column.
                            swFmt = swBomTable.GetCellTextFormat(0, i)

                            ' Add new column as title
                            ' Nr. 4 means insert at the end.
                            swBomTable.InsertColumn2(swTableItemInsertPosition_e.swTableItemInsertPosition_After, swBomTable.ColumnCount, cboOrderNr.Text + "'", dblOrigWidth)
                            swBomTable.SetColumnWidth(swBomTable.ColumnCount - 1, dblOrigWidth, 0)
                            ' Here we must set the font again, if we set text with translated
                            ' characters in Asian languages
                            swBomTable.SetCellTextFormat(0, swBomTable.ColumnCount - 1, False, swFmt)

                            ' Set the row height to the value we stored earlier
                            swBomTable.SetRowHeight(0, dblOrigRowHeight, 0)

                            For intRows = 1 To swBomTable.RowCount - 1
                                'loader screen
                                frmLoadScreen.CalculateLoadScreen(intRows, swBomTable.RowCount - 1, msgtext(6))
                                If frmLoadScreen.blnFrmCancel = True Then
                                    frmLoadScreen.Hide()
                                    ' A cancel here skips the rest of this feature and resumes the
                                    ' walk at the next feature.
                                    GoTo EndLostDialog
                                Else

                                    ' Reset the variables for row height
                                    dblOrigRowHeight = 0#
                                    dblOrigRowHeight = swBomTable.GetRowHeight(intRows)

                                    ' Get the current font from row cell
                                    swFmt = swBomTable.GetCellTextFormat(intRows, i)
                                    ' Set the current font
                                    swBomTable.SetCellTextFormat(intRows, swBomTable.ColumnCount - 1, False, swFmt)

                                    If lstBOMSelect.Items(intRows - 1).Checked = True Then
                                        If obEncrypt.Checked = True Then
                                            ' The original text is trimmed before it is passed to
                                            ' CleanEncryptSTR with the master key.
                                            swBomTable.Text(intRows, swBomTable.ColumnCount - 1) = CleanEncryptSTR(Trim(swBomTable.Text(intRows, i)), txtMasterCryptCode.Text, True)
                                        End If
                                        ' obEncrypt and obEmptyCell are radio buttons, so at most
                                        ' one of these two branches writes the cell.
                                        If obEmptyCell.Checked = True Then
                                            swBomTable.Text(intRows, swBomTable.ColumnCount - 1) = ""
                                        End If
                                    Else
                                        swBomTable.Text(intRows, swBomTable.ColumnCount - 1) = swBomTable.Text(intRows, i)
                                    End If

                                End If

                            Next intRows

                            Exit For
                        End If
                    Next

                End If
            End If
EndLostDialog:
            swFeat = swFeat.GetNextFeature
        Loop

        '*** Enable graphics view
        swView.EnableGraphicsUpdate = True

        ' The list is rebuilt because the table now has new columns.
        Call ReadOutBOM()

        Me.Show()
        LogMessage("BOMCrypt column successfully created", "")
    End Sub

    '@' Uncheck all BOMTable rows '@'
    Private Sub cmdUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUncheckAll.Click
        Dim iCheck As Integer
        For iCheck = 0 To lstBOMSelect.Items.Count - 1
            lstBOMSelect.Items(iCheck).Checked = False
        Next
        LogMessage("Uncheck all rows", "")
    End Sub

    '@' Open MasterCryptCodeText for edit '@'
    Private Sub tglLockMasterCryptCode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tglLockMasterCryptCode.CheckedChanged
        If tglLockMasterCryptCode.Checked = True Then
            txtMasterCryptCode.ReadOnly = True
            cmdGenerateCode.Enabled = False
            tglLockMasterCryptCode.Image = My.Resources.Lock
        Else
            Dim strCheckControl As String
            strCheckControl = InputBox(msgtext(7) + vbNewLine & vbNewLine _
                                       + msgtext(8), _
                                       msgtext(9))

            ' Option Compare Text makes this comparison case-insensitive, so "edit" also unlocks.
            ' Any other answer, including Cancel, keeps the key locked.
            If strCheckControl = "" Or strCheckControl <> "EDIT" Then
                ' Setting Checked here raises CheckedChanged again and takes the locked branch,
                ' which restores ReadOnly and the lock image.
                tglLockMasterCryptCode.Checked = True
                MsgBox(msgtext(10)) 'Das Master-Key Feld bleibt bis zum Schließen des Dialogs gesperrt! \r\nAlle mit diesem Master-Key verschlüsselten Daten bleiben erhalten.\r\n\
            Else
                tglLockMasterCryptCode.Checked = False
                txtMasterCryptCode.ReadOnly = False
                cmdGenerateCode.Enabled = True
                tglLockMasterCryptCode.Image = My.Resources.Unlock

            End If
        End If
    End Sub

    '@' Show the form to the user '@'
    Private Sub frmBOMCrypt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Hide form for load-process
        Me.Hide()

        'Load waitform
        Dim waitform As New frmWait
        waitform.Show()

        '*** Send analytic
        Dim AnalyticThread As New Thread(AddressOf AnalyticDataSender)
        ' A background thread does not keep the process alive when the forms close.
        AnalyticThread.IsBackground = True
        AnalyticThread.Start(Me.Name)

        Dim SysMessage As String = ReadFromLanguageFile("General", "*1005")

        '*** Lockdown Key
        tglLockMasterCryptCode.Checked = True
        txtMasterCryptCode.ReadOnly = True
        cmdGenerateCode.Enabled = False

        '*** Call functions
        'Set language to specific form
        Call SetFormLanguage()

        'Load all columns to show all BOM collumns
        Call ShowAllColumns()

        'Check if a BOM table exists.
        If BOMTablesExist() = False Then
            ' This warns when the drawing holds no BOM feature.
            MsgBox(SysMessage, vbCritical + vbSystemModal, "SWXHelper")
            'Close routine
            GlobalCloseRoutine()
        End If

        'Load and fill a list of BOM tables in the selected BOM table combobox 
        Dim tableOfMaterialsArray As String() = GetListOfBOMTables()
        ' The combo is filled with the BOM names that ReadOutBOM and cmdSetPartCrypt compare
        ' against feature names.
        For Each CurrentElement In tableOfMaterialsArray
            cboBOMList.Items.Add(CurrentElement)
        Next

        '*** Load Form Elements and its last State (Default user Config)
        ReadUserSettings(Me, Me.Name)

        'Load form UserConfig
        ReadUserSettings(Me, Me.Name)

        'Ende, loading screen teil 2
        'Hide loadscreen
        waitform.Close()

        'Show form
        Me.Show()
        'Set focus to form for disable readonly
        Me.Activate()

    End Sub

    '@' Recive active SolidWorks-Document and show all columns in solidworks BOMTable (BOM table ) '@'
    Private Sub ShowAllColumns()
        Dim swFeat As Feature
        Dim swDrawing As DrawingDoc
        Dim varTableAnn As Object
        Dim swComFeat As BomFeature
        Dim swBomTable As TableAnnotation
        Dim intColumns As Integer

        swDrawing = swApp.ActiveDoc
        swFeat = swDrawing.FirstFeature

        Do While Not swFeat Is Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                swComFeat = swFeat.GetSpecificFeature2
                varTableAnn = swComFeat.GetTableAnnotations()
                swBomTable = varTableAnn(0)

                ' TotalColumnCount includes hidden columns. Every BOM feature in the drawing is
                ' unhidden, not only the selected one.
                For intColumns = 0 To swBomTable.TotalColumnCount - 1
                    If swBomTable.ColumnHidden(intColumns) = True Then
                        swBomTable.ColumnHidden(intColumns) = False
                    End If
                Next intColumns

            End If

            swFeat = swFeat.GetNextFeature

        Loop

    End Sub

    '@' Read out selected solidworks BOMTable (BOM table) and write table arrys in form.lstBOMSelect '@'
    Public Sub ReadOutBOM()
        Dim swFeat As Feature
        Dim swDrawing As DrawingDoc
        Dim swBomFeat As BomFeature
        Dim swBomTable As TableAnnotation
        Dim Data(,) As String = New String(0, 0) {}

        swDrawing = swApp.ActiveDoc

        'Clear listview, combobox
        lstBOMSelect.Items.Clear()
        ' Both column combos are refilled from the table headers on every read.
        cboManufacturer.Items.Clear()
        cboOrderNr.Items.Clear()

        ' Reset table data array
        Erase Data
        swBomTable = Nothing

        Dim intRows As Integer
        Dim intColumns As Integer
        Dim strTitle As String
        Dim BomTableAcitce As Boolean = False

        swFeat = swDrawing.FirstFeature
        Do While Not swFeat Is Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                ' Any BOM feature sets this flag, even when none matches the selected name.
                BomTableAcitce = True
                swBomFeat = swFeat.GetSpecificFeature2

                ' If no feature matches cboBOMList.Text, swBomTable stays Nothing and the list
                ' stays empty.
                If cboBOMList.Text = swBomFeat.Name Then
                    swBomTable = swBomFeat.GetTableAnnotations()(0)

                    ' Resize array for new dimensions.
                    ReDim Data(swBomTable.RowCount - 1, swBomTable.TotalColumnCount - 1)

                    For intRows = 0 To swBomTable.RowCount - 1
                        For intColumns = 0 To swBomTable.TotalColumnCount - 1

                            If intRows = 0 Then
                                strTitle = swBomTable.GetColumnTitle2(intColumns, True)
                                ' Line breaks are removed so multi-line headers show as one line
                                ' in the combos and list headers.
                                strTitle = Replace(strTitle, vbCrLf, "")
                                strTitle = Trim(strTitle)
                                Data(intRows, intColumns) = strTitle
                                ' With Option Strict Off, False compares as 0, so only titles
                                ' without an apostrophe, which are not generated columns, are
                                ' offered.
                                If InStr(1, strTitle, "'", vbTextCompare) = False Then       'Don't show Cryptcolumns
                                    cboManufacturer.Items.Add(strTitle)
                                End If
                                If InStr(1, strTitle, "'", vbTextCompare) = False Then       'Don't show Cryptcolumns
                                    cboOrderNr.Items.Add(strTitle)
                                End If
                            Else
                                Data(intRows, intColumns) = swBomTable.Text(intRows, intColumns)
                            End If

                        Next intColumns

                    Next intRows
                End If
            End If
            swFeat = swFeat.GetNextFeature
        Loop

        If BomTableAcitce = False Then
            ' End terminates the whole application, not just this form.
            MsgBox(" ABBRUCH!!! " & vbNewLine & "Keine Stückliste vorhanden")
            End
        End If

        ' Transfer Data to BOM Table
        ' Now make temporary table as big as the BOM Table.
        lstBOMSelect.Clear()

        ' First get BOM Table dimensions.
        If swBomTable Is Nothing Then
            Exit Sub
        End If

        Dim lngColumnCount As Integer = 0
        Dim lngRowCount As Integer = 0

        ' ColumnCount is used here while Data was sized by TotalColumnCount. The two agree only
        ' after ShowAllColumns.
        lngColumnCount = swBomTable.ColumnCount - 1
        lngRowCount = swBomTable.RowCount - 1

        ' Transfer array to the table
        Dim intColumn As Integer
        Dim intRow As Integer

        ' Dimension a temporary table
        lstBOMSelect.BeginUpdate()
        For intColumn = 0 To lngColumnCount
            lstBOMSelect.Columns.Add(Data(0, intColumn))
        Next intColumn
        ' Items are added in table row order, which gives the index mapping item = row - 1 used in
        ' cmdSetPartCrypt.
        For intRow = 1 To lngRowCount
            For intColumn = 0 To lngColumnCount
                ' Fill values from BomTable, using item and subitems
                If intColumn = 0 Then
                    ' The column 0 is added as item
                    lstBOMSelect.Items.Add(Data(intRow, intColumn))
                Else
                    ' The other columns are added as subitems
                    lstBOMSelect.Items(intRow - 1).SubItems.Add(Data(intRow, intColumn))
                End If
            Next intColumn
        Next intRow

        ' Resize columns to fit contents, then resize to fit header
        lstBOMSelect.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
        lstBOMSelect.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        lstBOMSelect.EndUpdate()

    End Sub

    '@' Save form state in registry as user config '@'
    Private Sub UserForm_Terminate()
        SaveUserSettings(Me, Me.Name)
    End Sub

    '@' Delete all SPs in form.lstBOMSelect '@'
    Private Sub DeleteColumns()
        Dim swFeat As Feature
        Dim swDrawing As DrawingDoc
        Dim varTableAnn As Object
        Dim swComFeat As BomFeature
        Dim swBomTable As TableAnnotation
        Dim lngColumn As Long
        Dim strTitle As String

        swDrawing = swApp.ActiveDoc
        swFeat = swDrawing.FirstFeature

        Do While Not swFeat Is Nothing
            If swFeat.GetTypeName = "BomFeat" Then
                swComFeat = swFeat.GetSpecificFeature2
                varTableAnn = swComFeat.GetTableAnnotations()
                swBomTable = varTableAnn(0)

                ' Columns are deleted from the highest index down, so a deletion never shifts a
                ' column not yet visited.
                For lngColumn = swBomTable.ColumnCount - 1 To 0 Step -1
                    strTitle = swBomTable.GetColumnTitle2(lngColumn, True)
                    ' Here an apostrophe anywhere in a title counts, not only a trailing one, and
                    ' every BOM feature in the drawing is affected.
                    If InStr(1, strTitle, "'", vbTextCompare) >= 1 Then
                        Call swBomTable.DeleteColumn2(lngColumn, True)
                    End If
                Next
            End If

            swFeat = swFeat.GetNextFeature

        Loop
    End Sub

    '@' OnClick_Msg '@'
    Private Sub cboManufacturer_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboManufacturer.SelectedIndexChanged
        LogMessage("Manufacturer column selected", "")
    End Sub

    '@' OnClick_Msg '@'
    Private Sub cboOrderNr_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboOrderNr.SelectedIndexChanged
        LogMessage("OrderNr column selected", "")
    End Sub

    '@' Routine to trigger when the form is closed '@'
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Check if the reason the form is closing is because the user clicked the "X" button.
        If e.CloseReason = CloseReason.UserClosing Then
            ' Only a close by the user runs the global close routine. Closing from code or through
            ' Dispose does not.
            GlobalCloseRoutine()
        End If
    End Sub

    '@' Close form and open drawing manager '@'
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        'Save form state in registry as user config
        Me.Hide()
        SaveUserSettings(Me, Me.Name)
        'Open drawing manager
        Dim NewForm = New frmDrawing()
        ' ShowDialog blocks until the drawing manager closes, and only then is this form disposed.
        NewForm.ShowDialog()
        'unload form
        Me.Dispose()
    End Sub
End Class
