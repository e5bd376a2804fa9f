' Shows a chosen BOM table of the open drawing in a grid and colors green each row whose
' components appear in a drawing view. On load, a BackgroundWorker gathers "model|configuration"
' keys from every view into MyPartArrayList while the combo box is filled with BOM table names.
' Picking a BOM loads it into the grid and runs the comparison. When the worker finishes it runs
' the comparison again if a BOM is already selected, so the marking happens whichever of the two
' finishes last.
Option Compare Text

Public Class frmIsDrawn

    ''' <summary>
    ''' Set from swModelDoc on load; every SolidWorks call in this form goes through it.
    ''' </summary>
    Dim swDraw As SolidWorks.Interop.sldworks.DrawingDoc
    Dim swRootDrawComp As SolidWorks.Interop.sldworks.DrawingComponent
    Dim swComp As SolidWorks.Interop.sldworks.Component2
    ''' <summary>
    ''' Stays Nothing until the worker has collected every view, and CompareDrawingAndBOM uses that
    ''' as its "not ready" guard.
    ''' </summary>
    Dim MyPartArrayList As List(Of String)
    ''' <summary>
    ''' Only indices 0 to 2 are filled: 0 is the progress label, 1 the wrong-feature error, 2 the
    ''' cancel message.
    ''' </summary>
    Dim msgtext(99) As String 'Nachrichtentext

    Private Sub SetFormLanguage()
        '-------------------------------------------------------------------------------
        'Diese Sub setzt alle Sprachvariablen, für das Current Form anhand des
        'Language Files, d.h. im Klartext wie die Leseleiste, Drop Down Items...
        '-------------------------------------------------------------------------------
        'Kopiere den Wert aus dem Language File (Spalte 2) in Objekt (Spalte 1)
        gbBOM.Text = ReadFromLanguageFile(Me.Name, "*4200")
        lblBOM.Text = ReadFromLanguageFile(Me.Name, "*4201")
        gbViewOptions.Text = ReadFromLanguageFile(Me.Name, "*4202")
        rbCells.Text = ReadFromLanguageFile(Me.Name, "*4203")
        rbFill.Text = ReadFromLanguageFile(Me.Name, "*4204")
        txtLegende.Text = ReadFromLanguageFile(Me.Name, "*4205")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*4206")
        'Message Texte
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*4207")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*4208")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*4209")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*4210")
    End Sub

    Private Sub frmIsDrawn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form name is passed to AnalyticDataSender, and IsBackground keeps this thread from
        ' holding the process open on exit.
        Dim DataSenderInBackground As New Threading.Thread(AddressOf AnalyticDataSender)
        'Starte Thread
        DataSenderInBackground.IsBackground = True
        DataSenderInBackground.Start(Me.Name)
        'Set Form Language
        SetFormLanguage()
        'Aufbau:
        'Lese Eigenschaften des modells -> Liste mit den Bestückten Komponenten erstellen
        'Markiere in der Liste,mit der Drawing die angezeigten Komponenten
        'Anzeige mit grüner Unterlegung und als gefunden.

        swDraw = swModelDoc

        'Auto fit Zellen

        dgvBOM.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        dgvBOM.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        ' Started before the combo box is filled, because adding items selects nothing and so
        ' cannot trigger a comparison yet.
        bgwLoadDrawingInfos.RunWorkerAsync()

        'Gib alle nutzbaren BOMs aus.
        For Each b In GetListOfBOMTables()
            cmbBOM.Items.Add(b)
        Next
    End Sub

    Private Sub cmbBOM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBOM.SelectedIndexChanged
        Dim frmWaitBomTableMessage As New frmWait
        frmWaitBomTableMessage.Show()
        ' The grid is hidden while it is rebuilt and recolored, with the wait form shown
        ' meanwhile.
        dgvBOM.Visible = False
        ' Setting a new DataSource rebuilds the rows and drops earlier green marks, so the
        ' comparison must run again right after.
        dgvBOM.DataSource = BOMasDT(swDraw, cmbBOM.Text)
        CompareDrawingAndBOM()
        dgvBOM.Visible = True
        frmWaitBomTableMessage.Close()
        Me.Activate()
    End Sub

    Private Sub GetAllNamesOfDrawnParts()
        'Idee: erstelle aus FUllPath + Konfiguration einen String der für beide Seiten des Abgleichs herhalten kann.
        'Suche die Komponenten der Stückliste als String.

        Dim MyPartList As New List(Of String)
        Dim vView As Object
        Dim vDrViews As Object
        Dim i As Integer
        Dim j As Integer

        'suche alle Ansichten
        vDrViews = swDraw.GetViews

        'Laden der Bestandteile der Ansichten 
        'Ansichtenarray: 
        '1. Feld Blattname
        '2. Dokumentname
        'Füllpfad bis zur Datei (kann relativ sein -> also auch nur Dateiname)

        For i = LBound(vDrViews) To UBound(vDrViews)
            bgwLoadDrawingInfos.ReportProgress(CInt(100 * i / Math.Max(UBound(vDrViews), 1)), msgtext(0))
            vView = vDrViews(i)
            ' j starts at 1, so element 0 of each sheet's array is skipped and only its views are
            ' read.
            For j = 1 To UBound(vView)

                Dim MyString As String

                'Stelle die Infos zusammen.
                MyString = vView(j).GetReferencedModelName & "|" & vView(j).ReferencedConfiguration
                ' Duplicates are skipped, so a model shown in several views is listed once.
                If MyPartList.Contains(MyString) = False Then
                    MyPartList.Add(MyString)
                End If
            Next
        Next

        bgwLoadDrawingInfos.ReportProgress(100, "Lade Daten")

        'setze Schutzvariable als Information für eine bereits vorhandene Ausprägung.
        MyPartArrayList = MyPartList
    End Sub

    Private Sub CompareDrawingAndBOM()
        Dim swFeat As SolidWorks.Interop.sldworks.Feature
        Dim swSpecificFeature As SolidWorks.Interop.sldworks.IBomFeature
        Dim swBOMTableAnnotation As SolidWorks.Interop.sldworks.BomTableAnnotation
        Dim BOMTableCount As Integer, i As Object, j As Integer, k As Integer
        Dim Components As Object = Nothing
        Dim MyString As String
        Dim FoundInList As Boolean

        ' When the worker is not done yet, this exits quietly; RunWorkerCompleted calls back in
        ' later.
        If MyPartArrayList Is Nothing Then Exit Sub

        swFeat = swDraw.FeatureByName(cmbBOM.Text)

        ' Option Compare Text makes this type-name check case-insensitive.
        If swFeat.GetTypeName <> "BomFeat" Then
            MessageBox.Show(msgtext(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        swSpecificFeature = swFeat.IGetSpecificFeature
        BOMTableCount = swSpecificFeature.GetTableAnnotationCount
        swBOMTableAnnotation = swSpecificFeature.IGetTableAnnotations(BOMTableCount)

        'wohl unsicher, ob nur eine Gibt es eine BOM
        dgvBOM.SuspendLayout()
        ' Table row i colors grid row i, so BOMasDT must produce one grid row per table row in the
        ' same order.
        For i = 0 To swBOMTableAnnotation.RowCount - 1
            Components = swBOMTableAnnotation.GetComponents(i)
            If Not Components Is Nothing Then
                For j = 0 To UBound(Components)
                    swComp = Components(j)
                    If Not swComp Is Nothing Then
                        MyString = swComp.GetPathName & "|" & swComp.ReferencedConfiguration
                        FoundInList = MyPartArrayList.Contains(MyString)
                        ' A row turns green as soon as any one of its components matches; later
                        ' matches just repaint the same cells.
                        If FoundInList = True Then
                            'Markiere davon alle Felder in der Tabelle grün
                            For k = 0 To dgvBOM.Columns.Count - 1
                                dgvBOM.Rows(i).Cells(k).Style.BackColor = Color.LightGreen
                            Next
                        End If
                    End If
                Next
            End If
        Next
        dgvBOM.ResumeLayout()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()
    End Sub

    Private Sub rbCells_CheckedChanged(sender As Object, e As EventArgs) Handles rbCells.CheckedChanged
        If rbCells.Checked = True Then
            ' Checked sizes columns to their content; otherwise the columns share the grid width.
            dgvBOM.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Else
            dgvBOM.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
    End Sub

    Private Sub bgwLoadDrawingInfos_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwLoadDrawingInfos.DoWork
        GetAllNamesOfDrawnParts()
    End Sub

    Private Sub bgwLoadDrawingInfos_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwLoadDrawingInfos.ProgressChanged
        ' Called for every progress report, so the load screen appears on the first one and is
        ' only updated after that.
        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = e.UserState
        ' Negative values are shown as 0 because the progress bar rejects values below its
        ' minimum.
        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub


    Private Sub bgwLoadDrawingInfos_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwLoadDrawingInfos.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show(msgtext(2))
        End If
        ' The load screen is closed on success, error and cancel alike.
        frmLoadScreen.Close()
        ' Covers a BOM chosen while the views were still loading, when the earlier comparison
        ' exited at the guard.
        If MyPartArrayList IsNot Nothing AndAlso cmbBOM.SelectedIndex >= 0 Then
            CompareDrawingAndBOM()
        End If
    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        ' The menu form is shown modally, and this form is disposed only after that menu closes.
        Me.Hide()
        Dim frmBackToMenu As New frmDrawing
        frmBackToMenu.ShowDialog()
        Me.Dispose()
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The global close routine runs only when the user closes the window, not on other close
        ' reasons.
        If e.CloseReason = CloseReason.UserClosing Then
            '-------------------------------------------------------------------------------
            'END ROUTINE
            '-------------------------------------------------------------------------------
            GlobalCloseRoutine()
        End If
    End Sub

End Class
