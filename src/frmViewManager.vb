' Batch-edits the views of the active SolidWorks drawing held in swModelDoc, one button per task:
' deleting dangling annotations, adding or removing scale notes, toggling fastener exclusion,
' switching view quality, hiding or showing off-sheet views, linking views to a BOM and
' renumbering view names. Most handlers share one shape: start a background thread for
' AnalyticDataSender with a tag, disable the form and show frmWait, walk the chain from
' GetFirstView through GetNextView, then close the wait form and re-enable and reactivate this
' window. Linking every sheet to a BOM instead runs on the bgwConnectAllViews worker, which
' reports to frmLoadScreen and ends in GlobalCloseRoutine. Both link buttons need a BOM picked
' from the list that btnLoadBOM fills, and the texts in msgtext exist only after SetFormLanguage
' has run on load. Option Compare Text makes string comparisons with = and <> ignore case.
Option Compare Text

Imports SldWorks = SolidWorks.Interop.sldworks

Public Class frmViewManager
    ''' <summary>
    ''' Localized message texts; SetFormLanguage fills only indexes 0 to 2: 0 when no BOM is
    ''' selected, 1 as the progress caption and 2 as the confirmation before linking every sheet.
    ''' </summary>
    Dim msgtext(99) As String

    ''' <summary>
    ''' Works one view at a time: dangling annotations are selected with append on so they build up
    ''' in the selection, then the whole selection is deleted before the next view.
    ''' </summary>
    Private Sub btnDeleteDangling_Click(sender As Object, e As EventArgs) Handles btnDeleteDangling.Click
        ' Logs the button use on its own background thread so the tag is sent without holding up
        ' the UI; most handlers below open the same way.
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "DeleteDangling")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView, swActiveView
        Dim swSelMgr As SldWorks.SelectionMgr = CType(swModelDoc.SelectionManager, SldWorks.SelectionMgr)
        Dim swSelData As SldWorks.SelectData = swSelMgr.CreateSelectData

        ' Starting from an empty selection matters because DeleteSelection removes everything
        ' selected, not only the dangling annotations.
        swModelDoc.ClearSelection2(True)
        swActiveView = swModelDoc.ActiveView
        ' Redraws are switched off for the loop and back on at the end, so the view is not redrawn
        ' after each selection and deletion.
        swActiveView.EnableGraphicsUpdate = False

        swView = swModelDoc.GetFirstView()
        Do Until swView Is Nothing
            Dim swAnnotation As SldWorks.Annotation = swView.GetFirstAnnotation3

            Do Until swAnnotation Is Nothing
                If swAnnotation.IsDangling Then
                    swAnnotation.Select3(True, swSelData)
                End If

                swAnnotation = swAnnotation.GetNext3
                If swAnnotation Is Nothing Then Exit Do
            Loop

            ' Deletes only when this view added something to the selection.
            If swSelMgr.GetSelectedObjectCount > 0 Then
                Call swModelDoc.DeleteSelection(False)
            End If
            swView = swView.GetNextView
        Loop

        swActiveView.EnableGraphicsUpdate = True

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' For each view after the sheet, compares its scale with the sheet scale: matching views may
    ''' be switched to the sheet scale and lose their helper note, while differing views get a new
    ''' centered note below their outline that shows the view scale.
    ''' </summary>
    Private Sub btnSetScaleNote_Click(sender As Object, e As EventArgs) Handles btnSetScaleNote.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "SetScaleNote")

        Enabled = False
        Dim swView As SldWorks.View
        Dim swActiveView
        Dim swAnno As SldWorks.Annotation
        Dim viewScale, swOutline
        Dim tmpString As String
        Dim formWait As New frmWait
        formWait.Show()

        swModelDoc.ClearSelection2(True)
        swActiveView = swModelDoc.ActiveView
        swActiveView.EnableGraphicsUpdate = False
        ' Indexes 2 and 3 of the current sheet's properties are compared below with the view's
        ' ScaleRatio pair, element by element, so a sheet at 1:2 and a view at 2:4 count as
        ' different.
        Dim sheetProps = CType(CType(swApp.ActiveDoc, SldWorks.DrawingDoc).GetCurrentSheet, SldWorks.Sheet).GetProperties

        swView = swModelDoc.GetFirstView()
        ' Skips the first entry of the chain, which SolidWorks uses for the sheet itself rather
        ' than a model view.
        swView = swView.GetNextView
        Do Until swView Is Nothing
            viewScale = swView.ScaleRatio
            If sheetProps(2) = viewScale(0) And sheetProps(3) = viewScale(1) Then
                ' Views that take their scale from a parent view are left as they are.
                If chkScaleNotesUseSheetScale.Checked = True And swView.UseParentScale <> True Then
                    swView.UseSheetScale = True
                End If
                If chkScaleNotesDeleteIfSame.Checked = True Then
                    swModelDoc.ClearSelection()
                    Dim viewName As String = swView.GetName2
                    ' Finds the helper note by the name given to it at insertion, qualified with
                    ' this view's name, so only notes this tool created are deleted.
                    swModelDoc.Extension.SelectByID2("SCALE-SWXHelper@" + viewName, "NOTE", 0, 0, 0, False, 0, Nothing, 0)
                    If DirectCast(swModelDoc.SelectionManager, SldWorks.SelectionMgr).GetSelectedObjectCount > 0 Then
                        Call swModelDoc.DeleteSelection(False)
                    End If
                End If
            End If

            ' Exact complement of the test above, so each view takes one branch or the other in a
            ' single pass.
            If sheetProps(2) <> viewScale(0) Or sheetProps(3) <> viewScale(1) Then
                swOutline = swView.GetOutline
                ' Locking focus on the view makes the inserted note belong to this view, which is
                ' what lets the delete branch find it under the view's name.
                swView.FocusLocked = True
                ' The note text is a property link, so it shows the view's own scale rather than
                ' fixed text.
                Dim swNewNote As SldWorks.Note = swModelDoc.InsertNote("$PRP:" + Chr(34) + "SW-ViewScale(View Scale)" + Chr(34))
                swNewNote.SetName("SCALE-SWXHelper")
                swNewNote.Angle = 0
                swNewNote.SetTextJustification(2)
                swNewNote.SetBalloon(0, 0)
                swAnno = swNewNote.GetAnnotation
                swAnno.SetLeader2(False, 0, True, False, False, False)
                ' Outline holds xmin, ymin, xmax, ymax in meters; e.g. outline 0.05, 0.10, 0.15,
                ' 0.20 places the note at x 0.10 and y 0.095, centered and 0.005 below the bottom
                ' edge.
                tmpString = (swOutline(0) + swOutline(2)) / 2
                swAnno.SetPosition(tmpString, swOutline(1) - 0.005, 0)
                swView.FocusLocked = False
            End If
            swView = swView.GetNextView
        Loop
        swActiveView.EnableGraphicsUpdate = True
        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Settings are saved first so ReadUserSettings can restore the current control states the next
    ''' time the form loads.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Call SaveUserSettings(Me, Me.Name)
        Call GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Only views of type 2 are touched: their section gets ExcludeFasteners set or cleared
    ''' depending on the radio buttons, then the drawing is rebuilt.
    ''' </summary>
    Private Sub btnExcludeFasteners_Click(sender As Object, e As EventArgs) Handles btnExcludeFasteners.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "ExcludeFasteners")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView As SldWorks.View = CType(swModelDoc, SldWorks.DrawingDoc).GetFirstView
        Do Until swView Is Nothing
            If swView.Type = 2 And rbExcludeFastenersSetOrUpdate.Checked = True Then
                Dim swSection As SldWorks.DrSection = CType(swView.GetSection, SldWorks.DrSection)
                ' Clearing before setting makes the change happen even when the flag was already
                ' true, so the set-or-update option re-applies it.
                swSection.ExcludeFasteners = False
                swSection.ExcludeFasteners = True
            ElseIf swView.Type = 2 Then
                CType(swView.GetSection, SldWorks.DrSection).ExcludeFasteners = False
            End If
            swView = swView.GetNextView
        Loop
        swModelDoc.Rebuild(8)

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Loads every caption from the language file by form name and key; the dangling group and its
    ''' button share key *3800, as do the scale-note group and button with *3802.
    ''' </summary>
    Private Sub SetFormLanguage()
        Me.gbDeleteDanglingElements.Text = ReadFromLanguageFile(Me.Name, "*3800")
        Me.gbVerbindungselemente.Text = ReadFromLanguageFile(Me.Name, "*3801")
        Me.gbAddScaleNotes.Text = ReadFromLanguageFile(Me.Name, "*3802")
        Me.gbConnectWithBOM.Text = ReadFromLanguageFile(Me.Name, "*3803")
        Me.gbViewToHighQuality.Text = ReadFromLanguageFile(Me.Name, "*3804")
        Me.lblDeleteDanglingNotesWarning.Text = ReadFromLanguageFile(Me.Name, "*3805")
        Me.btnDeleteDangling.Text = ReadFromLanguageFile(Me.Name, "*3800")
        Me.rbExcludeFastenersSetOrUpdate.Text = ReadFromLanguageFile(Me.Name, "*3806")
        Me.rbExcludeFastenersDeactivate.Text = ReadFromLanguageFile(Me.Name, "*3807")
        Me.btnExcludeFasteners.Text = ReadFromLanguageFile(Me.Name, "*3808")
        Me.chkScaleNotesUseSheetScale.Text = ReadFromLanguageFile(Me.Name, "*3809")
        Me.chkScaleNotesDeleteIfSame.Text = ReadFromLanguageFile(Me.Name, "*3810")
        Me.btnSetScaleNote.Text = ReadFromLanguageFile(Me.Name, "*3802")
        Me.btnLoadBOM.Text = ReadFromLanguageFile(Me.Name, "*3811")
        Me.btnConnectWithBOM.Text = ReadFromLanguageFile(Me.Name, "*3812")
        Me.rbViewQualityHigh.Text = ReadFromLanguageFile(Me.Name, "*3813")
        Me.rbViewQualityDraft.Text = ReadFromLanguageFile(Me.Name, "*3814")
        Me.btnEnd.Text = ReadFromLanguageFile(Me.Name, "*3815")
        Me.btnSetQuality.Text = ReadFromLanguageFile(Me.Name, "*3816")
        Me.btnHideOutterViews.Text = ReadFromLanguageFile(Me.Name, "*3817")
        Me.btnShowOutterViews.Text = ReadFromLanguageFile(Me.Name, "*3818")
        Me.btnShowAllViews.Text = ReadFromLanguageFile(Me.Name, "*3819")
        Me.gbShowHideViews.Text = ReadFromLanguageFile(Me.Name, "*3820")
        Me.lblHideViews.Text = ReadFromLanguageFile(Me.Name, "*3821")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*3822")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*3823")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*3824")
        Me.btnConnectAllWithBOM.Text = ReadFromLanguageFile(Me.Name, "*3825")
        Me.btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3826")
        Me.gbRenumberViews.Text = ReadFromLanguageFile(Me.Name, "*3827")
        Me.lblRenumberViewsDescription.Text = ReadFromLanguageFile(Me.Name, "*3828")
        Me.btnRenumberViews.Text = ReadFromLanguageFile(Me.Name, "*3829")
    End Sub

    ''' <summary>
    ''' Captions are set first, then ReadUserSettings restores the saved control states for this
    ''' form name.
    ''' </summary>
    Private Sub frmViewManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SetFormLanguage()
        Call ReadUserSettings(Me, Me.Name)
    End Sub

    ''' <summary>
    ''' Links every view of the active sheet to the BOM named in the combo box; unlike the
    ''' all-sheets button it does not switch sheets.
    ''' </summary>
    Private Sub btnConnectWithBOM_Click(sender As Object, e As EventArgs) Handles btnConnectWithBOM.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        ' The usage tag is sent even when the check below stops the command.
        t_thread.Start(Me.Name + "ConnectWithBOM")

        ' With an empty or unselected list SelectedItem is Nothing, so the user is asked to pick a
        ' BOM first.
        If cboBOMList.SelectedItem = Nothing Then
            MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swDrawDoc As SldWorks.DrawingDoc = swModelDoc
        Dim swView As SldWorks.View
        Dim bomName As String = cboBOMList.Text

        swView = swDrawDoc.GetFirstView
        Do Until swView Is Nothing
            swView.SetKeepLinkedToBOM(True, bomName)
            swView = swView.GetNextView
        Loop

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Refills the combo box from GetListOfBOMTables, preselects the first table so the link
    ''' buttons pass their check, and enables the box; if BOMTablesExist reports none, the list is
    ''' left unchanged.
    ''' </summary>
    Private Sub btnLoadBOM_Click(sender As Object, e As EventArgs) Handles btnLoadBOM.Click
        If BOMTablesExist() = False Then
            Call MessageBox.Show(ReadFromLanguageFile("General", "*1005"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Enabled = False
            Dim formWait As New frmWait
            formWait.Show()

            ' Clearing first keeps repeated loads from duplicating entries.
            cboBOMList.Items.Clear()
            For Each bom In GetListOfBOMTables()
                cboBOMList.Items.Add(bom)
            Next
            If cboBOMList.Items.Count > 0 Then
                cboBOMList.SelectedIndex = 0
            End If

            formWait.Close()
            Enabled = True
            Activate()
            AppActivate(Process.GetCurrentProcess.Id)
            cboBOMList.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches views between precise and facetted (draft) hidden-line display; only views not
    ''' already in the chosen state are changed.
    ''' </summary>
    Private Sub btnSetQuality_Click(sender As Object, e As EventArgs) Handles btnSetQuality.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "SetQuality")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView As SldWorks.View
        Dim swParentDisplayMode As Boolean
        Dim swDisplayMode As Integer
        Dim swDisplayEdges As Boolean
        swView = CType(swModelDoc, SldWorks.DrawingDoc).GetFirstView
        Do Until swView Is Nothing
            If rbViewQualityHigh.Checked AndAlso swView.GetFacettedHlrDisplay = True Then
                ' SetDisplayMode3 takes all four values at once, so the current parent-mode flag,
                ' display mode and shaded-edge flag are read back and passed unchanged, and only
                ' the facetted flag differs.
                swParentDisplayMode = swView.GetUseParentDisplayMode
                swDisplayMode = swView.GetDisplayMode
                swDisplayEdges = swView.GetDisplayEdgesInShadedMode
                swView.SetDisplayMode3(swParentDisplayMode, swDisplayMode, False, swDisplayEdges)
            End If
            If rbViewQualityDraft.Checked AndAlso swView.GetFacettedHlrDisplay = False Then
                swParentDisplayMode = swView.GetUseParentDisplayMode
                swDisplayMode = swView.GetDisplayMode
                swDisplayEdges = swView.GetDisplayEdgesInShadedMode
                swView.SetDisplayMode3(swParentDisplayMode, swDisplayMode, True, swDisplayEdges)
            End If
            swView = swView.GetNextView
        Loop
        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' GlobalCloseRoutine runs here only for closes started by the user; closes requested by code
    ''' or by Windows skip it.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Check if the close reason is due to a user action (e.g., the user clicking the close button)
        If e.CloseReason = CloseReason.UserClosing Then
            Call GlobalCloseRoutine()
        End If
    End Sub

    ''' <summary>
    ''' Hides every view whose outline lies wholly outside the first entry's outline, the sheet:
    ''' such views are gathered into one appended selection and suppressed together.
    ''' </summary>
    Private Sub btnHideOutterViews_Click(sender As Object, e As EventArgs) Handles btnHideOutterViews.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "ShowHide")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView As SldWorks.View
        Dim swModel As SldWorks.ModelDoc2 = swApp.ActiveDoc
        swView = CType(swModel, SldWorks.DrawingDoc).GetFirstView
        Dim swViewOutline = swView.GetOutline
        swView = swView.GetNextView
        ' Clearing first keeps anything selected beforehand out of SuppressView, which acts on the
        ' current selection.
        swModel.ClearSelection2(True)
        Do Until swView Is Nothing
            Dim swAnotherViewOutline = swView.GetOutline
            ' Outlines are xmin, ymin, xmax, ymax; the four tests catch a view entirely right of,
            ' left of, below or above the sheet. E.g. sheet 0, 0, 0.42, 0.297 and view 0.5, 0.1,
            ' 0.6, 0.2: 0.5 > 0.42, so it is selected. A view overlapping the sheet edge passes no
            ' test and stays visible.
            If swAnotherViewOutline(0) > swViewOutline(2) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            If swAnotherViewOutline(2) < swViewOutline(0) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            If swAnotherViewOutline(3) < swViewOutline(1) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)

            End If
            If swAnotherViewOutline(1) > swViewOutline(3) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            swView = swView.GetNextView
        Loop
        DirectCast(swModel, SldWorks.DrawingDoc).SuppressView()
        swModel.ClearSelection2(True)

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Same outline tests as the hide handler, but the selected off-sheet views are unsuppressed,
    ''' so only views outside the sheet come back.
    ''' </summary>
    Private Sub btnShowOutterViews_Click(sender As Object, e As EventArgs) Handles btnShowOutterViews.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "ShowHide")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView As SldWorks.View
        Dim swModel As SldWorks.ModelDoc2 = swApp.ActiveDoc
        swView = CType(swModel, SldWorks.DrawingDoc).GetFirstView
        Dim swViewOutline = swView.GetOutline
        swView = swView.GetNextView
        swModel.ClearSelection2(True)
        Do Until swView Is Nothing
            Dim swAnotherViewOutline = swView.GetOutline
            If swAnotherViewOutline(0) > swViewOutline(2) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            If swAnotherViewOutline(2) < swViewOutline(0) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            If swAnotherViewOutline(3) < swViewOutline(1) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)

            End If
            If swAnotherViewOutline(1) > swViewOutline(3) Then
                swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            End If
            swView = swView.GetNextView
        Loop
        DirectCast(swModel, SldWorks.DrawingDoc).UnsuppressView()
        swModel.ClearSelection2(True)

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Selects every view after the sheet regardless of position and unsuppresses them all.
    ''' </summary>
    Private Sub btnShowAllViews_Click(sender As Object, e As EventArgs) Handles btnShowAllViews.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "ShowHide")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim swView As SldWorks.View
        Dim swModel As SldWorks.ModelDoc2 = swApp.ActiveDoc
        swView = CType(swModel, SldWorks.DrawingDoc).GetFirstView
        Dim swViewOutline = swView.GetOutline
        swView = swView.GetNextView
        swModel.ClearSelection2(True)
        Do Until swView Is Nothing
            ' Append mode lets one UnsuppressView call act on every selected view.
            swModel.Extension.SelectByID2(swView.Name, "DRAWINGVIEW", 0, 0, 0, True, 0, Nothing, 0)
            swView = swView.GetNextView
        Loop
        CType(swModel, SldWorks.DrawingDoc).UnsuppressView()
        swModel.ClearSelection2(True)

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' Checks the BOM selection and asks for confirmation on the UI thread, then hands the work to
    ''' bgwConnectAllViews; the form stays disabled until the completion handler runs.
    ''' </summary>
    Private Sub btnConnectAllWithBOM_Click(sender As Object, e As EventArgs) Handles btnConnectAllWithBOM.Click
        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "ConnectAllWithBOM")

        If cboBOMList.SelectedItem = Nothing Then
            MessageBox.Show(msgtext(0), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Dim msgResult As DialogResult = MessageBox.Show(msgtext(2), Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If msgResult <> DialogResult.OK Then
            Exit Sub
        End If

        ' A second click while the worker runs is ignored, since RunWorkerAsync throws if the
        ' worker is already busy.
        If bgwConnectAllViews.IsBusy Then Exit Sub
        Enabled = False
        bgwConnectAllViews.RunWorkerAsync()
    End Sub

    Private Sub bgwConnectAllViews_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwConnectAllViews.DoWork
        ConnectAllViewsInDrawing()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: activates each sheet in turn, links all its views to the selected
    ''' BOM, and finally reactivates the sheet that was current at the start.
    ''' </summary>
    Private Sub ConnectAllViewsInDrawing()
        Dim vSheetName As Object
        Dim sSheetName As String

        ' Sheet names and the current sheet are captured first because ActivateSheet changes which
        ' sheet is current.
        vSheetName = swModelDoc.GetSheetNames
        sSheetName = swModelDoc.GetCurrentSheet.GetName
        Dim swActiveView = swModelDoc.ActiveView
        swActiveView.EnableGraphicsUpdate = False
        Dim swView As SldWorks.View

        For i = 0 To swModelDoc.GetSheetCount - 1
            ' Reported before each sheet. With 4 sheets: i=0 gives 0 - 1 = -1, shown as 0%, then
            ' 24, 49 and 74; the value never reaches 100 here.
            bgwConnectAllViews.ReportProgress(((100 * i) / (swModelDoc.GetSheetCount)) - 1, (msgtext(1)))

            swModelDoc.ActivateSheet(vSheetName(i))
            Dim swDrawing As SldWorks.DrawingDoc = CType(swModelDoc, SldWorks.DrawingDoc)
            Dim bomName As String

            ' Controls belong to the UI thread, so the combo text is read through Invoke rather
            ' than directly from the worker.
            Invoke(Sub() bomName = cboBOMList.Text)
            swView = swDrawing.GetFirstView
            Do Until swView Is Nothing
                swView.SetKeepLinkedToBOM(True, bomName)
                swView = swView.GetNextView
            Loop
        Next i

        swModelDoc.ActivateSheet(sSheetName)
        swActiveView.EnableGraphicsUpdate = True
    End Sub

    ''' <summary>
    ''' Runs on the UI thread; shows the load screen and puts msgtext(1) in its label. The -1 sent
    ''' for the first sheet is shown as 0%.
    ''' </summary>
    Private Sub bgwConnectAllViews_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwConnectAllViews.ProgressChanged
        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = e.UserState
        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
            Exit Sub
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString + "%"
        End If
    End Sub

    ''' <summary>
    ''' Every outcome ends in GlobalCloseRoutine; an error is shown first, and only a normal finish
    ''' re-enables the form. The load screen closes last.
    ''' </summary>
    Private Sub bgwConnectAllViews_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwConnectAllViews.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
            Call GlobalCloseRoutine()
        ElseIf e.Cancelled Then
            Call GlobalCloseRoutine()
        Else
            Enabled = True
            Call GlobalCloseRoutine()
        End If

        frmLoadScreen.Close()
    End Sub

    ''' <summary>
    ''' Hides this form, saves its settings, shows frmDrawing modally and disposes this form only
    ''' after that menu closes.
    ''' </summary>
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Hide()
        Call SaveUserSettings(Me, Me.Name)
        Dim frmMainMenu = New frmDrawing
        frmMainMenu.ShowDialog()
        Dispose()
    End Sub

    ''' <summary>
    ''' Renames views in two passes over all sheets, first to temporary names ending in tmp, then to
    ''' final names, and returns to the sheet that was current; the temporary pass frees the target
    ''' names so a final name cannot clash with a view not yet renamed.
    ''' </summary>
    Private Sub btnRenumberViews_Click(sender As Object, e As EventArgs) Handles btnRenumberViews.Click
        Dim part As SldWorks.ModelView = swModelDoc.ActiveView

        Dim t_thread As New Threading.Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        t_thread.Start(Me.Name + "RenumberViews")

        Enabled = False
        Dim formWait As New frmWait
        formWait.Show()

        Dim sSheetName As String = swModelDoc.GetCurrentSheet.GetName
        RenameTempDrawingViews(swModelDoc)
        RenameDrawingViews(swModelDoc)
        swModelDoc.ActivateSheet(sSheetName)

        formWait.Close()
        Enabled = True
        Activate()
        AppActivate(Process.GetCurrentProcess.Id)
    End Sub

    ''' <summary>
    ''' One counter i, starting at 1, runs across all sheets in order; type 2 views raise it without
    ''' being renamed, and types 4 to 8 get their name up to the first digit, plus i, plus tmp. E.g.
    ''' "Drawing View3" at i=5 becomes "Drawing View5tmp".
    ''' </summary>
    Private Sub RenameTempDrawingViews(ByVal swModel As SldWorks.ModelDoc2)
        Dim i As Long = 1
        Dim swDrawing As SldWorks.DrawingDoc = swModel

        Dim sheetNames = swDrawing.GetSheetNames()
        ' A Nothing result from GetSheetNames ends the pass without renaming anything.
        If sheetNames Is Nothing Then Exit Sub

        For Each sheetName As String In CType(sheetNames, String())
            swDrawing.ActivateSheet(sheetName)

            Dim swView As SldWorks.View
            Dim s As Integer
            swView = swDrawing.GetFirstView

            s = 0
            Do While Not swView Is Nothing
                Select Case swView.Type()
                    Case 2
                        i = i + 1
                End Select

                If swView.Type = 4 Or swView.Type = 5 Or swView.Type = 6 Or swView.Type = 7 Or swView.Type = 8 Then
                    ' The regex drops everything from the first digit on; a name with no digit is
                    ' kept whole as the base.
                    Dim NameNeu As String = System.Text.RegularExpressions.Regex.Replace(swView.GetName2(), "\d.*$", "") & i.ToString & "tmp"
                    swView.SetName2(NameNeu)
                    i = i + 1
                End If

                Select Case swView.Type()
                    Case 2
                End Select

                swView = swView.GetNextView()
                s = s + 1
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Walks and counts exactly like the temporary pass, so each view normally gets back the same
    ''' number without the suffix: "Drawing View5tmp" loses "5tmp" and becomes "Drawing View5".
    ''' </summary>
    Private Sub RenameDrawingViews(ByVal swModel As SldWorks.ModelDoc2)
        Dim i As Long = 1
        Dim swDrawing As SldWorks.DrawingDoc = swModel

        Dim sheetNames = swDrawing.GetSheetNames()
        If sheetNames Is Nothing Then Exit Sub

        For Each sheetName As String In CType(sheetNames, String())
            swDrawing.ActivateSheet(sheetName)

            Dim swView As SldWorks.View
            Dim s As Integer
            swView = swDrawing.GetFirstView

            s = 0
            Do While Not swView Is Nothing
                Select Case swView.Type()
                    Case 2
                        i = i + 1
                End Select

                If swView.Type = 4 Or swView.Type = 5 Or swView.Type = 6 Or swView.Type = 7 Or swView.Type = 8 Then
                    Dim NameNeu As String = ""
                    Dim ok As Boolean
                    Dim NameBase As String = System.Text.RegularExpressions.Regex.Replace(swView.GetName2(), "\d.*$", "")
                    NameNeu = NameBase & i.ToString
                    ok = swView.SetName2(NameNeu)

                    ' When SetName2 reports failure, the number is raised until a name is
                    ' accepted; this also shifts the numbers of all later views, since i carries
                    ' on from there.
                    While ok = False
                        i = i + 1
                        NameNeu = NameBase & i.ToString
                        ok = swView.SetName2(NameNeu)
                    End While
                    i = i + 1
                End If

                Select Case swView.Type()
                    Case 2
                End Select

                swView = swView.GetNextView()
                s = s + 1
            Loop
        Next
    End Sub
End Class
