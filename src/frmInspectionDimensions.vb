' Collects the inspection features of the active SolidWorks drawing into an editable list and
' writes them back or out. On load, CreateDimensionDatatable walks every view and turns each
' dimension flagged for inspection, and each geometric tolerance frame (up to two per tolerance),
' into a row of InspectionDimensionDataTable, which is bound to dgvDimensions. The grid lets the
' user check, renumber, reorder and sort rows. btnSetInspections writes the numbers into the
' drawing as bordered prefixes tagged name=SWXID, the same marker the loader parses, so the round
' trip depends on that exact text. The list can also be drawn as a general table on the current
' sheet or exported to a new Excel workbook, and a companion window shows a zoomed bitmap around a
' feature; Option Compare Text makes the string equality tests in this file case-insensitive.
Option Compare Text

Imports SWXHelper
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.ComponentModel
Imports SolidWorks.Interop

Namespace Global.SWXHelper
Public Class frmInspectionDimensions
    ''' <summary>
    ''' Builds the zoom window next to this form and shows it. The window is square, using this
    ''' form's height for both sides, and is placed at this form's right edge less 10 px, so the two
    ''' overlap slightly. The two LocationChanged handlers below use the same 10 px offset to keep
    ''' the forms moving together.
    ''' </summary>
    Private Sub DefinePreviewForm()
        With PreviewForm
            .Name = "Preview"
            .Text = "Zoom - Fenster"
            .Size = New Size(Me.Height, Me.Height)
            .ShowIcon = False
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

            .StartPosition = FormStartPosition.Manual
            .Location = New Point(Me.Location.X + Me.Size.Width - 10, Me.Location.Y)
            ' The picture box is inset 5 px from the top-left and made 10 px smaller than the
            ' window, which leaves roughly 5 px on each side; Zoom mode scales the bitmap without
            ' distorting it.
            Dim Preview = New PictureBox With {
                .Name = "pictureBox",
                .Size = New Size(PreviewForm.Size.Width - 10, PreviewForm.Size.Height - 10),
                .Location = New Point(5, 5),
                .SizeMode = Windows.Forms.PictureBoxSizeMode.Zoom}
            PreviewForm.Controls.Add(Preview)
        End With
        PreviewForm.Show()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so that its LocationChanged and Closed events reach the handlers below.
    ''' PreviewForm_Closed replaces it with a fresh Form, because a modeless form that has been
    ''' closed is disposed and cannot be shown again.
    ''' </summary>
    Private WithEvents PreviewForm As New Form

    Private swModelDocExt As SldWorks.ModelDocExtension
    Private swDrawingDoc As SldWorks.DrawingDoc
    Private swTable As SldWorks.TableAnnotation
    ''' <summary>
    ''' Feature name given to the general table drawn on the sheet. btnCreateTableOnSheet_Click
    ''' finds an earlier table by selecting this name, so a rename here breaks the replace-old-table
    ''' prompt for drawings that already have one.
    ''' </summary>
    Private Const InspectionTableName As String = "SWXHelper-InspectionTable"

    Private Part, ModelDocExt As Object

    ''' <summary>
    ''' Receives up to two GTol symbol strings per tolerance. The capture loop in
    ''' CreateDimensionDatatable writes slots 1 and 2 only.
    ''' </summary>
    Private SymArr(2) As String                             'Symbolnummern nach Namen
    Private myAnnotation As SldWorks.Annotation             'Objekt
    Private tol(1) As Double                                ' Toleranzen
    Private myNote As SldWorks.Note                         'Objekt SolidWorks-Hinweis (tol.)
    Private boolstatus As Boolean

    Private longstatus As Long
    Private Const pi As Double = 3.14159265358979             'PI
    ''' <summary>
    ''' Fit strings read from a dimension's tolerance in the linear ISO-limit branch. Because they
    ''' are fields, they keep their values from row to row, and the angular ISO-limit branch also
    ''' reads them.
    ''' </summary>
    Private BohrPass, WellPass As String
    Private c, Z, Count As Integer
    Private tolstring As String
    Private InspectionDimensionDataTable As DataTable
    Private CurrentDataView As DataView
    ''' <summary>
    ''' Number of grid rows whose InUse box is checked, recomputed by UpdateInUseState. The sheet
    ''' table uses it as its data-row count, so it must be current before
    ''' btnCreateTableOnSheet_Click runs.
    ''' </summary>
    Private CountOfInspectionNumbers As Integer
    ''' <summary>
    ''' Set only through SetChangeState. tabSection_Selecting reads it to decide whether to warn
    ''' before leaving the first page.
    ''' </summary>
    Private blnUnsavedChanges As Boolean
    Private maxValue, minValue As Double
    ''' <summary>
    ''' SetFormLanguage fills slots 0 to 17; the rest stay Nothing.
    ''' </summary>
    Private msgtext(99) As String               'Titel für MessageBox
    Private ColumnTitles(9) As String           'Spaltentitel für Tabelle
    ''' <summary>
    ''' Slot 0 is the linear type name, 1 angular, 2 diameter, and 3 to 16 are the names that
    ''' GetNameOfType gives to GTol symbols.
    ''' </summary>
    Private DimensionType(16) As String         'Symboltype
    Private WithEvents bsPeople As New BindingSource
    Private Identifier As String = ""
    Private MouseDownRectangle As Rectangle
    ' Variables definition for row index
    Private rowIndexFromMouseDown As Integer
    Private rowIndexOfItemUnderMouseToDrop As Integer
    ''' <summary>
    ''' Held as fields so that the Finally block of the Excel export can release all three,
    ''' whichever step fails.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
    Private xlWorkbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
    Private xlWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
    ''' <summary>
    ''' Named border and line constants for the late-bound formatting calls on the export worksheet.
    ''' </summary>
    Public Enum XlBorderWeight
        xlHairline = 1
        xlMedium = -4138
        xlThick = 4
        xlThin = 2
    End Enum
    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeBottom = 9
        xlEdgeLeft = 7
        xlEdgeRight = 10
        xlEdgeTop = 8
        xlInsideHorizontal = 12
        xlInsideVertical = 11
    End Enum
    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlLineStyleNone = -4142
        xlSlantDashDot = 13
    End Enum
    ''' <summary>
    ''' Formularladeroutine
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmInspectionDimensions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden behind the wait window while the drawing is scanned. The order
        ' matters: SetFormLanguage must fill ColumnTitles before PrepareDataGridView uses them as
        ' headers, the columns must exist before CreateDimensionDatatable binds the table, and the
        ' grid must be bound before UpdateInUseState colours its rows. A background thread is
        ' started with the form name before any of this.
        Me.Hide()
        'start watch
        frmWait.Show()
        'End watch
        Call New Threading.Thread(AddressOf AnalyticDataSender) With {
            .IsBackground = True
            }.Start(Me.Name)
        ' CreateDimensionDatatable reads the active document again itself, so this assignment
        ' mainly sets up the shared swModelDoc for later handlers.
        swModelDoc = swApp.ActiveDoc

        Call SetFormLanguage()

        PrepareDataGridView()
        Call CreateDimensionDatatable()
        Call UpdateInUseState()
        ' Settings are restored before the auto-sort check below, which reads chkAutoSortNumbers.
        Call ReadUserSettings(Me, Me.Name)

        'set controls
        chkNumberSign.Checked = True
        chkInspNumber.Checked = True
        chkType.Checked = True
        chkNominalDimension.Checked = True
        ' Lays out the optional-column check boxes in one row, each 5 px to the right of the
        ' previous one. The widths are read after SetFormLanguage has set the translated texts, so
        ' longer labels push the following boxes along instead of overlapping them.
        Dim tmpPos As Integer = chkNumberSign.Location.Y
        chkInspNumber.Location = New Point(chkNumberSign.Location.X + chkNumberSign.Width + 5, tmpPos)
        chkType.Location = New Point(chkInspNumber.Location.X + chkInspNumber.Width + 5, tmpPos)
        chkNominalDimension.Location = New Point(chkType.Location.X + chkType.Width + 5, tmpPos)
        chkMaximum.Location = New Point(chkNominalDimension.Location.X + chkNominalDimension.Width + 5, tmpPos)
        chkMinimum.Location = New Point(chkMaximum.Location.X + chkMaximum.Width + 5, tmpPos)
        chkActualDimension.Location = New Point(chkMinimum.Location.X + chkMinimum.Width + 5, tmpPos)
        chkOKNOK.Location = New Point(chkActualDimension.Location.X + chkActualDimension.Width + 5, tmpPos)
        chkInspectorName.Location = New Point(chkOKNOK.Location.X + chkOKNOK.Width + 5, tmpPos)
        chkInspektorSign.Location = New Point(chkInspectorName.Location.X + chkInspectorName.Width + 5, tmpPos)
        txtOutputPath.Text = ""
        txtFileName.Text = ""

        If chkAutoSortNumbers.Checked Then
            Call SortInspectionNumers()
        End If
        ' A freshly loaded table matches the drawing, so the state label starts as saved.
        Call SetChangeState(False)
        frmWait.Close()

        Me.Activate()
        Me.Show()
    End Sub
    ''' <summary>
    ''' Laden der Sprachdefinitionen
    ''' </summary>
    Private Sub SetFormLanguage()
        '*4700=Inspektionsmaße - Nummeriervorlage erstellen
        '*4701=Inspektionsmaße - Tabelle erzeugen

        '*4702=Zeilen verschieben
        '*4703=Oben
        '*4704=Unten

        '*4705=Nummerierung
        '*4706=Beginnen mit
        '*4707=Nummerieren

        '*4708=Sortieren
        '*4709=Sortieren

        '*4710=Nummerierung übernehmen
        '*4711=Beim nächsten Start automatisch sortieren
        '*4712=Alle
        '*4713=Keine
        '*4714=API befindet sich in Entwicklungsphase und funktioniert nur in Deutsch!
        '*4715=Beenden

        '*4716=Optionale Spalten
        '*4717=Tabelle nach Excel exportieren
        '*4718=Tabelle zeichnen
        '*4719=Erzeugt ein neues Excel-File mit der konfigurierten Prüfmaßtabelle 
        '*4720=Erzeugt eine allgemeine Tabelle auf dem aktuellen Zeichnungsblatt 
        '*4721=Zielordner
        '*4722=Dateiname
        '*4723=Tabelle nach dem Erstellen anzeigen
        tabSection.TabPages(0).Text = ReadFromLanguageFile(Me.Name, "*4700")
        ' Each control text comes from the language file under this form's name and a fixed key;
        ' the button and the group for the export and the sheet table share a key.
        tabSection.TabPages(1).Text = ReadFromLanguageFile(Me.Name, "*4701")

        gbMoveRows.Text = ReadFromLanguageFile(Me.Name, "*4702")
        btnMoveRowUp.Text = ReadFromLanguageFile(Me.Name, "*4703")
        btnMoveRowDown.Text = ReadFromLanguageFile(Me.Name, "*4704")

        gbNumbering.Text = ReadFromLanguageFile(Me.Name, "*4705")
        lblStartAtNumber.Text = ReadFromLanguageFile(Me.Name, "*4706")
        btnNumbering.Text = ReadFromLanguageFile(Me.Name, "*4707")

        gbSort.Text = ReadFromLanguageFile(Me.Name, "*4708")
        btnSortByNumber.Text = ReadFromLanguageFile(Me.Name, "*4709")

        btnSetInspections.Text = ReadFromLanguageFile(Me.Name, "*4710")
        chkAutoSortNumbers.Text = ReadFromLanguageFile(Me.Name, "*4711")

        btnCheckAll.Text = ReadFromLanguageFile(Me.Name, "*4712")
        btnUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*4713")

        lblAPI_Warning.Text = ReadFromLanguageFile(Me.Name, "*4714")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4715")

        gbOptColumns.Text = ReadFromLanguageFile(Me.Name, "*4716")

        gbExcelExport.Text = ReadFromLanguageFile(Me.Name, "*4717")
        btnCreateTableInExcel.Text = ReadFromLanguageFile(Me.Name, "*4717")

        gbTable2Sheet.Text = ReadFromLanguageFile(Me.Name, "*4718")
        btnCreateTableOnSheet.Text = ReadFromLanguageFile(Me.Name, "*4718")

        lblDesExcelExport.Text = ReadFromLanguageFile(Me.Name, "*4719")
        lblDesGeneralTable.Text = ReadFromLanguageFile(Me.Name, "*4720")

        lblDestinationFolder.Text = ReadFromLanguageFile(Me.Name, "*4721")

        lblFileName.Text = ReadFromLanguageFile(Me.Name, "*4722")

        chkShowTableAfterGenerate.Text = ReadFromLanguageFile(Me.Name, "*4723")

        ' The message slots map one-to-one onto consecutive keys: slot n reads key 4724 + n, so
        ' msgtext(0) is *4724 and msgtext(17) is *4741.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4724")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4725")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4726")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*4727")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*4728")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*4729")
        msgtext(6) = ReadFromLanguageFile(Me.Name, "*4730")
        msgtext(7) = ReadFromLanguageFile(Me.Name, "*4731")
        msgtext(8) = ReadFromLanguageFile(Me.Name, "*4732")
        msgtext(9) = ReadFromLanguageFile(Me.Name, "*4733")
        msgtext(10) = ReadFromLanguageFile(Me.Name, "*4734")
        msgtext(11) = ReadFromLanguageFile(Me.Name, "*4735")
        msgtext(12) = ReadFromLanguageFile(Me.Name, "*4736")
        msgtext(13) = ReadFromLanguageFile(Me.Name, "*4737")
        msgtext(14) = ReadFromLanguageFile(Me.Name, "*4738")
        msgtext(15) = ReadFromLanguageFile(Me.Name, "*4739")
        msgtext(16) = ReadFromLanguageFile(Me.Name, "*4740")
        msgtext(17) = ReadFromLanguageFile(Me.Name, "*4741")

        ' Column titles follow the same pattern: slot n reads key 4742 + n, ending with
        ' ColumnTitles(9) at *4751, which only the preview image column uses as its header.
        ColumnTitles(0) = ReadFromLanguageFile(Me.Name, "*4742")
        ColumnTitles(1) = ReadFromLanguageFile(Me.Name, "*4743")
        ColumnTitles(2) = ReadFromLanguageFile(Me.Name, "*4744")
        ColumnTitles(3) = ReadFromLanguageFile(Me.Name, "*4745")
        ColumnTitles(4) = ReadFromLanguageFile(Me.Name, "*4746")
        ColumnTitles(5) = ReadFromLanguageFile(Me.Name, "*4747")
        ColumnTitles(6) = ReadFromLanguageFile(Me.Name, "*4748")
        ColumnTitles(7) = ReadFromLanguageFile(Me.Name, "*4749")
        ColumnTitles(8) = ReadFromLanguageFile(Me.Name, "*4750")
        ColumnTitles(9) = ReadFromLanguageFile(Me.Name, "*4751")

        ' Type names continue the sequence: slot n reads key 4752 + n, so DimensionType(16) is
        ' *4768.
        DimensionType(0) = ReadFromLanguageFile(Me.Name, "*4752")
        DimensionType(1) = ReadFromLanguageFile(Me.Name, "*4753")
        DimensionType(2) = ReadFromLanguageFile(Me.Name, "*4754")
        DimensionType(3) = ReadFromLanguageFile(Me.Name, "*4755")
        DimensionType(4) = ReadFromLanguageFile(Me.Name, "*4756")
        DimensionType(5) = ReadFromLanguageFile(Me.Name, "*4757")
        DimensionType(6) = ReadFromLanguageFile(Me.Name, "*4758")
        DimensionType(7) = ReadFromLanguageFile(Me.Name, "*4759")
        DimensionType(8) = ReadFromLanguageFile(Me.Name, "*4760")
        DimensionType(9) = ReadFromLanguageFile(Me.Name, "*4761")
        DimensionType(10) = ReadFromLanguageFile(Me.Name, "*4762")
        DimensionType(11) = ReadFromLanguageFile(Me.Name, "*4763")
        DimensionType(12) = ReadFromLanguageFile(Me.Name, "*4764")
        DimensionType(13) = ReadFromLanguageFile(Me.Name, "*4765")
        DimensionType(14) = ReadFromLanguageFile(Me.Name, "*4766")
        DimensionType(15) = ReadFromLanguageFile(Me.Name, "*4767")
        DimensionType(16) = ReadFromLanguageFile(Me.Name, "*4768")

        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4769")

        ' The optional-column check boxes reuse ColumnTitles 0 to 8, so each label matches the
        ' header of the column it switches in the sheet and Excel tables.
        chkInspNumber.Text = ColumnTitles(0)
        chkType.Text = ColumnTitles(1)
        chkNominalDimension.Text = ColumnTitles(2)
        chkMaximum.Text = ColumnTitles(3)
        chkMinimum.Text = ColumnTitles(4)
        chkActualDimension.Text = ColumnTitles(5)
        chkOKNOK.Text = ColumnTitles(6)
        chkInspectorName.Text = ColumnTitles(7)
        chkInspektorSign.Text = ColumnTitles(8)
    End Sub

    ''' <summary>
    ''' Art Vorschau Routine
    ''' </summary>
    Private Sub SaveBitmapForPreview()
        'get working dir:
        Dim tmp As String = My.Application.Info.DirectoryPath
        ' Creates a tmp folder beside the executable if it is missing. The file name starts with
        ' the Windows user name, so users who share one installation write separate files.
        If Dir(tmp & "\tmp", vbDirectory) = "" Then
            MkDir(tmp & "\tmp")
        End If
        tmp = tmp & "\tmp\" & Environ("Username") & "_preview.bmp"
        boolstatus = swModelDoc.SaveBMP(tmp, 1600, 900)
        ' SaveBMP reports failure through its return value, which is turned into a warning here;
        ' nothing is thrown.
        If Not boolstatus Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Sub-Routine für Background-Muster der DataGridView:
    ''' Fall X = Prüfmaß: Hintergrund weiß
    ''' Fall X <> Prüfmaß: Hintergrund grau
    ''' </summary>
    Private Sub UpdateInUseState()
        'InspectionDimensionDataTable.DefaultView.Count entspricht der Zahl der GridView-Reihen

        Dim cnt As Integer = dgvDimensions.Rows.Count - 1
        ' The counter restarts on each call, so the label and the sheet table's row count always
        ' reflect the latest pass.
        CountOfInspectionNumbers = 0          'vorinitialisieren
        For i1 As Integer = 0 To cnt
            If dgvDimensions.Rows(i1).Cells("InUse").Value = True Then
                dgvDimensions.Rows(i1).DefaultCellStyle.BackColor = Color.White
                dgvDimensions.Rows(i1).Cells(2).ReadOnly = False
                CountOfInspectionNumbers += 1
            Else
                dgvDimensions.Rows(i1).DefaultCellStyle.BackColor = Color.LightGray
                dgvDimensions.Rows(i1).Cells(2).ReadOnly = True
            End If
        Next i1

        lblCountOfInspectionNumbers.Text = msgtext(1) & " " & CountOfInspectionNumbers
    End Sub

    ''' <summary>
    ''' Sub-Routine zum Setzen der Prüfmaß-IDs
    ''' </summary>
    Private Sub SetInspectionNumbers()
        ' Writes the grid's numbers into the drawing's inspection dimensions. For each dimension
        ' flagged Inspection in each view, it finds the table row whose Identifier equals the
        ' dimension's FullName (the key stored by CreateDimensionDatatable) and compares the
        ' number embedded in text slot 3 with the row's Number. The text is rewritten only when
        ' the two differ or the row is unchecked. It also sets swModelDocExt, which
        ' DeleteAllBalloonsFromGTol uses next.
        swModelDoc = swApp.ActiveDoc
        swModelDocExt = swModelDoc.Extension
        Dim swView As SldWorks.View 'Ansicht
        swView = swModelDoc.GetFirstView 'erste Ansicht, in der sich das Tablattblatt befindet

        While Not swView Is Nothing 'alle Ansichten durchlaufen
            Dim swDispDim As SldWorks.DisplayDimension
            swDispDim = swView.GetFirstDisplayDimension
            ' The loop count comes from GetDimensionCount, while the display dimensions are
            ' reached by following GetNext, so both must describe the same chain for the view.
            For i = 0 To swView.GetDimensionCount - 1
                Dim swDim As SldWorks.Dimension
                swDim = swDispDim.GetDimension
                If swDispDim.Inspection Then
                    Dim dimName As String = swDim.FullName
                    For Each dRow As DataRow In InspectionDimensionDataTable.Rows
                        ' Dimension rows carry swDim.FullName as Identifier, so only the row with
                        ' the same full name matches.
                        If dRow("Identifier").ToString = dimName Then
                            'end of state   "0123FullDimension_Name@5@view_name.SketchPlane"
                            'old text:
                            Dim oldNumber, NewNumber As String
                            Dim tmpText As String = swDispDim.GetText(3)
                            ' Finds the marker and the end of the first closing tag. With "<border
                            ' type=13 name=SWXID>#12</border>Ø" the start is 0, the closing tag
                            ' starts at 30 and the stop is 39, so Remove(0, 39) leaves "Ø".
                            Dim startPosBorder As Integer = tmpText.IndexOf("<border type=13 name=SWXID>")
                            Dim StopPosBorder As Integer = tmpText.IndexOf("</border>") + 9    ' 9 = "</border>" Länge
                            ' Because the search string includes the '#', the old number comes
                            ' back without it, in the same form as the table's Number column.
                            oldNumber = GetStringBetween2Words(tmpText, "<border type=13 name=SWXID>#", "</border>")
                            NewNumber = dRow("Number").ToString
                            ' An unchecked row normally has an empty Number, because the check-box
                            ' handlers clear it, so unchecking a row strips the marker and writes
                            ' nothing back.
                            If NewNumber <> oldNumber Or (dRow("InUse")) = False Then     ' wenn oldnumber und newnumber nicht identisch
                                If startPosBorder <> -1 Then 'Text ist vorhanden -> löschen 
                                    tmpText = tmpText.Remove(startPosBorder, StopPosBorder - startPosBorder)
                                End If
                                ' The new marker is put in front of the rest of the text, which
                                ' keeps the marker first, where the loader and the removal above
                                ' look for it.
                                If NewNumber <> "" Then
                                    Dim strText As String = "<border type=13 name=SWXID>#" & NewNumber & "</border>" & tmpText
                                    swDispDim.SetText(3, strText)
                                Else
                                    Dim strText As String = tmpText
                                    swDispDim.SetText(3, strText)
                                End If
                                ' Leaves the row search only after a rewrite; when nothing
                                ' changed, the remaining rows are still compared.
                                Exit For
                            End If
                        End If
                    Next
                End If
                swDispDim = swDispDim.GetNext
            Next
            swView = swView.GetNextView
        End While
    End Sub

    ''' <summary>
    ''' Sub-Routine löschen aller Nummern in Form erzeugt im Rahmen einer Bemaßungstabelle
    ''' </summary>
    Private Sub DeleteAllBalloonsFromGTol()
        ' Rewrites, rather than only deletes, the numbers on geometric tolerances. For each GTol
        ' it removes up to two SWXID markers from text slot 4, looks up the numbers of the rows
        ' keyed "<object id>#1" and "<object id>#2", and writes the text back with those numbers
        ' in front. It relies on swModelDocExt having been set by SetInspectionNumbers, which
        ' btnSetInspections_Click calls first.
        Dim swView As SldWorks.View                         'Ansicht
        swView = swModelDoc.GetFirstView                    'erste Ansicht, in der sich das Tablattblatt befindet
        While Not swView Is Nothing                         'alle Ansichten durchlaufen

            Count = swView.GetGTolCount()
            If Count > 0 Then
                Dim gtolIdentifier As String
                Dim tolarr
                tolarr = swView.GetGTols()
                For i1 = 0 To UBound(tolarr)
                    Dim zahl1, zahl2 As String
                    Dim tmpBohrtext As String
                    zahl1 = ""
                    zahl2 = ""
                    Dim crntGTol As SldWorks.Gtol
                    crntGTol = tolarr(i1)

                    tmpBohrtext = crntGTol.GetText(4)
                    'Prüfung vorhandene Nummer 1:
                    Dim startPosBorder As Integer = tmpBohrtext.IndexOf("<border type=13 name=SWXID>")
                    ' Same tag arithmetic as in SetInspectionNumbers: the stop index is the first
                    ' closing tag plus its 9 characters.
                    Dim StopPosBorder As Integer = tmpBohrtext.IndexOf("</border>") + 9    ' 9 = "</border>" Länge
                    ' A second marker is looked for only when a first one existed, because the
                    ' loader and the writer below always put the first-frame marker first.
                    If startPosBorder <> -1 Then 'Text ist vorhanden -> löschen
                        tmpBohrtext = tmpBohrtext.Remove(startPosBorder, StopPosBorder - startPosBorder)
                        'Prüfung vorhandene Nummer 2:
                        startPosBorder = tmpBohrtext.IndexOf("<border type=13 name=SWXID>")
                        StopPosBorder = tmpBohrtext.IndexOf("</border>") + 9    ' 9 = "</border>" Länge
                        If startPosBorder <> -1 Then 'Text ist vorhanden -> löschen
                            tmpBohrtext = tmpBohrtext.Remove(startPosBorder, StopPosBorder - startPosBorder)
                        End If
                    End If
                    'für Nummern 1 und 2
                    crntGTol.SetText(4, tmpBohrtext)

                    '----------------------------- Merkmal mit Nummer sichern -----------------------------
                    gtolIdentifier = swModelDocExt.GetObjectId(crntGTol.GetAnnotation) & "#1"
                    For Each dRow As DataRow In InspectionDimensionDataTable.Rows
                        If dRow("Identifier").ToString = gtolIdentifier.ToString Then
                            zahl1 = dRow("Number").ToString
                            Exit For
                        End If
                    Next
                    ' The second frame counts as present when its first value is not empty;
                    ' CreateDimensionDatatable uses the same test before adding a second row.
                    If crntGTol.GetFrameValues(2)(0) <> "" Then
                        gtolIdentifier = swModelDocExt.GetObjectId(crntGTol.GetAnnotation) & "#2"
                        For Each dRow As DataRow In InspectionDimensionDataTable.Rows
                            If dRow("Identifier").ToString = gtolIdentifier.ToString Then
                                zahl2 = dRow("Number").ToString
                                Exit For
                            End If
                        Next
                    End If


                    '-------------------------------- Einsetzen der Nummer --------------------------------
                    If zahl1 <> "" And zahl2 <> "" Then
                        Dim StrttmpBohrtext As String = "<border type=13 name=SWXID>#" & zahl1 & "</border><border type=13 name=SWXID>#" & zahl2 & "</border>" & tmpBohrtext
                        crntGTol.SetText(4, StrttmpBohrtext)
                    ElseIf zahl1 = "" And zahl2 <> "" Then
                        Dim StrttmpBohrtext As String = "<border type=13 name=SWXID>#-</border><border type=13 name=SWXID>#" & zahl2 & "</border>" & tmpBohrtext
                        crntGTol.SetText(4, StrttmpBohrtext)
                    ElseIf zahl1 <> "" And zahl2 = "" Then
                        Dim StrttmpBohrtext As String = "<border type=13 name=SWXID>#" & zahl1 & "</border>" & tmpBohrtext
                        crntGTol.SetText(4, StrttmpBohrtext)
                    ElseIf zahl1 = "" And zahl2 = "" Then
                        Dim StrttmpBohrtext As String = tmpBohrtext
                        crntGTol.SetText(4, StrttmpBohrtext)
                    End If

                    'Variablen löschen
                    zahl1 = ""
                    zahl2 = ""
                Next
            End If
            swView = swView.GetNextView                                     'nächste Ansicht 
        End While
    End Sub

    ''' <summary>
    ''' Setzen der Prüfmerkmal-IDs (Zahlen)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSetInspections_Click(sender As Object, e As EventArgs) Handles btnSetInspections.Click
        ' Dimensions are written before tolerances, which also prepares swModelDocExt for the
        ' tolerance pass. After the redraw, the drawing matches the grid, so the state label
        ' returns to saved.
        Me.Hide()
        'start watch
        frmWait.Show()
        'End watch

        Call SetInspectionNumbers()
        Call DeleteAllBalloonsFromGTol()

        swModelDoc.GraphicsRedraw2()
        Call SetChangeState(False)
        frmWait.Close()

        Me.Activate()
        Me.Show()
    End Sub


    ''' <summary>
    ''' Defines the grid columns by hand; each DataPropertyName matches a DataTable column name so
    ''' binding fills them. The order given to AddRange fixes the column indexes that other code
    ''' uses: 0 is InUse and 2 is Number, which UpdateInUseState and
    ''' dgvDimensions_EditingControlShowing address by index.
    ''' </summary>
    Private Sub PrepareDataGridView()
        ' Unbinds first, so that the columns can be added before CreateDimensionDatatable sets the
        ' data source again.
        dgvDimensions.DataSource = Nothing                                      'Vorbereiten

        dgvDimensions.AllowUserToAddRows = False
        dgvDimensions.AllowUserToDeleteRows = False
        dgvDimensions.AllowUserToResizeRows = False
        dgvDimensions.AllowUserToResizeColumns = True
        dgvDimensions.RowHeadersVisible = False


        Dim Inspection As New DataGridViewCheckBoxColumn With {
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells,
            .HeaderText = "Use",
            .DataPropertyName = "InUse",
            .Name = "InUse",
            .SortMode = DataGridViewColumnSortMode.NotSortable
        }

        Dim NumberSign As New DataGridViewTextBoxColumn
        With NumberSign
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = "#"
            .DataPropertyName = "NumberSign"
            .Name = "NumberSign"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        Dim Number As New DataGridViewTextBoxColumn
        With Number
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = ColumnTitles(0)
            .DataPropertyName = "Number"
            .Name = "Number"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            ' Typing in the Number cell is limited to three characters; together with the
            ' digit-only key filter, a typed number can run from 0 to 999.
            .MaxInputLength = 3
        End With

        Dim dimType As New DataGridViewTextBoxColumn
        With dimType
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .HeaderText = ColumnTitles(1)
            .DataPropertyName = "Type"
            .Name = "Type"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        Dim nominalDimension As New DataGridViewTextBoxColumn
        With nominalDimension
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .HeaderText = ColumnTitles(2)
            .DataPropertyName = "Nennmaß"
            .Name = "Nennmaß"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        Dim upperLimit As New DataGridViewTextBoxColumn
        With upperLimit
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .HeaderText = ColumnTitles(3)
            .DataPropertyName = "OberesAbmaß"
            .Name = "OberesAbmaß"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        Dim lowerLimit As New DataGridViewTextBoxColumn
        With lowerLimit
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .HeaderText = ColumnTitles(4)
            .DataPropertyName = "UnteresAbmaß"
            .Name = "UnteresAbmaß"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        Dim identifierColumn As New DataGridViewTextBoxColumn
        With identifierColumn
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = "Identifier"
            .DataPropertyName = "Identifier"
            .Name = "Identifier"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
            .Visible = False
        End With

        ' Every row shows the same Zoom image. dgvDimensions_CellClick finds this column by its
        ' name "img" to open the preview.
        Dim Position As New DataGridViewImageColumn
        With Position
            Dim c As Image
            c = My.Resources.Zoom
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Image = c
            .HeaderText = ColumnTitles(9)
            .DataPropertyName = "Position"
            .Name = "img"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
            .Visible = True
        End With

        ' XPos and YPos are hidden but bound; SaveBmpAndGetPath reads them to decide where to
        ' zoom.
        Dim XPos As New DataGridViewTextBoxColumn
        With XPos
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = "XPos"
            .DataPropertyName = "XPos"
            .Name = "XPos"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
            .Visible = False
        End With

        Dim YPos As New DataGridViewTextBoxColumn
        With YPos
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .HeaderText = "YPos"
            .DataPropertyName = "YPos"
            .Name = "YPos"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
            .Visible = False
        End With
        dgvDimensions.Columns.AddRange(Inspection, NumberSign, Number, dimType,
                                       nominalDimension, upperLimit, lowerLimit, identifierColumn, Position, XPos, YPos)
    End Sub

    Private Sub CreateDimensionDatatable()
        ' The column order here is the order of values in every Rows.Add call below; swapping
        ' columns would silently shift the values.
        InspectionDimensionDataTable = New DataTable
        With InspectionDimensionDataTable
            .Columns.Add("InUse", GetType(Boolean))
            .Columns.Add("NumberSign", GetType(String))
            .Columns.Add("Number", GetType(String))
            .Columns.Add("Type", GetType(String))
            .Columns.Add("Nennmaß", GetType(String))
            .Columns.Add("OberesAbmaß", GetType(String))
            .Columns.Add("UnteresAbmaß", GetType(String))
            .Columns.Add("Identifier", GetType(String))
            .Columns.Add("XPos", GetType(Double))
            .Columns.Add("YPos", GetType(Double))
        End With
        swModelDoc = swApp.ActiveDoc
        swModelDocExt = swModelDoc.Extension

        Dim WithBorder As Boolean               'mit Performaceverlusten aus Dim verschoben
        Dim TMPinspectnumber As String          'mit Performaceverlusten aus Dim verschoben
        Dim dimTypeName As String               'mit Performaceverlusten aus Dim verschoben

        Dim swView As SldWorks.View             'Ansichten
        swView = swModelDoc.GetFirstView        'erste Ansicht auf dem Blatt
        Dim tmpNumberSign As String             '#
        Dim tmpNominalDimension As String       ' 50H7
        Dim tmpUpperLimit As String             '55H7
        Dim tmpLowerLimit As String             ' 56H7
        Dim tmpXpos, tmpYPos, tmpZPos As Double
        Dim rowIdentifier As String
        Dim tolNumber1, tolNumber2 As String
        Dim tolIndex As Integer
        Dim tol1, tol2 As String
        ' Each view is scanned twice: first its display dimensions, then its geometric tolerances.
        ' The grid is bound only once both passes have finished for every view.
        While Not swView Is Nothing             'alle Ansichten durchlaufen
            Dim swDispDim As SldWorks.DisplayDimension
            swDispDim = swView.GetFirstDisplayDimension
            For i = 0 To swView.GetDimensionCount - 1
                Dim swDim As SldWorks.Dimension
                swDim = swDispDim.GetDimension
                If swDispDim.Inspection Then
                    Dim dimText As String
                    ' An override text takes priority over the model value. SystemValue is in
                    ' system units, which is why the linear branch multiplies by 1000 and the
                    ' angular branch converts from radians.
                    If swDispDim.GetOverride Then
                        dimText = swDispDim.GetOverrideValue()
                    Else
                        dimText = swDim.SystemValue
                    End If
                    Dim Tole(1) As Double
                    ' In the code below, Tole(1) is treated as the upper deviation and Tole(0) as
                    ' the lower one.
                    Tole = swDim.GetToleranceValues

                    'Prüfmerkmal-Name
                    Dim HMZ As String = swDispDim.GetText(1)

                    'Merkmalposition ermitteln
                    Dim dblPosition() As Double = CType(swDispDim.GetAnnotation, SldWorks.Annotation).GetPosition
                    tmpXpos = dblPosition(0)
                    tmpYPos = dblPosition(1)
                    tmpZPos = dblPosition(2)


                    '----------------------------- Merkmal mit Nummer sichern -----------------------------
                    rowIdentifier = swDim.FullName

                    '-------------------------------- Für Ausgabe vorbereiten --------------------------------
                    Select Case swDim.GetType
                        Case 1 'Winkelmaß
                            dimTypeName = DimensionType(1)
                            ' Converts radians to degrees: 0.5235987756 × 180 / π gives 30.
                            dimText = 180 / pi * dimText                 'Pi-Rad to °
                            Dim tmpPower As Integer
                            ' The value precision comes from a document preference when the
                            ' dimension's primary precision is negative, and from the dimension's
                            ' alternate precision otherwise. With 2 places, 30.000001 becomes 30.
                            If swDispDim.GetPrimaryPrecision2 < 0 Then
                                tmpPower = swModelDocExt.GetUserPreferenceInteger(28, 201)
                            Else
                                tmpPower = swDispDim.GetAlternatePrecision2
                            End If
                            dimText = Round(CDbl(dimText), tmpPower)

                            'Tolerances ermitteln
                            Dim dblTolPower As Integer
                            ' The tolerance precision uses a document preference for -2, the value
                            ' precision for -3, and the dimension's own setting in every other
                            ' case.
                            If swDispDim.GetPrimaryTolPrecision2 = -2 Then
                                dblTolPower = swModelDocExt.GetUserPreferenceInteger(29, 201)
                            ElseIf swDispDim.GetPrimaryTolPrecision2 = -3 Then
                                dblTolPower = tmpPower
                            Else
                                dblTolPower = swDispDim.GetPrimaryTolPrecision2
                            End If
                            Tole(0) = 180 / pi * Tole(0)
                            Tole(0) = Round(CDbl(Tole(0)), dblTolPower)
                            Tole(1) = 180 / pi * Tole(1)
                            Tole(1) = Round(CDbl(Tole(1)), dblTolPower)
                            ' Builds the display text by tolerance kind. For example, at 30° with
                            ' Tole(0) = -0.1 and Tole(1) = 0.2, the last branch gives "30° +0.2°
                            ' -0.1°", and the limits below give 30.2° and 29.9°.
                            If swDim.GetToleranceType = 7 Then '(ISO limit tolerance)
                                tmpNominalDimension = HMZ & dimText & "° " & BohrPass & WellPass
                            ElseIf swDim.GetToleranceType = 4 Then 'Symmetric tolerance
                                ' For a symmetric tolerance, the lower deviation is mirrored from
                                ' the upper one, so the lower limit is computed correctly below.
                                Tole(0) = -Tole(1)
                                tmpNominalDimension = HMZ & dimText & "° " & "±" & Tole(1) & "°"
                            ElseIf Tole(1) > 0 And Tole(0) > 0 Then
                                tmpNominalDimension = HMZ & dimText & "° " & "+" & Tole(0) & "° " & "+" & Tole(1) & "°"
                            ElseIf Tole(1) < 0 And Tole(0) < 0 Then
                                tmpNominalDimension = HMZ & dimText & "° " & Tole(1) & "° " & Tole(0) & "°"
                            Else
                                tmpNominalDimension = HMZ & dimText & "° " & "+" & Tole(1) & "° " & Tole(0) & "°"
                            End If

                            tmpUpperLimit = HMZ & (CDbl(dimText) + Tole(1)) & "°"
                            tmpLowerLimit = HMZ & (CDbl(dimText) + Tole(0)) & "°"

                        Case 0
                            'Prüfmerkmalltext einlesen:
                            If HMZ.Contains("<MOD-DIAM>") Then
                                HMZ = "<MOD-DIAM>"
                                dimTypeName = DimensionType(2)
                            Else
                                dimTypeName = DimensionType(0)
                            End If

                            Dim dblToleranzanzeige As Integer
                            ' The precision is made positive and then widened by 4, because the
                            ' value is still in meters. With 2 places, 0.0500004 m rounds to 0.05
                            ' m, which shows as 50 after the conversion to millimeters.
                            If swDispDim.GetPrimaryPrecision2 < 0 Then
                                dblToleranzanzeige = swModelDocExt.GetUserPreferenceInteger(24, 206)
                            Else
                                dblToleranzanzeige = swDispDim.GetAlternatePrecision2
                            End If
                            If dblToleranzanzeige < 0 Then
                                dblToleranzanzeige = 0 - dblToleranzanzeige
                            End If
                            dimText = Round(CDbl(dimText), dblToleranzanzeige + 4)
                            Dim TP As SldWorks.DimensionTolerance
                            TP = swDim.Tolerance
                            If swDim.GetToleranceType = 4 Then 'Symmetric tolerance
                                Tole(0) = -Tole(1)                              '+123 / -123

                                ' Symmetric example: 0.05 m with an upper deviation of 0.0001 m
                                ' gives "50 ±0.1".
                                tmpNominalDimension = HMZ & (CDbl(dimText * 1000)) & " ±" & (CDbl(Tole(1) * 1000))
                            ElseIf swDim.GetToleranceType = 7 Then '(ISO limit tolerance)
                                BohrPass = TP.GetHoleFitValue
                                WellPass = TP.GetShaftFitValue
                                tmpNominalDimension = HMZ & CDbl((dimText * 1000)) & " " & BohrPass & WellPass
                            ElseIf Tole(1) > 0 And Tole(0) > 0 Then
                                tmpNominalDimension = HMZ & CDbl((dimText * 1000)) & " +" & (CDbl(Tole(0) * 1000)) & " +" & (CDbl(Tole(1) * 1000))
                            ElseIf Tole(1) < 0 And Tole(0) < 0 Then
                                tmpNominalDimension = HMZ & CDbl((dimText * 1000)) & " " & (CDbl(Tole(1) * 1000)) & " / " & (CDbl(Tole(0) * 1000))
                            Else
                                ' Mixed-sign example: 0.05 m with Tole(1) = 0.0002 and Tole(0) =
                                ' -0.0001 gives "50 +0.2 / -0.1", and limits of about 50.2 and
                                ' 49.9 once floating-point rounding is allowed for.
                                tmpNominalDimension = HMZ & CDbl((dimText * 1000)) & " +" & (CDbl(Tole(1) * 1000)) & " / " & (CDbl(Tole(0) * 1000))
                            End If

                            tmpUpperLimit = HMZ & (CDbl(dimText) + Tole(1)) * 1000
                            tmpLowerLimit = HMZ & (CDbl(dimText) + Tole(0)) * 1000
                    End Select

                    '-------------------------------- MerkmalsText/NUmmer ermitteln --------------------------------
                    '*** Merkmalstext/Nummer
                    tmpNumberSign = swDispDim.GetText(3)

                    tmpNumberSign = GetStringBetween2Words(tmpNumberSign, "<border type=13 name=SWXID>", "</border>")
                    If tmpNumberSign.Length > 0 Then
                        tmpNumberSign = tmpNumberSign.Substring(1, (tmpNumberSign.Length - 1))
                    End If

                    ' A row starts out checked exactly when the drawing already carries a number
                    ' for it.
                    If tmpNumberSign <> "" Then
                        WithBorder = True
                        tmpInspectNumber = tmpNumberSign
                    Else
                        WithBorder = False
                        tmpInspectNumber = ""
                    End If
                    ' The diameter marker is swapped for the Ø character in all three display
                    ' strings, so the grid, the sheet table and Excel all show the symbol.
                    tmpNominalDimension = Replace(tmpNominalDimension, "<MOD-DIAM>", "Ø")
                    tmpUpperLimit = Replace(tmpUpperLimit, "<MOD-DIAM>", "Ø")
                    tmpLowerLimit = Replace(tmpLowerLimit, "<MOD-DIAM>", "Ø")
                    InspectionDimensionDataTable.Rows.Add(WithBorder, "#", tmpInspectNumber, dimTypeName, tmpNominalDimension, tmpUpperLimit, tmpLowerLimit, rowIdentifier, tmpXpos, tmpYPos)
                    tmpInspectNumber = ""
                End If
                swDispDim = swDispDim.GetNext
            Next i
            Count = swView.GetGTolCount()
            If Count > 0 Then
                Dim tolarr
                Dim TolWithNotation1 As SldWorks.Gtol
                rowIdentifier = ""
                tolarr = swView.GetGTols()
                For i1 = 0 To UBound(tolarr)
                    Dim tmpIdentifier As String
                    Dim tmpText1 As String
                    Dim tmpBohrtext As String
                    Dim frameValues As Object
                    Dim value2 As String

                    TolWithNotation1 = tolarr(i1)
                    rowIdentifier = ""
                    tolNumber1 = ""
                    tolNumber2 = ""
                    '------------ Achtung ab hier laufen immer mehrere Durchläufe ------------
                    frameValues = TolWithNotation1.GetFrameValues(1)
                    tmpIdentifier = frameValues(0)
                    tmpText1 = frameValues(1)
                    value2 = frameValues(2)

                    'Prüfmerkmal-Name
                    rowIdentifier = swModelDocExt.GetObjectId(TolWithNotation1.GetAnnotation) & "#1"

                    ' The first two text entries starting with "<" are stored as symbol strings;
                    ' slot 1 serves the first frame and slot 2 the second.
                    c = 1                                                       'Merker für Symbolbild
                    '_____________________________ Bilder ablegen ___________________________
                    For textIndex As Integer = 0 To TolWithNotation1.GetTextCount - 1
                        If Strings.Left(TolWithNotation1.GetTextAtIndex(textIndex), 1) = "<" AndAlso c <= 2 Then
                            SymArr(c) = TolWithNotation1.GetTextAtIndex(textIndex)      'Bild einsortieren
                            c = c + 1
                        End If
                    Next

                    '*** Position ermitteln (X) _____________________________
                    Dim dblPosition() As Double
                    Dim ThisNote As SldWorks.Annotation             ' 23.02.2018
                    ThisNote = TolWithNotation1.GetAnnotation()     ' 23.02.2018
                    dblPosition = ThisNote.GetPosition()            ' 23.02.2018
                    ' Absolute Position in Meter
                    tmpXpos = dblPosition(0)
                    tmpYPos = dblPosition(1)
                    tmpZPos = dblPosition(2)
                    '_____________________________ Nummer auslesen  _____________________________
                    tmpBohrtext = TolWithNotation1.GetText(4)
                    ' Uses the same marker parsing as DeleteAllBalloonsFromGTol. The stripped text
                    ' is used here only to find a possible second marker and is not written back.
                    Dim startPosBorder As Integer = tmpBohrtext.IndexOf("<border type=13 name=SWXID>")
                    Dim StopPosBorder As Integer = tmpBohrtext.IndexOf("</border>") + 9    ' 9 = "</border>" Länge
                    If startPosBorder <> -1 Then 'Text ist vorhanden -> löschen
                        'Feature darstellen (aus verknüpfter Tabelle)
                        tolNumber1 = GetStringBetween2Words(tmpBohrtext, "<border type=13 name=SWXID>#", "</border>")
                        ' The "#-" placeholder, written when only the second frame has a number,
                        ' is read back as no number.
                        If tolNumber1 = "-" Then
                            tolNumber1 = ""
                        End If
                        tmpBohrtext = tmpBohrtext.Remove(startPosBorder, StopPosBorder - startPosBorder)



                        'Prüfung vorhandene Nummer 2:
                        Dim startPosBorder2 As Integer = tmpBohrtext.IndexOf("<border type=13 name=SWXID>")
                        Dim StopPosBorder2 As Integer = tmpBohrtext.IndexOf("</border>") + 9    ' 9 = "</border>" Länge
                        If startPosBorder2 <> -1 Then 'Text ist vorhanden -> löschen
                            'Feature darstellen (aus verknüpfter Tabelle)
                            tolNumber2 = GetStringBetween2Words(tmpBohrtext, "<border type=13 name=SWXID>#", "</border>")
                            tmpBohrtext = tmpBohrtext.Remove(startPosBorder2, StopPosBorder2 - startPosBorder2)
                        End If
                    End If
                    '_____________________________ für Prüfmaßtabelle vorbereiten  _____________________________
                    'für Nummern 1 und 2
                    If tolNumber1 <> "" Then
                        WithBorder = True
                        tmpInspectNumber = tolNumber1
                    Else
                        WithBorder = False
                        tmpInspectNumber = ""
                    End If

                    'Symbol bereitstellen
                    tmpNumberSign = SymArr(1)
                    tmpNumberSign = GetNameOfType(tmpNumberSign)

                    'Inhalt Nennmaß bereitstellen
                    '*** Nennmaß
                    If tmpText1 <> "" Then
                        tmpNominalDimension = tmpIdentifier & " / " & tmpText1
                    Else
                        tmpNominalDimension = tmpIdentifier
                    End If
                    'Strings vorbereiten
                    tmpUpperLimit = "------"
                    tmpLowerLimit = "------"

                    InspectionDimensionDataTable.Rows.Add(WithBorder, "#", tmpInspectNumber, tmpNumberSign, tmpNominalDimension, tmpUpperLimit, tmpLowerLimit, rowIdentifier, tmpXpos, tmpYPos)
                    tol1 = tolIndex

                    '******************************** Bereich für 2. Merkmal ********************************
                    '_____________________________ Nummer 2 und Bilder etc. ablegen  _____________________________
                    frameValues = TolWithNotation1.GetFrameValues(2)
                    If frameValues(0) <> "" Then 'gibt es das zweite Merkmal?
                        tmpIdentifier = frameValues(0)
                        tmpText1 = frameValues(1)
                        value2 = frameValues(2)

                        'Prüfmerkmal-Name
                        rowIdentifier = swModelDocExt.GetObjectId(TolWithNotation1.GetAnnotation) & "#2"
                        If tolNumber2 <> "" Then
                            WithBorder = True
                            tmpInspectNumber = tolNumber2
                        Else
                            WithBorder = False
                            tmpInspectNumber = ""
                        End If

                        'Symbol bereitstellen
                        tmpNumberSign = SymArr(2)
                        tmpNumberSign = GetNameOfType(tmpNumberSign)

                        'Inhalt Nennmaß bereitstellen
                        '*** Nennmaß
                        If tmpText1 <> "" Then
                            tmpNominalDimension = tmpIdentifier & " / " & tmpText1
                        Else
                            tmpNominalDimension = tmpIdentifier
                        End If
                        'Strings vorbereiten
                        tmpUpperLimit = "------"
                        tmpLowerLimit = "------"

                        InspectionDimensionDataTable.Rows.Add(WithBorder, "#", tmpInspectNumber, tmpNumberSign, tmpNominalDimension, tmpUpperLimit, tmpLowerLimit, rowIdentifier, tmpXpos, tmpYPos)

                        tol2 = tolIndex
                    End If
                    '_____________________________ Nummer 2 und Bilder etc. ablegen  _____________________________
                    If frameValues(0) <> "" Then 'gibt es das zweite Merkmal?
                        tolstring = "#" & tol1 & ", #" & tol2          'Unterscheidung ob 2. Merkmal vorhanden
                    Else
                        tolstring = "#" & tol1
                    End If
                Next
            End If
            swView = swView.GetNextView                                              'nächste Ansicht
        End While

        'Daten übertragen
        dgvDimensions.DataSource = InspectionDimensionDataTable
    End Sub


    ''' <summary>
    ''' Sub-Routine Name des Symbols je nach Symbolart
    ''' </summary>
    ''' <param name="Type"></param>
    ''' <returns></returns>
    Private Function GetNameOfType(Type As String)
        ' Each case compares the whole symbol string. A match returns the translated name from
        ' DimensionType; any unmatched input is returned unchanged.
        Select Case Type
            Case "<IGtol-SYMMETRY>"                                       'Symmetrie
                Type = Replace(Type, "<IGtol-SYMMETRY>", DimensionType(3))
            Case "<IGTOL-STRAIGHT>"                                       'Geradheit
                Type = Replace(Type, "<IGTOL-STRAIGHT>", DimensionType(4))
            Case "<IGTOL-FLAT>"                                           'Ebenheit
                Type = Replace(Type, "<IGTOL-FLAT>", DimensionType(5))
            Case "<IGTOL-CIRC>"                                           'Rundheit
                Type = Replace(Type, "<IGTOL-CIRC>", DimensionType(6))
            Case "<IGTOL-CYL>"                                            'Zylindrizität
                Type = Replace(Type, "<IGTOL-CYL>", DimensionType(7))
            Case "<IGTOL-LPROF>"                                          'Linienformen
                Type = Replace(Type, "<IGTOL-LPROF>", DimensionType(8))
            Case "<IGTOL-SPROF>"                                          'Flächenformen
                Type = Replace(Type, "<IGTOL-SPROF>", DimensionType(9))
            Case "<IGTOL-PARA>"                                           'Parallelität
                Type = Replace(Type, "<IGTOL-PARA>", DimensionType(10))
            Case "<IGTOL-PERP>"                                           'Rechtwinkligkeit
                Type = Replace(Type, "<IGTOL-PERP>", DimensionType(11))
            Case "<IGTOL-ANGULAR>"                                        'Winkeligkeit
                Type = Replace(Type, "<IGTOL-ANGULAR>", DimensionType(12))
            Case "<IGTOL-SRUN>"                                           'Koaxialität
                Type = Replace(Type, "<IGTOL-SRUN>", DimensionType(13))
            Case "<IGTOL-TRUN>"                                           'Rundlauf Axial
                Type = Replace(Type, "<IGTOL-TRUN>", DimensionType(14))
            Case "<IGTOL-POSI>"                                           'Position
                Type = Replace(Type, "<IGTOL-POSI>", DimensionType(15))
            Case "<IGTOL-CONC>"                                           'Konzentrität
                Type = Replace(Type, "<IGTOL-CONC>", DimensionType(16))
        End Select
        Return Type
    End Function

    ''' <summary>
    ''' Mit dieser Prozedur die Anwendung beenden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        'save userdata
        Call SaveUserSettings(Me, Me.Name)
        'Close form
        Call GlobalCloseRoutine()
    End Sub

    Private Sub dgvDimensions_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDimensions.CellLeave

    End Sub

    ''' <summary>
    ''' Only the Number column (index 2) gets the digit-only key filter while a cell is being
    ''' edited.
    ''' </summary>
    Private Sub dgvDimensions_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvDimensions.EditingControlShowing
        If dgvDimensions.CurrentCell.ColumnIndex = 2 Then
            Dim tb = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf IntOnly_keyPress
        End If
    End Sub

    Private Sub txtStartAtNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtStartAtNumber.KeyPress
        IntOnly_keyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Lets through keys whose character counts as numeric, plus Backspace; setting Handled to True
    ''' discards every other key.
    ''' </summary>
    Private Sub IntOnly_keyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'Int-Maske
        If IsNumeric(e.KeyChar.ToString()) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Commits a check-box click at once, so CellValueChanged fires on the click instead of waiting
    ''' for the cell to lose focus.
    ''' </summary>
    Private Sub dgvDimensions_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDimensions.CellContentClick
        'Commit the change of "dirty" state to the underlying datasource
        dgvDimensions.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub


    ''' <summary>
    ''' Reacts only while the grid is bound and the current cell is a check box. Either state of the
    ''' box clears that row's Number in the table's default view, then recolours the grid. The row
    ''' is found by the grid row index, which works because the grid shows the table's view order.
    ''' Any value change marks the state as unsaved.
    ''' </summary>
    Private Sub dgvDimensions_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDimensions.CellValueChanged
        If dgvDimensions.DataSource Is Nothing = False Then
            With dgvDimensions
                If TypeOf dgvDimensions.CurrentCell Is DataGridViewCheckBoxCell Then
                    If .Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot DBNull.Value Then
                        If dgvDimensions.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                            InspectionDimensionDataTable.DefaultView(dgvDimensions.CurrentRow.Index).Row(2) = ""
                        Else
                            InspectionDimensionDataTable.DefaultView(dgvDimensions.CurrentRow.Index).Row(2) = ""
                        End If
                    End If
                    UpdateInUseState()
                End If
            End With
        End If
        Call SetChangeState(True)
    End Sub

    ''' <summary>
    ''' Clicking a header recolours the rows.
    ''' </summary>
    Private Sub dgvDimensions_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvDimensions.ColumnHeaderMouseClick
        Call UpdateInUseState()
    End Sub

    ''' <summary>
    ''' Checks every row but leaves the numbers as they are; btnNumbering fills them in afterwards.
    ''' </summary>
    Private Sub btnCheckAll_Click(sender As Object, e As EventArgs) Handles btnCheckAll.Click
        Dim cnt As Integer = InspectionDimensionDataTable.Rows.Count - 1
        For Each drw As DataRowView In InspectionDimensionDataTable.DefaultView
            drw.Row.Item(0) = True
        Next
        Call UpdateInUseState()
        Call SetChangeState(True)
    End Sub

    ''' <summary>
    ''' Unchecks every row and also clears every number, which matches what the single check-box
    ''' handler does per row.
    ''' </summary>
    Private Sub btnUncheckAll_Click(sender As Object, e As EventArgs) Handles btnUncheckAll.Click
        Dim cnt As Integer = InspectionDimensionDataTable.Rows.Count - 1
        For Each drw As DataRowView In InspectionDimensionDataTable.DefaultView
            drw.Row.Item(0) = False
            drw.Row.Item(2) = ""
        Next
        Call UpdateInUseState()
        Call SetChangeState(True)
    End Sub

    ''' <summary>
    ''' Sorts the rows by number numerically on a copy of the table. A temporary integer column
    ''' holds each number, with 99999999 for empty or non-numeric text, so unnumbered rows go last:
    ''' "10", "2" and "" sort as 2, 10, "" instead of the text order. The copy is then rebound and
    ''' the rows recoloured.
    ''' </summary>
    Private Sub SortInspectionNumers()
        Dim sortsurrogate As DataTable
        sortsurrogate = InspectionDimensionDataTable.Copy
        sortsurrogate.Columns.Add("NumbersSortable", System.Type.GetType("System.Int32"))
        ' DefaultView: Mono's DataSetExtensions throw PlatformNotSupportedException for AsDataView.
        For Each drw As DataRowView In sortsurrogate.DefaultView
            drw.Item("NumbersSortable") = ConvertStringToInt(drw.Item("Number"))
        Next
        ' Select with an empty filter and a sort column returns all rows in ascending order.
        ' CopyToDataTable fails on an empty array, which is why the empty table is skipped.
        If sortsurrogate.Rows.Count > 0 Then sortsurrogate = sortsurrogate.Select("", "NumbersSortable").CopyToDataTable
        sortsurrogate.Columns.Remove("NumbersSortable")

        InspectionDimensionDataTable = sortsurrogate.Copy
        dgvDimensions.DataSource = InspectionDimensionDataTable
        Call UpdateInUseState()
    End Sub

    Private Function ConvertStringToInt(StringAsInt As String)
        Dim TempHold As Integer
        Return If(Integer.TryParse(StringAsInt, TempHold), TempHold, 99999999)
    End Function


    ''' <summary>
    ''' Moves the current row up by one. It edits a copy of the table, rebinds the grid and moves
    ''' the current cell along with the row, so repeated clicks keep moving the same row. The grid
    ''' row index is used as the table row index, which holds because the grid shows the table in
    ''' its own order.
    ''' </summary>
    Private Sub MoveUp()

        Dim OldRowIndex As Integer = dgvDimensions.CurrentRow.Index
        Dim OldColumnIndex As Integer = dgvDimensions.CurrentCell.ColumnIndex

        If OldRowIndex > 0 Then
            Dim tableCopy As DataTable

            tableCopy = InspectionDimensionDataTable.Copy
            'what to do...
            Dim row As DataRow = tableCopy.Rows(OldRowIndex)
            Dim rowCopy As DataRow = tableCopy.NewRow()
            ' A row cannot be inserted while it still belongs to the table, so its values are
            ' copied into a new row before the old row is removed. For example, the row at index 3
            ' ends up at index 2.
            rowCopy.ItemArray = row.ItemArray
            tableCopy.Rows.Remove(row)
            tableCopy.Rows.InsertAt(rowCopy, OldRowIndex - 1)
            'done...
            InspectionDimensionDataTable = tableCopy.Copy
            dgvDimensions.DataSource = InspectionDimensionDataTable
            dgvDimensions.CurrentCell = dgvDimensions.Rows(OldRowIndex - 1).Cells(OldColumnIndex)
            Call UpdateInUseState()
        End If
    End Sub

    Private Sub MoveDown()

        Dim OldRowIndex As Integer = dgvDimensions.CurrentRow.Index
        Dim OldColumnIndex As Integer = dgvDimensions.CurrentCell.ColumnIndex

        ' The guard stops the last row from moving down, just as MoveUp stops at index 0.
        If OldRowIndex < InspectionDimensionDataTable.Rows.Count - 1 Then
            Dim tableCopy As DataTable

            tableCopy = InspectionDimensionDataTable.Copy
            'what to do...
            Dim row As DataRow = tableCopy.Rows(OldRowIndex)
            Dim rowCopy As DataRow = tableCopy.NewRow()
            rowCopy.ItemArray = row.ItemArray
            tableCopy.Rows.Remove(row)
            tableCopy.Rows.InsertAt(rowCopy, OldRowIndex + 1)
            'done...
            InspectionDimensionDataTable = tableCopy.Copy
            dgvDimensions.DataSource = InspectionDimensionDataTable
            dgvDimensions.CurrentCell = dgvDimensions.Rows(OldRowIndex + 1).Cells(OldColumnIndex)
            Call UpdateInUseState()
        End If
    End Sub

    Private Sub btnMoveRowUp_Click(sender As Object, e As EventArgs) Handles btnMoveRowUp.Click
        Call MoveUp()
    End Sub

    Private Sub btnMoveRowDown_Click(sender As Object, e As EventArgs) Handles btnMoveRowDown.Click
        Call MoveDown()
    End Sub

    Private Sub btnSortByNumber_Click(sender As Object, e As EventArgs) Handles btnSortByNumber.Click
        Call SortInspectionNumers()
    End Sub

    Private Sub btnNumbering_Click(sender As Object, e As EventArgs) Handles btnNumbering.Click
        ' this procedure executes a renumbering of the tables numbers, depending on whether when a number has been entered or just a check.
        Call RenumberInspectionTable()
        Call SetChangeState(True)
    End Sub

    ''' <summary>
    ''' Keeps the flag and the coloured label in step: orange-red with msgtext(2) for unsaved
    ''' changes, light green with msgtext(3) otherwise.
    ''' </summary>
    Private Sub SetChangeState(Value As Boolean)
        If Value Then
            blnUnsavedChanges = True
            lblChangesNote.BackColor = Color.OrangeRed
            lblChangesNote.Text = msgtext(2)
        Else
            blnUnsavedChanges = False
            lblChangesNote.BackColor = Color.LightGreen
            lblChangesNote.Text = msgtext(3)
        End If
    End Sub

    ''' <summary>
    ''' Numbers the checked rows in view order from the start value and leaves unchecked rows as
    ''' they are. Starting at 5 with rows checked, unchecked, checked gives 5, unchanged, 6. The
    ''' integer is stored in the text column as "5" and "6".
    ''' </summary>
    Private Sub RenumberInspectionTable()
        ' this procedure executes a renumbering of nthe tables numbers, depending on whether when a number has been entered or just a check.
        If Trim(txtStartAtNumber.Text) = "" Then
            ' bye-bye
            MessageBox.Show(msgtext(4), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim CountElements As Integer = CInt(txtStartAtNumber.Text)
        For Each drw As DataRowView In InspectionDimensionDataTable.DefaultView
            If drw.Row(0) = True Then
                drw.Row(2) = CountElements
                CountElements += 1
            End If
        Next drw
    End Sub

    ''' <summary>
    ''' Draws the inspection table on the current sheet. Redraw is switched off during the build. If
    ''' a table with InspectionTableName exists, the user can replace it or cancel. The table has 4
    ''' fixed columns plus one per checked optional box, and CountOfInspectionNumbers + 1 rows for
    ''' the header; 3 checked rows with Maximum and OK/NOK ticked give 4 rows by 6 columns.
    ''' </summary>
    Private Sub btnCreateTableOnSheet_Click(sender As Object, e As EventArgs) Handles btnCreateTableOnSheet.Click
        Me.Hide()
        'start watch
        frmWait.Show()
        'End watch

        Dim swActiveView As SldWorks.ModelView          'Aktive Ansicht = das ist das Prüfmerkmal (wird zwangsläufig aktiviert)
        Dim swTableDimQty As Integer
        swActiveView = swModelDoc.ActiveView
        swActiveView.EnableGraphicsUpdate = False       'disable redraw
        swModelDoc.ClearSelection()
        Dim strsheetinitialname As String = swModelDoc.GetCurrentSheet.GetName   'Ansicht definieren
        Dim selstatus As Boolean = swModelDoc.Extension.SelectByID2(InspectionTableName, "GENERALTABLEFEAT", 0, 0, 0, False, 0, Nothing, 0)   'alte TabelleSuchen
        If selstatus = True Then
            Dim ValidModel As DialogResult = MessageBox.Show(msgtext(10), Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Select Case ValidModel
                Case System.Windows.Forms.DialogResult.OK       'Alte Tabelle löschen
                    swModelDoc.DeleteSelection(False)           'gefundene Prüfmaßtabelle löschen
                Case System.Windows.Forms.DialogResult.Cancel 'Abbruch
                    ' The Cancel path must undo the setup steps itself: turn redraw back on, close
                    ' the wait window and show the form again.
                    swActiveView.EnableGraphicsUpdate = True  'redraw
                    frmWait.Close()
                    Me.Show()
                    Exit Sub 'Nutzerabbruch
            End Select
        End If
        '->gehe zu 'Anzahl Spalten ermitteln'
        'Anzahl Spalten ermitteln:
        swTableDimQty = 4
        If chkMaximum.Checked Then swTableDimQty += 1
        If chkMinimum.Checked Then swTableDimQty += 1
        If chkActualDimension.Checked Then swTableDimQty += 1
        If chkOKNOK.Checked Then swTableDimQty += 1
        If chkInspectorName.Checked Then swTableDimQty += 1
        If chkInspektorSign.Checked Then swTableDimQty += 1
        '*****************************************************************
        swDrawingDoc = swModelDoc
        '->gehe zu 'Tabelle erzeugen'
        'Tabelle_erzeugen
        swTable = swDrawingDoc.InsertTableAnnotation2(False, 0, 0, 2, "", CountOfInspectionNumbers + 1, swTableDimQty)  'Holt die aktuelle Anmerkung des Blattes-> AndereTable erzeugen
        '*****************************************************************
        '-> gehe zu 'Angaben eintragen
        swTable.SetRowHeight(0, 0.01, 0)
        ' Naming the table feature is what lets a later run find it by SelectByID2 and offer to
        ' replace it.
        swTable.GeneralTableFeature.GetFeature.Name = InspectionTableName    'Tabellennamen zuweisen
        '***Reihe 0
        Dim i1 As Integer = 1
        ' Indexing the table writes a cell's text at (row, column); row 0 holds the headers.
        swTable(0, 0) = "#"                                                                     '<#>
        ' Widths and heights are given in meters, so 0.004 is 4 mm.
        swTable.SetColumnWidth(0, 0.004, 0)
        '***Werte für Reihe 0 definieren
        i1 = 1
        ' Each column is filled in its own pass over the grid, skipping unchecked rows, so the
        ' data rows stay in grid order. The counter restarts at 1 below the header each time.
        For Each row As DataGridViewRow In dgvDimensions.Rows
            If row.Cells("InUse").Value = True Then
                swTable(i1, 0) = row.Cells("NumberSign").Value
                swTable.SetRowHeight(i1, 0.007, 0)
                i1 += 1
            End If
        Next
        '***Reihe 1
        swTable(0, 1) = ColumnTitles(0)                                                                   'NUMMER:
        swTable.SetColumnWidth(1, 0.03, 0)
        '***Werte für Reihe 1 definieren
        i1 = 1
        For Each row As DataGridViewRow In dgvDimensions.Rows
            If row.Cells("InUse").Value = True Then
                swTable(i1, 1) = row.Cells("Number").Value
                i1 += 1
            End If
        Next
        '***Reihe 2
        swTable(0, 2) = ColumnTitles(1)                                                                   'Symbol:
        swTable.SetColumnWidth(2, 0.03, 0)
        '***Werte für Reihe 2 definieren
        i1 = 1
        For Each row As DataGridViewRow In dgvDimensions.Rows
            If row.Cells("InUse").Value = True Then

                swTable(i1, 2) = row.Cells("Type").Value
                i1 += 1
            End If
        Next
        '***Reihe 3
        swTable(0, 3) = ColumnTitles(2)                                                                   'Nennmaß:
        swTable.SetColumnWidth(3, 0.05, 0)
        '***Werte für Reihe 3 definieren
        i1 = 1
        For Each row As DataGridViewRow In dgvDimensions.Rows
            If row.Cells("InUse").Value = True Then
                swTable(i1, 3) = row.Cells("Nennmaß").Value
                i1 += 1
            End If
        Next
        '***Reihe 4
        Dim colCnt As Integer = 4
        If chkMaximum.Checked Then      'Oberes Abmaß
            swTable(0, colCnt) = ColumnTitles(3)
            swTable.SetColumnWidth(colCnt, 0.03, 0)
            '***Werte für Reihe 4 definieren
            i1 = 1
            For Each row As DataGridViewRow In dgvDimensions.Rows
                If row.Cells("InUse").Value = True Then
                    swTable(i1, colCnt) = row.Cells("OberesAbmaß").Value
                    i1 += 1
                End If
            Next
            colCnt += 1
        End If
        '***Reihe 5
        If chkMinimum.Checked Then      'Unteres Abmaß
            swTable(0, colCnt) = ColumnTitles(4)   'Unteres Abmaß
            swTable.SetColumnWidth(colCnt, 0.03, 0)
            '***Werte für Reihe 5 definieren
            i1 = 1
            For Each row As DataGridViewRow In dgvDimensions.Rows
                If row.Cells("InUse").Value = True Then
                    swTable(i1, colCnt) = row.Cells("UnteresAbmaß").Value
                    i1 += 1
                End If
            Next
            colCnt += 1
        End If
        '***Reihe 6

        If chkActualDimension.Checked Then      'Istmaß
            ' The actual-value column gets only a header; its data cells stay empty, as do those
            ' of the two inspector columns.
            swTable(0, colCnt) = ColumnTitles(5)
            swTable.SetColumnWidth(colCnt, 0.03, 0)
            colCnt += 1
        End If
        '***Reihe 7
        If chkOKNOK.Checked Then       'IO / NIO
            swTable(0, colCnt) = ColumnTitles(6)
            swTable.SetColumnWidth(colCnt, 0.02, 0)
            '***Werte für Reihe 7 definieren
            i1 = 1
            For Each row As DataGridViewRow In dgvDimensions.Rows
                If row.Cells("InUse").Value = True Then
                    ' Each checked row gets the same two-box text in the OK/NOK column.
                    swTable(i1, colCnt) = "[ ] / [ ]"
                    i1 += 1
                End If
            Next
            colCnt += 1
        End If
        '***Reihe 8
        If chkInspectorName.Checked Then      'Prüfer (Name)
            swTable(0, colCnt) = ColumnTitles(7)
            swTable.SetColumnWidth(colCnt, 0.03, 0)
            colCnt += 1
        End If
        '***Reihe 9
        If chkInspektorSign.Checked Then      'Prüfer (Unterschrift)
            swTable(0, colCnt) = ColumnTitles(8)
            swTable.SetColumnWidth(colCnt, 0.03, 0)
            colCnt += 1
        End If

        swActiveView.EnableGraphicsUpdate = True  'redraw
        frmWait.Close()
        Me.Show()
    End Sub

    Private Sub tabSection_Selecting(sender As Object, e As EventArgs) Handles tabSection.Selecting

        ' With unsaved changes and a selected index other than 0, the user is asked whether to
        ' continue. No selects the first tab and returns without hiding the preview; Yes falls
        ' through.
        If blnUnsavedChanges And tabSection.SelectedIndex <> 0 Then ' then, when coming not from first page..
            Dim I As DialogResult = MessageBox.Show(msgtext(5), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Select Case I
                Case DialogResult.Yes
                Case DialogResult.No      'Gehe zurück auf erste Seite
                    tabSection.SelectTab(0)
                    Exit Sub
            End Select
        End If
        'Close previewform
        PreviewForm.Hide()
    End Sub

    ''' <summary>
    ''' Saves a 1000 × 1000 px bitmap of a zone around the clicked feature and returns its path, or
    ''' "" when saving fails, which clears the picture box. The previous file is deleted first, and
    ''' afterwards the view zooms back to fit.
    ''' </summary>
    Private Function SaveBmpAndGetPath(sender As Object, e As DataGridViewCellEventArgs) As String
        'speichern des Bildes für die PictureBox
        Dim tmp As String = My.Application.Info.DirectoryPath
        If Dir(tmp & "\tmp", vbDirectory) = "" Then
            MkDir(tmp & "\tmp")
        End If
        tmp = tmp & "\tmp\" & Environ("Username") & "_preview.bmp"
        If FileIO.FileSystem.FileExists(tmp) Then
            My.Computer.FileSystem.DeleteFile(tmp)
        End If
        Dim PointLeftLower, PointRightUpper As Double

        'postion in meter
        ' Locator - point of origin of the measurement line
        PointLeftLower = dgvDimensions.Rows(e.RowIndex).Cells("XPos").Value
        PointRightUpper = dgvDimensions.Rows(e.RowIndex).Cells("YPos").Value

        Const offset As Double = 0.04             'link unterer Eckpunkt = Messlinie – Offset
        Const offset2 As Double = 0.05            'Rechtsoberer Eckpunkt = Messlinie + Offset
        ' The zoom box runs from X to X + 0.05 across and from Y - 0.04 to Y + 0.05 up, in meters.
        ' For a feature at (0.1, 0.2) that is the box from (0.1, 0.16) to (0.15, 0.25).
        swModelDoc.ViewZoomTo2(PointLeftLower - 0, PointRightUpper - offset, 0, PointLeftLower + offset2, PointRightUpper + offset2, 0)
        boolstatus = swModelDoc.SaveBMP(tmp, 1000, 1000)
        swModelDoc.ViewZoomtofit()
        If boolstatus Then
            'aktualisieren der PictureBox
            Return tmp
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Header clicks give row index -1 and are ignored; only clicks in the image column open the
    ''' preview.
    ''' </summary>
    Private Sub dgvDimensions_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDimensions.CellClick
        'catch wrong click
        If e.RowIndex >= 0 Then
            'find right column
            If e.ColumnIndex = dgvDimensions.Columns.Item("img").Index Then
                DefinePreviewForm()
                Dim PreviewPictureBox As PictureBox = PreviewForm.Controls.Item("pictureBox")
                PreviewPictureBox.ImageLocation = SaveBmpAndGetPath(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the preview at this form's right edge less 10 px. The echo from
    ''' PreviewForm_LocationChanged uses the same offset, so it sets an unchanged location and the
    ''' exchange stops there.
    ''' </summary>
    Private Sub frmInspectionDimensions_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        Dim PositionX As Integer = Me.Location.X
        Dim PositionY As Integer = Me.Location.Y

        PositionX += (Me.Size.Width - 10)
        PositionY += 0
        PreviewForm.Location = New Point(PositionX, PositionY)
    End Sub

    ''' <summary>
    ''' The reverse of the handler above: moving the preview drags this form along, using the same
    ''' 10 px offset.
    ''' </summary>
    Private Sub PreviewForm_LocationChanged(sender As Object, e As EventArgs) Handles PreviewForm.LocationChanged
        Dim PositionX As Integer = PreviewForm.Location.X
        Dim PositionY As Integer = PreviewForm.Location.Y

        PositionX -= (Me.Size.Width - 10)
        PositionY -= 0
        Me.Location = New Point(PositionX, PositionY)
    End Sub

    Private Sub PreviewForm_Closed(sender As Object, e As EventArgs) Handles PreviewForm.Closed
        ' The new instance takes over the WithEvents handlers, and DefinePreviewForm builds it
        ' again on the next image click.
        PreviewForm = New Form
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user runs the global close routine; closes started by code
        ' are left alone.
        If e.CloseReason = CloseReason.UserClosing Then
            Call GlobalCloseRoutine()
        End If
    End Sub

    Private Sub btnSetDestinationFolder_Click(sender As Object, e As EventArgs) Handles btnSetDestinationFolder.Click
        fbdOutputFolder.Description = msgtext(6)
        fbdOutputFolder.SelectedPath = GetCurrWorkingDir()
        If fbdOutputFolder.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim tmpPathName As String = fbdOutputFolder.SelectedPath
        ' Adds a trailing backslash, so that the export can join the folder and the file name
        ' directly.
        If tmpPathName <> vbNullString Then tmpPathName = tmpPathName & "\"
        txtOutputPath.Text = tmpPathName
    End Sub

    ''' <summary>
    ''' Exports the checked rows to a new Excel workbook. It checks the folder and name, asks before
    ''' overwriting an existing .xlsx file, and starts a hidden Excel instance. It then fills a
    ''' two-dimensional array with a header row plus one row per checked entry, writes the array in
    ''' one range assignment, applies formatting, headers and footers, saves, and then shows Excel
    ''' or quits it.
    ''' </summary>
    Private Sub btnCreateTableInExcel_Click(sender As Object, e As EventArgs) Handles btnCreateTableInExcel.Click
        If txtOutputPath.Text = vbNullString Then
            MsgBox(msgtext(7))
            Exit Sub
        End If
        If txtFileName.Text = vbNullString Then
            MsgBox(msgtext(8))
            Exit Sub
        End If
        'Check wether the file is exist . If so then ask user 
        If CreateObject("Scripting.FileSystemObject").FileExists((txtOutputPath.Text) & (txtFileName.Text) & ".xlsx") = True Then
            Dim Antwort = MsgBox(msgtext(9), vbQuestion + vbYesNo, "SWXHelper")
            Select Case Antwort
                Case vbYes

                Case vbNo
                    Exit Sub
            End Select
        End If
        'start watch
        Me.Hide()
        Dim waitForm As New frmWait
        waitForm.Show()
        'End watch


        '-------------------------------------------------------------------------
        '--------------------------- Variablen definieren ------------------------
        '------------------------------------------------------------------------
        Try
            ' If Excel cannot be started, an error message is shown and the global close routine
            ' runs.
            xlApp = New Microsoft.Office.Interop.Excel.Application
            xlApp.Visible = False
            xlApp.Workbooks.Add()
            xlApp.ScreenUpdating = False
            xlWorkbook = xlApp.ActiveWorkbook
            xlWorksheet = xlApp.ActiveSheet
        Catch Me_err As Exception
            MessageBox.Show(ReadFromLanguageFile(Me.Name, "*1420"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call GlobalCloseRoutine()
        End Try
        'Spalten zählen
        Dim maxColumn As Integer = 4                                                 'definiert, Minimum Colums is 4 ! 
        If chkMaximum.Checked = True Then maxColumn += 1
        If chkMinimum.Checked = True Then maxColumn += 1
        If chkActualDimension.Checked = True Then maxColumn += 1
        If chkOKNOK.Checked = True Then maxColumn += 1
        If chkInspectorName.Checked = True Then maxColumn += 1
        If chkInspektorSign.Checked = True Then maxColumn += 1

        'Zeilen zählen
        Dim maxRow As Integer = 0
        For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
            If dgvRow.Cells("InUse").Value = True Then maxRow += 1
        Next
        ' VB array bounds are inclusive, so this gives maxRow + 1 rows (the header included) by
        ' maxColumn columns. With 3 checked rows and 6 columns, that is a 4 × 6 array that fits
        ' A1:F4. Cells left unset stay empty in the sheet.
        Dim plotdata(maxRow, maxColumn - 1)
        Dim plotRow As Integer

        Dim Idx2PosLine As Integer = -1     'used to autofit the measure line

        '-------------------------------------------------------------------------
        '----------------------- Array gemäß maxColumn lead off -------------------------
        '-------------------------------------------------------------------------
        'Header
        plotdata(0, 0) = "#"
        plotRow = 1
        For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
            If dgvRow.Cells("InUse").Value = True Then
                plotdata(plotRow, 0) = dgvRow.Cells("NumberSign").Value
                plotRow += 1
            End If
        Next
        'Punkt-Nr.
        plotdata(0, 1) = ColumnTitles(0)                                                     'NUMMER:
        plotRow = 1
        For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
            If dgvRow.Cells("InUse").Value = True Then
                plotdata(plotRow, 1) = dgvRow.Cells("Number").Value
                plotRow += 1
            End If
        Next


        'Symbol
        plotdata(0, 2) = ColumnTitles(1)                                                     'SYMBOL:
        plotRow = 1
        For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
            If dgvRow.Cells("InUse").Value = True Then
                plotdata(plotRow, 2) = dgvRow.Cells("Type").Value
                plotRow += 1
            End If
        Next
        'Nennmaß
        plotdata(0, 3) = ColumnTitles(2)                                                     'NENNMAß:
        plotRow = 1
        For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
            If dgvRow.Cells("InUse").Value = True Then
                plotdata(plotRow, 3) = dgvRow.Cells("Nennmaß").Value
                plotRow += 1
            End If
        Next
        'Höchstmaß
        Dim colIndex As Integer = 4
        If chkMaximum.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(3)                                          'HÖCHSTMAß:
            plotRow = 1
            For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
                If dgvRow.Cells("InUse").Value = True Then
                    plotdata(plotRow, colIndex) = dgvRow.Cells("OberesAbmaß").Value
                    plotRow += 1
                End If
            Next
            colIndex += 1
        End If
        'Mindestmaß
        If chkMinimum.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(4)                                          'MINDESTMAß:
            plotRow = 1
            For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
                If dgvRow.Cells("InUse").Value = True Then
                    plotdata(plotRow, colIndex) = dgvRow.Cells("UnteresAbmaß").Value
                    plotRow += 1
                End If
            Next
            colIndex += 1
        End If
        'Istmaß
        If chkActualDimension.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(5)                                          'ISTMAß:
            ' Adds 1 to turn the 0-based array column into Excel's 1-based column index. If the
            ' actual-value column is array column 6, Excel column 7 is later set to width 20,
            ' because AutoFit would shrink the empty column.
            Idx2PosLine = colIndex + 1                               'measure line does not have to fitted
            colIndex += 1
        End If
        'I.O. / N.I.O.
        If chkOKNOK.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(6)                                          'I.O. / N.I.O.:
            plotRow = 1
            For Each dgvRow As DataGridViewRow In dgvDimensions.Rows
                If dgvRow.Cells("InUse").Value = True Then
                    plotdata(plotRow, colIndex) = "[ ] / [ ]"
                    plotRow += 1
                End If
            Next
            colIndex += 1
        End If
        'Prüfer (Name)
        If chkInspectorName.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(7)                                          'PRÜFER (NAME):
            colIndex += 1
        End If
        'Prüfer (Unterschrift)
        If chkInspektorSign.Checked = True Then
            plotdata(0, colIndex) = ColumnTitles(8)                                          'PRÜFER (UNTERSCHRIFT):
            colIndex += 1
        End If

        '-------------------------------------------------------------------------
        '------------------ Neues Tabellenblatt mit definierten Daten versehen ------------------------
        '-------------------------------------------------------------------------

        Try
        With xlApp.ActiveSheet
            'need much memory !!!
            .PageSetup.Orientation = 2
            ' Address with both flags False gives relative references such as "A1" and "F4", which
            ' are joined into "A1:F4". The whole array is written in one assignment instead of
            ' cell by cell.
            .Range(.Cells(1, 1).Address(RowAbsolute:=False, ColumnAbsolute:=False) & ":" &
            .Cells(maxRow + 1, maxColumn).Address(RowAbsolute:=False, ColumnAbsolute:=False)).value = plotdata

            For Each Column As Object In .UsedRange.Columns
                Column.EntireColumn.AutoFit
            Next
            'Are there measure lines?
            If Idx2PosLine <> -1 Then
                .Columns(Idx2PosLine).ColumnWidth = 20
            End If

            With .Range(.Cells(1, 1).Address(RowAbsolute:=False, ColumnAbsolute:=False) & ":" &
                .Cells(maxRow + 1, maxColumn).Address(RowAbsolute:=False, ColumnAbsolute:=False))
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .MergeCells = False
                ' Every row of the table gets a height of 25 points, header included.
                .RowHeight = 25

                'diagonal for xlDiagonalDown & xlDiagonalUp
                .Borders(frmInspectionDimensions.XlBordersIndex.xlDiagonalDown).LineStyle = frmInspectionDimensions.XlLineStyle.xlLineStyleNone
                .Borders(frmInspectionDimensions.XlBordersIndex.xlDiagonalUp).LineStyle = frmInspectionDimensions.XlLineStyle.xlLineStyleNone

                '_______________________________left edge
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeLeft).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeLeft).Weight = frmInspectionDimensions.XlBorderWeight.xlMedium
                '_______________________________upper edge
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeTop).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeTop).Weight = frmInspectionDimensions.XlBorderWeight.xlMedium
                '_______________________________lower edge
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeBottom).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeBottom).Weight = frmInspectionDimensions.XlBorderWeight.xlMedium
                '_______________________________right edge
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeRight).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlEdgeRight).Weight = frmInspectionDimensions.XlBorderWeight.xlMedium
                '_______________________________vertical line
                .Borders(frmInspectionDimensions.XlBordersIndex.xlInsideVertical).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlInsideVertical).Weight = frmInspectionDimensions.XlBorderWeight.xlThin
                '_______________________________horizontal line
                .Borders(frmInspectionDimensions.XlBordersIndex.xlInsideHorizontal).LineStyle = frmInspectionDimensions.XlLineStyle.xlContinuous
                .Borders(frmInspectionDimensions.XlBordersIndex.xlInsideHorizontal).Weight = frmInspectionDimensions.XlBorderWeight.xlThin
            End With
            Dim tmpDate As Date = Today
            With .PageSetup
                ' Excel header codes: &B turns bold on, &"Calibri" sets the font and &16 the size.
                ' The date uses the invariant culture, so it is always day/month/year with
                ' slashes.
                .LeftHeader = "&B&""Calibri""&16" & msgtext(11)
                .CenterHeader = "&B&""Calibri""&16" & msgtext(12) & " " & txtFileName.Text
                .RightHeader = "&B&""Calibri""&16" & msgtext(13) & " " & tmpDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' In the footers, &Z&F gives the workbook path and file name, and &P and &N give
                ' the page number and the page count.
                .LeftFooter = "&Z&F"
                .CenterFooter = ""
                .RightFooter = msgtext(14) & " " & "&P " & msgtext(15) & " " & "&N"
            End With
        End With

        '-------------------------------------------------------------------------
        '-------------------------------------------------------------------------
        '--------------------------- Tabellenblatt lead off und Plotdaten anzeigen ------------------------
        '-------------------------------------------------------------------------
        xlApp.ActiveWindow.View = Microsoft.Office.Interop.Excel.XlWindowView.xlPageLayoutView
        ' Turning alerts off stops Excel's own overwrite prompt, since the user has already
        ' confirmed the overwrite above.
        xlApp.DisplayAlerts = False

        Try
            xlWorkbook.SaveAs(txtOutputPath.Text & txtFileName.Text) 'SaveAs in PathDirectory.txtOutputPath_XLSX
            'close watch
            MessageBox.Show(msgtext(16), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            waitForm.Close()
            Me.Activate()
            Me.Show()
            'End watch
            If chkShowTableAfterGenerate.Checked Then
                xlApp.ScreenUpdating = True
                xlApp.Visible = True
            Else
                xlApp.ScreenUpdating = True
                xlApp.Quit()
            End If
        Catch
            'close watch
            waitForm.Close()
            MessageBox.Show(msgtext(17), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            xlApp.Quit()
            Me.Activate()
            Me.Show()
            'End watch
        End Try
        Finally
            ' The COM references are handed to ReleaseExcelObject in order sheet, workbook,
            ' application, whichever path the export took.
            ReleaseExcelObject(xlWorksheet)
            ReleaseExcelObject(xlWorkbook)
            ReleaseExcelObject(xlApp)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the settings, opens frmDrawing modally and disposes this form only after that dialog
    ''' closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Call SaveUserSettings(Me, Me.Name)
        Dim frm1 As New frmDrawing
        frm1.ShowDialog()
        Me.Dispose()
    End Sub
End Class
End Namespace
