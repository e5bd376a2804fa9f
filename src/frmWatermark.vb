' Places a named text note on the sheet format of chosen drawing sheets in the active SolidWorks
' drawing, and removes it again. On load the form disables itself and runs a background worker
' that visits every sheet. For each sheet it looks for a note named "WM-SWXHelper" and fills the
' list with the sheet name plus the note text or "NONE". Only when that worker completes are the
' defaults and stored user settings applied and the form enabled. Font and colour live in FontInfo
' and lFontColor, which the preview, the INI writes and TextFormatSetzen all share. Setting and
' deleting use each checked row's index as the index into SheetNames, so the list must stay in
' sheet order.
Option Compare Text

Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Class frmWatermark

#Region "Global Objects and Variables"
    Dim swNote As INote
    Dim CurrSheetName As String
    Dim swView As Object
    Dim firstView As Object
    Dim Annotation As Annotation
    Dim boolstatus As Boolean
    Dim longstatus As Long
    Dim swTextFormat As TextFormat
    Dim swSelMgr As SelectionMgr
    Dim i As Integer
    Dim iCount As Integer
    Dim SheetCount As Integer
    Dim SheetNames As Object
    Dim SheetProp As Object
    Dim blnStarter As Boolean
    Dim vAnnPos As Object
    Dim lngResult As Long
    Dim blnNoteFound As Boolean
    Dim XPos As Double
    Dim YPos As Double
    ''' <summary>
    ''' Four font entries: 0 typeface name, 1 height in points, 2 italic, 3 bold. They are typed
    ''' Object because they hold strings read from the INI file or typed values from the font
    ''' dialog.
    ''' </summary>
    Dim FontInfo(3) As Object
    Dim vRetVal As Object
    Dim dblWidth As Double
    ''' <summary>
    ''' Win32 colour value with red in the low byte. It is read back with ColorTranslator.FromWin32
    ''' and also embedded in the note's FONT tag.
    ''' </summary>
    Dim lFontColor As Long
    Dim sFontColor As String
    ''' <summary>
    ''' Ten localized messages. In this form index 2 labels load progress, 7 means no sheet is
    ''' checked, 8 means the text is empty, and 9 reports cancellation.
    ''' </summary>
    Dim msgtext(9) As String
#End Region

#Region "Set Form language and Form load"
    ''' <summary>
    ''' Fills every caption and message from the language file, keyed by form name. It must run
    ''' before the loading worker starts, because FindCurrentWatermarks reports msgtext(2) as its
    ''' progress text.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblTxtForWatermark.Text = ReadFromLanguageFile(Me.Name, "*3200")
        lblPreview.Text = ReadFromLanguageFile(Me.Name, "*3201")
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*3202")
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*3203")
        cmdDeleteSelected.Text = ReadFromLanguageFile(Me.Name, "*3204")
        cmdFont.Text = ReadFromLanguageFile(Me.Name, "*3205")
        cmdWatermark.Text = ReadFromLanguageFile(Me.Name, "*3206")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*3207")
        cmdChangeColor.Text = ReadFromLanguageFile(Me.Name, "*3208")

        msgtext(0) = ReadFromLanguageFile(Name, "*3209")
        msgtext(1) = ReadFromLanguageFile(Name, "*3210")
        msgtext(2) = ReadFromLanguageFile(Name, "*3211")
        msgtext(3) = ReadFromLanguageFile(Name, "*3212")
        msgtext(4) = ReadFromLanguageFile(Name, "*3213")
        msgtext(5) = ReadFromLanguageFile(Name, "*3214")
        msgtext(6) = ReadFromLanguageFile(Name, "*3215")
        msgtext(7) = ReadFromLanguageFile(Name, "*3216")
        msgtext(8) = ReadFromLanguageFile(Name, "*3217")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*3218")
        msgtext(9) = ReadFromLanguageFile(Name, "*3219")
    End Sub


    Private Sub frmWatermark_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The thread is a background thread, so it cannot keep the process alive after the forms
        ' close.
        Dim analyticsThread As New Thread(AddressOf AnalyticDataSender) With {.IsBackground = True}
        analyticsThread.Start(Me.Name)

        SetFormLanguage()

        ' The form stays disabled while the worker reads the sheets. It is enabled again only when
        ' RunWorkerCompleted sees success.
        Me.Enabled = False

        bgwFindCurrentWatermarks.RunWorkerAsync()

    End Sub
#End Region

#Region "Fuctions and Subs"
    ''' <summary>
    ''' Refresh the setting labels according to the selected font
    ''' </summary>
    Private Sub RefreshSettingLabel()
        lblFontNameValue.Text = CStr(FontInfo(0))
        lblFontSizeValue.Text = CStr(FontInfo(1))
        lblItalicValue.Text = CStr(FontInfo(2))
        lblBoldValue.Text = CStr(FontInfo(3))

        ' CreateFont takes bold before italic, hence index 3 before 2. CInt rounds a stored size
        ' such as "10.5" to 10 using banker's rounding.
        lblPreview.Font = CreateFont(CStr(FontInfo(0)), CInt(FontInfo(1)), CBool(FontInfo(3)), CBool(FontInfo(2)), False)

    End Sub

    ''' <summary>
    ''' Set default font setting, color is red
    ''' </summary>
    Private Sub SetDefaultSettings()
        ' Must run before ReadUserSettings so that any key missing from the INI file keeps these
        ' values.
        FontInfo(0) = "Tahoma"
        FontInfo(1) = "72"
        FontInfo(2) = True
        FontInfo(3) = True
        lFontColor = 255
    End Sub

    ''' <summary>
    ''' Reads the User Settings from the Ini file
    ''' </summary>
    Private Sub ReadUserSettings()

        Dim Typeface As String
        Dim Height As String
        Dim Italic As String
        Dim Bold As String
        Dim Color As String
        Dim Watermark As String

        Typeface = ReadSingleUserSettings(Me.Name, "TypeFaceName")
        ' Comparing a String with Nothing treats Nothing as "", so a missing or empty setting
        ' leaves the default in place.
        If Typeface <> Nothing Then FontInfo(0) = Typeface

        Height = ReadSingleUserSettings(Me.Name, "CharHeightInPts")
        If Height <> Nothing Then FontInfo(1) = Height

        Italic = ReadSingleUserSettings(Me.Name, "Italic")
        If Italic <> Nothing Then FontInfo(2) = Italic

        Bold = ReadSingleUserSettings(Me.Name, "Bold")
        If Bold <> Nothing Then FontInfo(3) = Bold

        Color = ReadSingleUserSettings(Me.Name, "Color")
        If Color <> Nothing Then lFontColor = Color

        Watermark = ReadSingleUserSettings(Me.Name, "txtWatermark")
        ' Assigned without a check, so the box is empty when no watermark text has been stored.
        txtWatermark.Text = Watermark
        ' With the default 255, FromWin32 yields red.
        lblPreview.ForeColor = ColorTranslator.FromWin32(lFontColor)
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so every ListView change goes through Invoke. The SolidWorks
    ''' calls run directly on this thread.
    ''' </summary>
    Private Sub FindCurrentWatermarks()
        SheetCount = swModelDoc.GetSheetCount
        SheetNames = swModelDoc.GetSheetNames
        CurrSheetName = swModelDoc.GetCurrentSheet.GetName
        swView = swModelDoc.ActiveView
        ' Graphics updates are off while each sheet is activated in turn. They are switched back
        ' on after the original sheet is restored.
        swView.EnableGraphicsUpdate = False

        For i = 0 To (SheetCount - 1)

            ' Example: with 4 sheets the values are -1, 24, 49 and 74. The -1 for the first sheet
            ' is shown as 0% by the ProgressChanged handler.
            bgwFindCurrentWatermarks.ReportProgress(((100 * (i) / SheetCount) - 1), msgtext(2))

            ' Selection by name and GetCurrentSheet both act on the active sheet, so each sheet
            ' must be activated first.
            swModelDoc.ActivateSheet(SheetNames(i))
            Invoke(Sub()
                       lstSheetnames.BeginUpdate()
                       ' Rows are added in sheet order, so row i matches SheetNames(i);
                       ' SetWatermarks and DeleteSelected depend on this match.
                       lstSheetnames.Items.Add(SheetNames(i))
                       lstSheetnames.EndUpdate()
                   End Sub)

            Dim iSheet As Sheet = CType(swModelDoc, DrawingDoc).GetCurrentSheet
            swModelDoc.ClearSelection2(True)
            Dim sheetName As String = swModelDoc.GetCurrentSheet.GetName

            ' The note name is qualified with the sheet format name because SetWatermarks creates
            ' the note while editing the sheet format.
            If swModelDoc.Extension.SelectByID2("WM-SWXHelper@" + iSheet.GetSheetFormatName(), "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
                Dim swSelMgr As SelectionMgr = swModelDoc.SelectionManager

                If swSelMgr.GetSelectedObjectType(1) = 15 Then
                    Dim iNote As Note = CType(swSelMgr.GetSelectedObject6(1, 0), Note)
                    ' Invoke blocks until the UI thread has run the lambda, so the captured loop
                    ' variable i still has this iteration's value.
                    Invoke(Sub()
                               lstSheetnames.BeginUpdate()
                               lstSheetnames.Items(i).SubItems.Add(iNote.GetText())
                               lstSheetnames.EndUpdate()
                           End Sub)
                End If

            Else
                Invoke(Sub()
                           lstSheetnames.BeginUpdate()
                           ' The "NONE" placeholder gives the row its second column, which
                           ' deleting and setting later overwrite.
                           lstSheetnames.Items(i).SubItems.Add("NONE")
                           lstSheetnames.EndUpdate()
                       End Sub)
            End If
            swModelDoc.ClearSelection2(True)
        Next

        ' Returns to the sheet that was active before the scan.
        swModelDoc.ActivateSheet(CurrSheetName)
        swView.EnableGraphicsUpdate = True

        Invoke(Sub()
                   lstSheetnames.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
               End Sub)

    End Sub
#End Region

#Region "Cancel Functions"
    ''' <summary>
    ''' Closes the Application
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        ' Settings are saved before the global close routine runs.
        SaveUserSettings(Me, Me.Name)
        GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Changes the Preview Text Color
    ''' </summary>

    Private Sub cmdChangeColor_Click(sender As Object, e As EventArgs) Handles cmdChangeColor.Click
        Call LogMessage("Change Color dialog start", "")

        If ColorDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        lblPreview.ForeColor = ColorDialog.Color
        ' Stored in Win32 form. Pure blue (0,0,255), for example, becomes 16711680.
        lFontColor = ColorTranslator.ToWin32(ColorDialog.Color)

        ' Written at once, so the colour persists even if the form is later closed by other means.
        lngResult = WritePrivateProfileStringA(Me.Name, "Color", lFontColor, UserINIPath)

        Call LogMessage("Color changed successfully", "")
    End Sub
#End Region

#Region "Sheet Selection Sub Routines"

    ''' <summary>
    ''' Unselects all Sheets in the list
    ''' </summary>
    Private Sub cmdUncheckAll_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll.Click
        Call LogMessage("Uncheck all sheets in list", "")

        For Each item As ListViewItem In lstSheetnames.Items
            item.Checked = False
        Next item
    End Sub

    ''' <summary>
    ''' Selects all Sheets in the list
    ''' </summary>
    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click
        Call LogMessage("Check all sheets in list", "")

        For Each item As ListViewItem In lstSheetnames.Items
            item.Checked = True
        Next item
    End Sub
#End Region

#Region "Delete Sub Routines"
    ''' <summary>
    ''' Deletes the selecteted Watermark
    ''' </summary>
    Private Sub DeleteSelected()

        ' Sheet data is reread here because sheets may have changed since the load scan.
        SheetCount = swModelDoc.GetSheetCount
        SheetNames = swModelDoc.GetSheetNames
        CurrSheetName = swModelDoc.GetCurrentSheet.GetName

        Dim blnStatus As Boolean
        blnStatus = False
        For k = 0 To lstSheetnames.Items.Count - 1
            If lstSheetnames.Items.Item(k).Checked = True Then
                blnStatus = True
            End If
        Next k

        ' If no row is checked, the user sees msgtext(7) and nothing is changed.
        If blnStatus = False Then
            MsgBox(msgtext(7))
            Exit Sub
        End If

        swView = swModelDoc.ActiveView
        swView.EnableGraphicsUpdate = False

        Dim count As Integer = 0
        For Each sheetItem As ListViewItem In lstSheetnames.Items
            If sheetItem.Checked = True Then
                blnNoteFound = False
                ' The row index picks the sheet name, relying on the list order built at load.
                swModelDoc.ActivateSheet(SheetNames(sheetItem.Index))

                Dim iSheet As Sheet = CType(swModelDoc, DrawingDoc).GetCurrentSheet
                swModelDoc.ClearSelection2(True)
                Dim sheetName As String = swModelDoc.GetCurrentSheet.GetName

                ' Deletes the note only when the selection by name succeeds. The row is set to
                ' "NONE" below either way.
                If swModelDoc.Extension.SelectByID2("WM-SWXHelper@" + iSheet.GetSheetFormatName(), "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
                    swModelDoc.DeleteSelection(True)
                End If

                lstSheetnames.Items(sheetItem.Index).SubItems.Item(1).Text = "NONE"
                swModelDoc.ClearSelection2(True)
            End If
            count = count + 1
        Next

        swModelDoc.ActivateSheet(CurrSheetName)
        ' The drawing is rebuilt before graphics are re-enabled, then the view is fitted.
        swModelDoc.EditRebuild3()
        swView.EnableGraphicsUpdate = True
        swModelDoc.ViewZoomtofit()
    End Sub

    ''' <summary>
    ''' Calls DeleteSelected()
    ''' </summary>
    Private Sub cmdDeleteSelected_Click(sender As Object, e As EventArgs) Handles cmdDeleteSelected.Click
        Call LogMessage("Start delete selected Watermarks", "")
        ' DeleteSelected runs synchronously on the UI thread. Disabling the form blocks input
        ' while the wait form is shown.
        Me.Enabled = False

        Dim frmWait As New frmWait
        frmWait.Show()

        DeleteSelected()

        frmWait.Close()
        Me.Activate()
        Me.Enabled = True

        Call LogMessage("Delete selected Watermarks successfully", "")
    End Sub
#End Region

#Region "Watermark Set Sub Routines"
    ''' <summary>
    ''' Calls SetWatermarks()
    ''' </summary>
    Private Sub cmdWatermark_Click(sender As Object, e As EventArgs) Handles cmdWatermark.Click
        ' Runs SetWatermarks synchronously on the UI thread while the wait form is shown.
        Dim frmWait As New frmWait
        frmWait.Show()
        Call LogMessage("Start to set Watermarks", "")

        SetWatermarks()

        Call LogMessage("Watermarks were successfully set", "")
        frmWait.Close()
        Me.Activate()

    End Sub

    Private Sub SetWatermarks()
        SheetCount = swModelDoc.GetSheetCount
        SheetNames = swModelDoc.GetSheetNames
        CurrSheetName = swModelDoc.GetCurrentSheet.GetName

        ' Trim rejects text that is only whitespace, which triggers msgtext(8).
        If Len(Trim(txtWatermark.Text)) = 0 Then
            MsgBox(msgtext(8))
            Exit Sub
        End If

        Dim blnStatus As Boolean
        blnStatus = False
        For Each item As ListViewItem In lstSheetnames.Items
            If item.Checked = True Then
                blnStatus = True
                ' One checked row is enough to go on, so the loop stops at the first one.
                Exit For
            End If
        Next

        If blnStatus = False Then
            MsgBox(msgtext(7))
            Exit Sub
        End If

        ' The text is saved to the INI file only after both checks have passed.
        lngResult = WritePrivateProfileStringA(Me.Name, "txtWatermark", txtWatermark.Text, UserINIPath)

        swView = swModelDoc.ActiveView
        swView.EnableGraphicsUpdate = False

        dblWidth = 0

        For Each sheetItem As ListViewItem In lstSheetnames.Items
            If sheetItem.Checked = True Then
                swModelDoc.ActivateSheet(SheetNames(sheetItem.Index))
                Dim swobj As Sheet = swModelDoc.GetCurrentSheet
                ' The outline array holds the minimum x and y, then the maximum x and y. Elements
                ' 2 and 3 are the upper bounds; TextFormatSetzen halves them to find the centre.
                Dim vOutline As Object = CType(CType(swModelDoc, DrawingDoc).GetFirstView, View).GetOutline

                XPos = vOutline(2)
                YPos = vOutline(3)

                ' Switches into sheet format editing, so the inserted note belongs to the format.
                ' This matches the "@format" name used to find it; EditSheet below switches back.
                swModelDoc.EditTemplate()
                firstView = swModelDoc.GetFirstView
                Dim iSheet As Sheet = CType(swModelDoc, DrawingDoc).GetCurrentSheet
                swModelDoc.ClearSelection2(True)
                swModelDoc.EditTemplate()
                Dim sheetName As String = swModelDoc.GetCurrentSheet.GetName

                ' Any existing watermark is removed first, so each sheet ends up with a single
                ' note of this name.
                If swModelDoc.Extension.SelectByID2("WM-SWXHelper@" + iSheet.GetSheetFormatName(), "NOTE", 0, 0, 0, False, 0, Nothing, 0) Then
                    swModelDoc.DeleteSelection(True)
                End If

                lstSheetnames.Items(sheetItem.Index).SubItems.Item(1).Text = "NONE"

                firstView = swModelDoc.GetFirstView

                swNote = swModelDoc.InsertNote(txtWatermark.Text)
                lngResult = swNote.SetName("WM-SWXHelper")
                ' The colour is prefixed as a tag. With colour 255 and text "DRAFT", the note text
                ' becomes "<FONT color=255>DRAFT".
                swNote.SetText("<FONT color=" & lFontColor & ">" & txtWatermark.Text)
                ' Must run while swNote still refers to the newly inserted note, because it
                ' formats and positions that note.
                Call TextFormatSetzen()

                ' BehindSheet places the note behind the sheet geometry.
                swNote.BehindSheet = True
                lstSheetnames.Items(sheetItem.Index).SubItems.Item(1).Text = txtWatermark.Text
                swModelDoc.ClearSelection2(True)
                swModelDoc.EditSheet()
            End If
        Next

        swModelDoc.ActivateSheet(CurrSheetName)
        ' Forces a rebuild so every changed sheet redraws before graphics are turned back on.
        swModelDoc.ForceRebuild3(True)
        swView.EnableGraphicsUpdate = True
        swModelDoc.ViewZoomtofit()

    End Sub
#End Region

#Region "User seting subs"
    ''' <summary>
    ''' Applies the shared font settings to swNote, removes the leader and centres the note using
    ''' XPos, YPos and the note's measured width.
    ''' </summary>
    Private Sub TextFormatSetzen()

        swTextFormat = CType(swNote.GetTextFormat(), TextFormat)
        With swTextFormat
            ' Values read from the INI file arrive as strings such as "True" or "72" and are
            ' converted implicitly on assignment.
            .Italic = FontInfo(2)
            .Underline = 0
            .Strikeout = 0
            .Bold = FontInfo(3)
            ' 0.78539815 radians is about 45 degrees, so the text runs diagonally.
            .Escapement = 0.78539815
            .LineSpacing = 0.001
            .CharHeightInPts = FontInfo(1)
            .TypeFaceName = FontInfo(0)
            .WidthFactor = 1
            .ObliqueAngle = 0
            .LineLength = 0
            .Vertical = 0
            .BackWards = 0
            .UpsideDown = False
            .CharSpacingFactor = 1
        End With

        Annotation = swNote.GetAnnotation
        If Annotation Is Nothing = False Then
            longstatus = Annotation.SetLeader2(False, 0, True, False, False, False)
            boolstatus = Annotation.SetTextFormat(0, False, swTextFormat)

            ' The annotation is selected so the note can be fetched again through the selection
            ' manager before its extent is read.
            Annotation.Select3(True, Nothing)
            swSelMgr = swModelDoc.SelectionManager
            swNote = swSelMgr.GetSelectedObject6(1, -1)

            vRetVal = swNote.GetExtent
            ' Width is extent element 3 minus element 0, the note's maximum x minus its minimum x.
            dblWidth = vRetVal(3) - vRetVal(0)

            ' The same half-width is subtracted on both axes. Example: XPos 0.42, YPos 0.297 and
            ' width 0.2 give the position (0.11, 0.0485).
            boolstatus = Annotation.SetPosition(XPos / 2 - dblWidth / 2, YPos / 2 - dblWidth / 2, 0)
            vAnnPos = Annotation.GetPosition
        End If
    End Sub
#End Region

#Region "Find current watermarks"

    Private Sub lstSheetnames_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Highlighted rows are cleared at once; only the check boxes choose sheets.
        lstSheetnames.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Changes the Watermark font settings
    ''' </summary>
    Private Sub cmdFont_Click(sender As Object, e As EventArgs) Handles cmdFont.Click
        Call LogMessage("Change Font dialog start", "")

        If FontDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        FontInfo(0) = FontDialog.Font.Name
        ' Font.Size is a Single, so a size such as 10.5 is kept and written to the INI file as is.
        FontInfo(1) = FontDialog.Font.Size
        FontInfo(2) = FontDialog.Font.Italic
        FontInfo(3) = FontDialog.Font.Bold

        lblFontNameValue.Text = CStr(FontInfo(0))
        lblFontSizeValue.Text = CStr(FontInfo(1))
        lblItalicValue.Text = CStr(FontInfo(2))
        lblBoldValue.Text = CStr(FontInfo(3))
        lblPreview.Font = FontDialog.Font

        ' Each font value is written immediately, and ReadUserSettings reads them back on the next
        ' load.
        lngResult = WritePrivateProfileStringA(Me.Name, "TypeFaceName", CStr(FontInfo(0)), UserINIPath)
        lngResult = WritePrivateProfileStringA(Me.Name, "CharHeightInPts", CStr(FontInfo(1)), UserINIPath)
        lngResult = WritePrivateProfileStringA(Me.Name, "Italic", CStr(FontInfo(2)), UserINIPath)
        lngResult = WritePrivateProfileStringA(Me.Name, "Bold", CStr(FontInfo(3)), UserINIPath)

        Call LogMessage("Font changed successfully", "")
    End Sub

    Private Sub frmWatermark_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Fits the drawing view again after the user finishes resizing the form.
        swModelDoc.ViewZoomtofit()
    End Sub

    Private Sub bgwFindCurrentWatermarks_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwFindCurrentWatermarks.DoWork
        ' Runs on the worker thread; see FindCurrentWatermarks for how UI updates are marshalled.
        Call FindCurrentWatermarks()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A negative percentage, such as the -1 for the first sheet, is shown
    ''' as 0.
    ''' </summary>
    Private Sub bgwFindCurrentWatermarks_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwFindCurrentWatermarks.ProgressChanged

        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = CStr(e.UserState)

        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub

    Private Sub bgwFindCurrentWatermarks_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwFindCurrentWatermarks.RunWorkerCompleted

        ' An error or cancellation during the load scan closes the whole application, because the
        ' list would be incomplete.
        If (e.Error IsNot Nothing) Then

            MessageBox.Show(e.Error.Message)
            GlobalCloseRoutine()

        ElseIf e.Cancelled Then

            MessageBox.Show(msgtext(9))
            GlobalCloseRoutine()

        Else
            ' The order matters: defaults first, then stored values overwrite them, then the
            ' labels and preview show the result.
            SetDefaultSettings()
            ReadUserSettings()
            RefreshSettingLabel()
            swModelDoc.ViewZoomtofit()

            Me.Enabled = True
        End If

        ' The load screen is closed in every branch.
        frmLoadScreen.Close()
    End Sub
#End Region

#Region "Background worker Delete Watermarks & Set Watermarks"

    ''' <summary>
    ''' Calls the same DeleteSelected routine as the button, but on a worker thread.
    ''' </summary>
    Private Sub bgwDeleteSelected_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwDeleteSelected.DoWork
        Call DeleteSelected()
    End Sub

    Private Sub bgwDeleteSelected_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwDeleteSelected.ProgressChanged

        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = CStr(e.UserState)

        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub

    ''' <summary>
    ''' Follows the load worker's pattern: error or cancellation closes the application, success
    ''' enables the form.
    ''' </summary>
    Private Sub bgwDeleteSelected_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDeleteSelected.RunWorkerCompleted

        If (e.Error IsNot Nothing) Then

            MessageBox.Show(e.Error.Message)
            GlobalCloseRoutine()

        ElseIf e.Cancelled Then

            MessageBox.Show(msgtext(9))
            GlobalCloseRoutine()

        Else
            Me.Enabled = True
        End If

        frmLoadScreen.Close()
    End Sub

    ''' <summary>
    ''' Calls the same SetWatermarks routine as the button, but on a worker thread.
    ''' </summary>
    Private Sub bgwSetWatermarks_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwSetWatermarks.DoWork
        Call SetWatermarks()
    End Sub

    Private Sub bgwSetWatermarks_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSetWatermarks.ProgressChanged

        frmLoadScreen.Show()
        frmLoadScreen.lblProcessType.Text = CStr(e.UserState)

        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub

    ''' <summary>
    ''' Error or cancellation only shows a message here. The form is enabled only on success.
    ''' </summary>
    Private Sub bgwSetWatermarks_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSetWatermarks.RunWorkerCompleted

        If (e.Error IsNot Nothing) Then

            MessageBox.Show(e.Error.Message)

        ElseIf e.Cancelled Then

            MessageBox.Show(msgtext(9))

        Else
            Me.Enabled = True
        End If

        frmLoadScreen.Close()
    End Sub

#End Region

#Region "Back & X"
    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click

        ' The form is hidden and its settings saved before the menu form opens modally. It is
        ' disposed only after that dialog closes.
        Me.Hide()

        SaveUserSettings(Me, Me.Name)

        Dim frmDrawing = New frmDrawing
        frmDrawing.ShowDialog()

        Me.Dispose()

    End Sub

    Private Sub Form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user runs GlobalCloseRoutine.
        If (e.CloseReason = CloseReason.UserClosing) Then
            GlobalCloseRoutine()
        End If
    End Sub
#End Region
End Class
