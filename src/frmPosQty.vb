' Lets the user pick a bill-of-materials table in the active drawing, then stamps each sheet with
' a note giving the item number and quantity of the model in that sheet's first drawing view, or
' removes those notes. SetPosAndQty and DeleteNotes run on BackgroundWorker threads started by the
' two buttons. They report progress to frmLoadScreen and reach form controls only through Invoke,
' and the Completed handlers re-enable the form or close the tool. Item numbers and quantities
' travel from BOM rows to the sheets as temporary custom properties written into each component's
' model configuration, read back from the view's referenced model, then deleted. Notes carry the
' annotation name PQ-SWXHelper so later runs can find and delete them. Option Compare Text makes
' string comparisons here, such as the BOM type and name match, case-insensitive.
Option Compare Text

Imports SolidWorks.Interop.sldworks

Public Class frmPosQty
    Dim swFeat As Feature
    Dim swBomFeat As BomFeature
    Dim vTableArr As Object
    Dim swTable As TableAnnotation
    Dim swBOMTableAnn As BomTableAnnotation
    Dim Annotation As Annotation
    Dim DrawingDoc As DrawingDoc
    Dim lRetVal As Long
    Dim swNote As Note
    Dim swView As Object
    Dim view As Object
    Private ModelDocFromDrawingView As ModelDoc2
    Private ConfigNameFromDrawingView As String
    Dim blnBOMexist As Boolean
    ''' <summary>
    ''' i and j are class-level loop counters shared by both worker methods; the sheet loops and the
    ''' inner component loops all reuse i.
    ''' </summary>
    Dim i As Long
    Dim j As Long
    Dim lngResult As Long
    Dim PosColumn As Long
    Dim QtyColumn As Long
    Dim PrtColumn As Long
    Dim strPos As String
    Dim strQty As String
    Dim vPtArr As Object
    Dim swComp As Component2
    Dim pt As Object
    Dim SheetCount As Integer
    Dim SheetNames As Object
    Dim SheetProp As Object
    Dim blnStarter As Boolean
    Dim blnNoteFound As Boolean
    Dim boolstatus As Boolean
    Dim XPos As Double
    Dim YPos As Double
    Private swCustPropMgr As CustomPropertyManager
    Private swRefModel As ModelDoc2
    ''' <summary>
    ''' Only slots 0 to 5 are filled, by SetFormLanguage; they feed message boxes and progress
    ''' captions.
    ''' </summary>
    Dim msgtext(99) As String


#Region "Form settings"
    ''' <summary>
    ''' Must run before either worker starts, since msgtext entries are read later as message and
    ''' progress text.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblA4Hoch.Text = ReadFromLanguageFile(Me.Name, "*2500")
        lblA4Quer.Text = ReadFromLanguageFile(Me.Name, "*2501")
        cmdDeleteNotes.Text = ReadFromLanguageFile(Me.Name, "*2502")
        cmdSetPosAndQty.Text = ReadFromLanguageFile(Me.Name, "*2503")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*2504")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*2505")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*2506")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*2507")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*2508")
        msgtext(4) = ReadFromLanguageFile(Me.Name, "*2509")
        lblTutorial.Text = ReadFromLanguageFile(Me.Name, "*2510")
        gbStueckliste.Text = ReadFromLanguageFile(Me.Name, "*2511")
        gbPosition.Text = ReadFromLanguageFile(Me.Name, "*2512")
        lblAQuer.Text = ReadFromLanguageFile(Me.Name, "*2513")
        lblAHoch.Text = ReadFromLanguageFile(Me.Name, "*2514")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*2515")
        msgtext(5) = ReadFromLanguageFile(Me.Name, "*2516")
    End Sub
#End Region

    'Löscht alle vorhandenen Pos/Qty-Notizen
    Private Sub DeleteNotes()
        'übernimmt Anzahl der Zeichnungsblätter
        SheetCount = swModelDoc.GetSheetCount()
        SheetNames = swModelDoc.GetSheetNames

        'Name des aktuellen Sheets
        Dim strCurrentSheet As String = swModelDoc.GetCurrentSheet.GetName

        'Ansichtaktualisierung deaktivieren
        swView = swModelDoc.ActiveView
        swView.EnableGraphicsUpdate = False

        For i = 0 To SheetCount - 1 'Anzahl Zeichnungsblätter ermitteln
            ' Integer division is not used, so with 4 sheets i = 2 gives 100*2/4 - 1 = 49; i = 0
            ' gives -1, which the progress handler maps to 0%.
            bgwDeleteNotes.ReportProgress(((100 * i) / SheetCount) - 1, msgtext(3))

            swModelDoc.ActivateSheet(SheetNames(i))     'Alle Sheets durchlaufen
            Dim swSheet As Sheet
            swSheet = swModelDoc.GetCurrentSheet
            blnNoteFound = False

            view = swModelDoc.GetFirstView()            'Ansichten übernehmen
            Dim CurrentSheetName As String
            CurrentSheetName = swModelDoc.GetCurrentSheet.GetName
            ' The name matches the one set in SetPosAndQty; SelectByID2 returns False when the
            ' sheet has no such note, and the sheet is skipped.
            If swModelDoc.Extension.SelectByID2("PQ-SWXHelper" & "@" & CurrentSheetName, "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
                swModelDoc.DeleteSelection(True)
            End If
        Next

        ' Returns the user to the sheet that was active before the loop switched sheets.
        swModelDoc.ActivateSheet(strCurrentSheet)

        swView.EnableGraphicsUpdate = True
        ' DeleteNotes runs on the worker thread, so the form call is marshalled to the UI thread.
        Invoke(Sub() Me.Show())

        On Error GoTo 0

    End Sub
    Private Sub cmdDeleteNotes_Click(sender As Object, e As EventArgs) Handles cmdDeleteNotes.Click
        Me.Enabled = False
        ' The form stays disabled until bgwDeleteNotes_RunWorkerCompleted runs.
        bgwDeleteNotes.RunWorkerAsync()
    End Sub


    'Setzt Positionsnummern und Mengen in Annotationen
    Private Sub SetPosAndQty()
        DrawingDoc = swModelDoc

        vTableArr = Nothing
        swTable = Nothing
        blnBOMexist = False
        swFeat = DrawingDoc.FirstFeature
        Dim BomName As String

        ' The combo box belongs to the UI thread, so its text is read through Invoke.
        Invoke(Sub() BomName = cboBOMList.Text)
        ' The loop does not stop on a match, so if several BOM features share the name the last
        ' one wins; only its first table annotation is used.
        Do While (Not swFeat Is Nothing)
            If "BomFeat" = swFeat.GetTypeName And swFeat.Name = BomName Then
                blnBOMexist = True
                swBomFeat = swFeat.GetSpecificFeature2
                vTableArr = swBomFeat.GetTableAnnotations

                swTable = vTableArr(0)

            End If
            swFeat = swFeat.GetNextFeature
        Loop

        ' With no matching BOM, swTable stays Nothing and nothing in the drawing or models is
        ' changed.
        If blnBOMexist = False Then
            MsgBox(msgtext(1) & vbNewLine & msgtext(2))
            Exit Sub
        End If

        swBOMTableAnn = CType(swTable, BomTableAnnotation)

        ' A column type not present leaves its index at the value from an earlier run, 0 at first.
        For i = 0 To swTable.ColumnCount - 1
            If swBOMTableAnn.GetColumnType(i) = 201 Then ' Part Number
                PrtColumn = i
            End If
            If swBOMTableAnn.GetColumnType(i) = 202 Then ' Item Number
                PosColumn = i
            End If
            If swBOMTableAnn.GetColumnType(i) = 203 Then ' quantity
                QtyColumn = i
            End If
        Next

        For j = 0 To swTable.RowCount - 1

            bgwSetPosAndQty.ReportProgress(((100 * j) / swTable.RowCount) - 1, msgtext(4))

            ' Rows with no components give Nothing and are skipped.
            vPtArr = swBOMTableAnn.GetComponents(j)

            If Not vPtArr Is Nothing Then
                For i = 0 To UBound(vPtArr)
                    pt = vPtArr(i)
                    swComp = pt
                    If swComp IsNot Nothing Then
                        swComp.SetSuppression(2)

                        swRefModel = swComp.GetModelDoc

                        ' Properties are scoped to the component's referenced configuration, so
                        ' one part used in two configurations carries separate values; swTable(j,
                        ' column) supplies the cell text.
                        swCustPropMgr = swRefModel.Extension.CustomPropertyManager(swComp.ReferencedConfiguration)
                        lRetVal = swCustPropMgr.Add3("<SWXHelper>Pos", 30, swTable(j, PosColumn), 1)
                        lRetVal = swCustPropMgr.Add3("<SWXHelper>Qty", 30, swTable(j, QtyColumn), 1)
                    End If
                Next
            End If
        Next

        ' Re-reads the active document before the sheet pass.
        swModelDoc = swApp.ActiveDoc
        SheetCount = swModelDoc.GetSheetCount()
        SheetNames = swModelDoc.GetSheetNames

        'Name des aktuellen Sheets
        Dim strCurrentSheet As String = swModelDoc.GetCurrentSheet.GetName


        'Ansichtaktualisierung deaktivieren
        swView = swModelDoc.ActiveView
        swView.EnableGraphicsUpdate = False

        For i = 0 To SheetCount - 1 'Anzahl Zeichnungsblätter ermitteln
            bgwSetPosAndQty.ReportProgress(((100 * i) / SheetCount) - 1, msgtext(0))
            swModelDoc.ActivateSheet(SheetNames(i))     'Alle Sheets durchlaufen
            Dim swSheet As Sheet
            swSheet = swModelDoc.GetCurrentSheet
            blnNoteFound = False

            swModelDoc = swApp.ActiveDoc
            ' XPosYPos reads text boxes, so it runs on the UI thread via Invoke after SheetProp is
            ' set.
            SheetProp = swSheet.GetProperties
            Invoke(Sub() XPosYPos())

            view = swModelDoc.GetFirstView()            'Ansichten übernehmen
            Dim CurrentSheetName As String
            CurrentSheetName = swModelDoc.GetCurrentSheet.GetName

            ' Removing the old note first keeps repeated runs from stacking notes on a sheet.
            If swModelDoc.Extension.SelectByID2("PQ-SWXHelper" & "@" & CurrentSheetName, "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
                swModelDoc.DeleteSelection(True)
            End If


            ' GetFirstView returns the sheet itself, so the second call yields the first real
            ' drawing view; later views on the sheet are not considered.
            view = swModelDoc.GetFirstView() 'Ersten View überspringen
            view = view.GetNextView 'Ersten View überspringen


            If view IsNot Nothing Then

                ConfigNameFromDrawingView = view.ReferencedConfiguration
                ModelDocFromDrawingView = view.ReferencedDocument

                If Not IsNothing(ModelDocFromDrawingView) Then

                    ' These are the properties written in the row loop above; an empty strPos
                    ' means the model was in no BOM row, and no note is placed.
                    strPos = ModelDocFromDrawingView.CustomInfo2(ConfigNameFromDrawingView, "<SWXHelper>Pos")
                    strQty = ModelDocFromDrawingView.CustomInfo2(ConfigNameFromDrawingView, "<SWXHelper>Qty")

                    If strPos <> "" Then

                        swModelDoc.ClearSelection2(True)
                        ' EditSheet leaves view editing, and selecting the sheet at XPos, YPos
                        ' gives the point where InsertNote places the note.
                        swModelDoc.EditSheet()
                        swModelDoc.SelectByID(CurrentSheetName, "SHEET", XPos, YPos, 0)

                        ' For strPos "3" and strQty "2" the note reads "Pos: 3 / Qty: 2x".
                        swNote = swModelDoc.InsertNote("Pos: " & strPos & " / Qty: " & strQty & "x")
                        If Not swNote Is Nothing Then
                            swNote.Angle = 0
                            swNote.SetBalloon(4, 0)
                            ' This name is what SelectByID2 looks for when deleting notes.
                            swNote.GetAnnotation.SetName("PQ-SWXHelper")
                        End If

                    End If

                End If

            End If


        Next

        swModelDoc.ActivateSheet(strCurrentSheet)
        ' Rebuild so the new notes show before graphics updating is switched back on.
        swModelDoc.ForceRebuild3(True)

        swView.EnableGraphicsUpdate = True

        ' Cleanup must follow the note pass, since CustomInfo2 reads these properties; afterwards
        ' the models no longer carry them.
        For j = 0 To swTable.RowCount - 1
            vPtArr = swBOMTableAnn.GetComponents(j)

            If Not vPtArr Is Nothing Then
                For i = 0 To UBound(vPtArr)
                    pt = vPtArr(i)
                    swComp = pt
                    If (swComp IsNot Nothing) Then
                        swRefModel = swComp.GetModelDoc
                        swCustPropMgr = swRefModel.Extension.CustomPropertyManager(swComp.ReferencedConfiguration)
                        lRetVal = swCustPropMgr.Delete2("<SWXHelper>Pos")
                        lRetVal = swCustPropMgr.Delete2("<SWXHelper>Qty")
                    End If
                Next
            End If
        Next


    End Sub
    Private Sub cmdSetPosAndQty_Click(sender As Object, e As EventArgs) Handles cmdSetPosAndQty.Click
        Me.Enabled = False
        bgwSetPosAndQty.RunWorkerAsync()

    End Sub
    Private Sub frmPosQty_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Nutzeranzahl erhöhen
        Dim UserCount As New Threading.Thread(AddressOf AnalyticDataSender)
        ' A background thread does not keep the process alive when the tool exits.
        UserCount.IsBackground = True
        UserCount.Start(Me.Name)


        SetFormLanguage()

        Dim strBillOfMaterials() As String 'Array für alle Stücklisten
        Dim strBom As String

        strBillOfMaterials = GetListOfBOMTables()

        For Each strBom In strBillOfMaterials
            cboBOMList.Items.Add(strBom)
        Next

        ' Defaults are in thousandths of a metre, one pair per XPosYPos case; ReadUserSettings
        ' runs afterwards, so saved values override them.
        txtXPos0.Value = 200
        txtYPos0.Value = 90

        txtXPos1.Value = 100
        txtYPos1.Value = 90

        txtXPos2.Value = 330
        txtYPos2.Value = 90

        txtXPos3.Value = 459
        txtYPos3.Value = 90

        txtXPos4.Value = 764
        txtYPos4.Value = 90

        txtXPos5.Value = 1018
        txtYPos5.Value = 90

        txtXPos6.Value = 200
        txtYPos6.Value = 90

        txtXPos7.Value = 100
        txtYPos7.Value = 90

        txtXPos8.Value = 320
        txtYPos8.Value = 90

        txtXPos9.Value = 490
        txtYPos9.Value = 90

        txtXPos10.Value = 740
        txtYPos10.Value = 90

        txtXPos11.Value = 1090
        txtYPos11.Value = 90

        txtXPos12.Value = 1000
        txtYPos12.Value = 90

        ReadUserSettings(Me, Me.Name)

    End Sub


    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        ' Settings are saved before GlobalCloseRoutine shuts everything down.
        Me.Hide()

        'Layout Save
        SaveUserSettings(Me, Me.Name)

        'Close All Properties of the SWXHelper
        GlobalCloseRoutine()
    End Sub

    'Backgroundworker Delete Notes
    Private Sub bgwDeleteNotes_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwDeleteNotes.DoWork
        DeleteNotes()
    End Sub

    Private Sub bgwDeleteNotes_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwDeleteNotes.ProgressChanged
        frmLoadScreen.Show()

        frmLoadScreen.lblProcessType.Text = e.UserState
        ' The first progress step is -1, so negative values are shown as 0.
        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"

        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If

    End Sub

    Private Sub bgwDeleteNotes_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDeleteNotes.RunWorkerCompleted
        ' An exception thrown in DeleteNotes arrives here as e.Error, and the tool is closed
        ' rather than re-enabled.
        If (e.Error IsNot Nothing) Then
            MessageBox.Show(e.Error.Message)
            GlobalCloseRoutine()
        ElseIf e.Cancelled Then
            MessageBox.Show(msgtext(5))
            GlobalCloseRoutine()
        Else
            Me.Enabled = True
        End If

        frmLoadScreen.Close()
    End Sub

    'Backgroundworker Get Pos and Qty
    Private Sub bgwSetPosAndQty_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwSetPosAndQty.DoWork
        SetPosAndQty()
    End Sub

    Private Sub bgwSetPosAndQty_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSetPosAndQty.ProgressChanged
        frmLoadScreen.Show()

        frmLoadScreen.lblProcessType.Text = e.UserState
        ' Same clamping as for deleting notes, since the first row and sheet steps report -1.
        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0% complete."

        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"

        End If
    End Sub

    Private Sub bgwSetPosAndQty_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSetPosAndQty.RunWorkerCompleted
        ' Exceptions from SetPosAndQty surface here, for example when a BOM component's model
        ' cannot be loaded.
        If (e.Error IsNot Nothing) Then
            MessageBox.Show(e.Error.Message)
            GlobalCloseRoutine()
        ElseIf e.Cancelled Then
            MessageBox.Show(msgtext(5))
            GlobalCloseRoutine()
        Else
            Me.Enabled = True
        End If

        frmLoadScreen.Close()
    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        SaveUserSettings(Me, Me.Name)

        Dim frmDrawing As New frmDrawing

        ' ShowDialog blocks until the menu form closes, and only then is this form disposed.
        frmDrawing.ShowDialog()

        Me.Dispose()
        Exit Sub
    End Sub

    'Close SW if Form gets closed
    Private Sub Form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user-initiated close shuts the tool down; other close reasons leave it running.
        If e.CloseReason = CloseReason.UserClosing Then GlobalCloseRoutine()
    End Sub
    Private Sub XPosYPos()
        ' SheetProp(0) is the first entry of the sheet's property array; a value outside 0 to 12
        ' leaves XPos and YPos as set for the previous sheet, or 0 at first.
        Select Case SheetProp(0)
            Case 0
                ' The API works in metres, so a text box value of 200 becomes 0.2.
                XPos = txtXPos0.Text / 1000
                YPos = txtYPos0.Text / 1000
            Case 1
                XPos = txtXPos1.Text / 1000
                YPos = txtYPos1.Text / 1000
            Case 2
                XPos = txtXPos2.Text / 1000
                YPos = txtYPos2.Text / 1000
            Case 3
                XPos = txtXPos3.Text / 1000
                YPos = txtYPos3.Text / 1000
            Case 4
                XPos = txtXPos4.Text / 1000
                YPos = txtYPos4.Text / 1000
            Case 5
                XPos = txtXPos5.Text / 1000
                YPos = txtYPos5.Text / 1000
            Case 6
                XPos = txtXPos6.Text / 1000
                YPos = txtYPos6.Text / 1000
            Case 7
                XPos = txtXPos7.Text / 1000
                YPos = txtYPos7.Text / 1000
            Case 8
                XPos = txtXPos8.Text / 1000
                YPos = txtYPos8.Text / 1000
            Case 9
                XPos = txtXPos9.Text / 1000
                YPos = txtYPos9.Text / 1000
            Case 10
                XPos = txtXPos10.Text / 1000
                YPos = txtYPos10.Text / 1000
            Case 11
                XPos = txtXPos11.Text / 1000
                YPos = txtYPos11.Text / 1000
            Case 12
                XPos = txtXPos12.Text / 1000
                YPos = txtYPos12.Text / 1000
        End Select
    End Sub
End Class
