' Lets the user choose which sheets of the open SolidWorks drawing to print, and which printer and
' format to use for each paper size, then sends the print jobs. A BackgroundWorker reads every
' sheet's name and paper size into SheetNames and lngArrPapersize. It passes list rows and the
' final CheckAll back to the UI thread through Invoke. List row i, lngArrPapersize(i) and sheet
' number i+1 all refer to the same sheet. The print button checks the combos, groups the checked
' sheets by paper code into page-range arrays and calls AllesDrucken once per group. The counters
' i and j are not local, so the loops and AddSheetToListview share them.
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

Partial Public Class frmOneClickPrinting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Comboboxes for the printer-selection with the list of currently installed printers
    ''' </summary>
    Private Sub FillPrinterCombobox()
        ' sPrinter is typed String because InstalledPrinters yields each printer as its name
        ' string.
        Dim sPrinter As String

        ' NoPrinter is added first so it sits at index 0 in every combo; cmdDrucken_Click treats
        ' SelectedIndex 0 on an enabled combo as no printer chosen.
        cmbAPrinterL.Items.Add(NoPrinter)
        cmbAPrinterP.Items.Add(NoPrinter)
        cmbBPrinter.Items.Add(NoPrinter)
        cmbCPrinter.Items.Add(NoPrinter)
        cmbDPrinter.Items.Add(NoPrinter)
        cmbEPrinter.Items.Add(NoPrinter)
        cmbA4PrinterL.Items.Add(NoPrinter)
        cmbA4PrinterP.Items.Add(NoPrinter)
        cmbA3Printer.Items.Add(NoPrinter)
        cmbA2Printer.Items.Add(NoPrinter)
        cmbA1Printer.Items.Add(NoPrinter)
        cmbA0Printer.Items.Add(NoPrinter)
        cmbUPrinter.Items.Add(NoPrinter)

        Dim PrinterDoc As New System.Drawing.Printing.PrintDocument

        ' Every combo gets the same installed printers in the same order, after the NoPrinter
        ' entry.
        For Each sPrinter In Printing.PrinterSettings.InstalledPrinters

            cmbAPrinterL.Items.Add(sPrinter)
            cmbAPrinterP.Items.Add(sPrinter)
            cmbBPrinter.Items.Add(sPrinter)
            cmbCPrinter.Items.Add(sPrinter)
            cmbDPrinter.Items.Add(sPrinter)
            cmbEPrinter.Items.Add(sPrinter)
            cmbA4PrinterL.Items.Add(sPrinter)
            cmbA4PrinterP.Items.Add(sPrinter)
            cmbA3Printer.Items.Add(sPrinter)
            cmbA2Printer.Items.Add(sPrinter)
            cmbA1Printer.Items.Add(sPrinter)
            cmbA0Printer.Items.Add(sPrinter)
            cmbUPrinter.Items.Add(sPrinter)
        Next

        ' Selecting index 0 leaves each combo on NoPrinter until the user or later code picks a
        ' real printer.
        cmbAPrinterL.SelectedIndex = 0
        cmbAPrinterP.SelectedIndex = 0
        cmbBPrinter.SelectedIndex = 0
        cmbCPrinter.SelectedIndex = 0
        cmbDPrinter.SelectedIndex = 0
        cmbEPrinter.SelectedIndex = 0
        cmbA4PrinterL.SelectedIndex = 0
        cmbA4PrinterP.SelectedIndex = 0
        cmbA3Printer.SelectedIndex = 0
        cmbA2Printer.SelectedIndex = 0
        cmbA1Printer.SelectedIndex = 0
        cmbA0Printer.SelectedIndex = 0
        cmbUPrinter.SelectedIndex = 0
    End Sub
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        ' Settings are saved before the form hides, so the current selections persist even when
        ' the user leaves without printing.
        SaveUserSettings(Me, Me.Name)

        Me.Hide()
        GlobalCloseRoutine()
    End Sub
    Private Sub cmdUncheckAll_Click(sender As Object, e As EventArgs) Handles cmdUncheckAll.Click

        ' Each change of Checked raises lstSheetnames_ItemChecked, so CheckPaperSize runs once per
        ' changed item. The call after the loop runs it once more on the final state, even when
        ' the list is empty.
        For Each lstItem As ListViewItem In lstSheetnames.Items
            lstItem.Checked = False
        Next
        CheckPaperSize()
        LogMessage("Uncheck all sheets in list", "")

    End Sub
    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click
        CheckAll()
        LogMessage("Check all sheets in list", "")
    End Sub
    Private Sub lstSheetnames_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstSheetnames.ItemChecked
        CheckPaperSize()
    End Sub
    ''' <summary>
    ''' Runs on the bgwInitializeSheetListbox worker thread, so it changes controls only through
    ''' Me.Invoke.
    ''' </summary>
    Private Sub InitializeSheetListbox()

        ' The active sheet's name is captured before the loop because the loop activates each
        ' sheet in turn, and the name is needed to switch back afterwards.
        SheetCount = swModelDoc.GetSheetCount
        SheetNames = swModelDoc.GetSheetNames
        ActiveSheetName = swModelDoc.GetCurrentSheet.GetName

        modView = swModelDoc.ActiveView
        ' Graphics updates stay off while the sheets are activated one by one. They are turned
        ' back on only after the original sheet is restored.
        modView.EnableGraphicsUpdate = False

        blnStarter = True
        ' One paper-size slot per sheet, indexed like SheetNames and like the list rows that
        ' AddSheetToListview creates.
        ReDim lngArrPapersize(SheetCount - 1)

        For i = 0 To SheetCount - 1
            ' Operator precedence makes this (100 * i / SheetCount) - 1. With 4 sheets the reports
            ' are -1, 24, 49 and 74, and the first negative value is why ProgressChanged clamps to
            ' 0.
            bgwInitializeSheetListbox.ReportProgress(100 * i / SheetCount - 1, msgtext(2))

            ' Activating the sheet makes GetCurrentSheet return it. Element 0 of its property
            ' array is stored as the paper code that cmdDrucken_Click later compares against the
            ' values 0 to 12.
            swModelDoc.ActivateSheet(SheetNames(i))
            swSheet = swModelDoc.GetCurrentSheet
            SheetProp = swSheet.GetProperties
            lngArrPapersize(i) = SheetProp(0)
            ' Invoke blocks until AddSheetToListview returns, so the UI thread reads SheetNames(i)
            ' with this pass's i before the loop advances it.
            Me.Invoke(New Action(AddressOf AddSheetToListview))
        Next
        ' Returns the drawing to the sheet that was active before loading, so the user's view is
        ' unchanged.
        swModelDoc.ActivateSheet(ActiveSheetName)
        modView.EnableGraphicsUpdate = True
        ' CheckAll, the same routine the Check All button uses, runs on the UI thread only after
        ' every row exists.
        Me.Invoke(New Action(AddressOf CheckAll))
    End Sub
    ''' <summary>
    ''' Adds the sheet at index i as a row of lstSheetnames. Called through Invoke from
    ''' InitializeSheetListbox, so it runs on the UI thread while the worker waits.
    ''' </summary>
    Private Sub AddSheetToListview()
        ' Rows are added in sheet order, so a row's index matches its slot in lngArrPapersize and
        ' is one less than the sheet number sent to the printer.
        lstSheetnames.Items.Add(CStr(SheetNames(i)))
    End Sub
    ''' <summary>
    ''' Every check runs before anything is hidden or saved, so a failed check returns with the form
    ''' still open and no job sent.
    ''' </summary>
    Private Sub cmdDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrucken.Click

        Dim blnQuellIsChecked As Boolean
        LogMessage("Printing is prepared...", "")

        ' At least one checked row is required; otherwise msgtext(3) is shown and nothing else
        ' happens.
        For i = 0 To lstSheetnames.Items.Count - 1
            If lstSheetnames.Items(i).Checked = True Then blnQuellIsChecked = True
        Next i
        If blnQuellIsChecked = False Then MsgBox(msgtext(3)) : Exit Sub

        ' A printer/format pair is checked only while its combo is enabled, so disabled size
        ' groups never block printing. Index 0 means nothing chosen: a printer combo answers with
        ' msgtext(0), a format combo with msgtext(1), and the first failing combo ends the method.
        If cmbAPrinterL.SelectedIndex = 0 And cmbAPrinterL.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbAFormatL.SelectedIndex = 0 And cmbAFormatL.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub
        If cmbAPrinterP.SelectedIndex = 0 And cmbAPrinterP.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbAFormatP.SelectedIndex = 0 And cmbAFormatP.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbBPrinter.SelectedIndex = 0 And cmbBPrinter.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbBFormat.SelectedIndex = 0 And cmbBFormat.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbCPrinter.SelectedIndex = 0 And cmbCPrinter.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbCFormat.SelectedIndex = 0 And cmbCFormat.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbDPrinter.SelectedIndex = 0 And cmbDPrinter.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbDFormat.SelectedIndex = 0 And cmbDFormat.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbEPrinter.SelectedIndex = 0 And cmbEPrinter.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbEFormat.SelectedIndex = 0 And cmbEFormat.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbA4PrinterL.SelectedIndex = 0 And cmbA4PrinterL.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA4FormatL.SelectedIndex = 0 And cmbA4FormatL.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub
        If cmbA4PrinterP.SelectedIndex = 0 And cmbA4PrinterP.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA4FormatP.SelectedIndex = 0 And cmbA4FormatP.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbA3Printer.SelectedIndex = 0 And cmbA3Printer.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA3Format.SelectedIndex = 0 And cmbA3Format.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbA2Printer.SelectedIndex = 0 And cmbA2Printer.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA2Format.SelectedIndex = 0 And cmbA2Format.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbA1Printer.SelectedIndex = 0 And cmbA1Printer.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA1Format.SelectedIndex = 0 And cmbA1Format.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbA0Printer.SelectedIndex = 0 And cmbA0Printer.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbA0Format.SelectedIndex = 0 And cmbA0Format.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        If cmbUPrinter.SelectedIndex = 0 And cmbUPrinter.Enabled = True Then MsgBox(msgtext(0)) : Exit Sub
        If cmbUFormat.SelectedIndex = 0 And cmbUFormat.Enabled = True Then MsgBox(msgtext(1)) : Exit Sub

        ' Past the checks, the form is hidden, a wait form is shown and settings are saved before
        ' any job is sent.
        Me.Hide()
        Dim frmWaitLoc = New frmWait()
        frmWaitLoc.Show()
        SaveUserSettings(Me, Me.Name)

        ' HighQuality runs once, before the first group, so it applies to every job below.
        If chkHighQuality.Checked = True Then
            HighQuality()
        End If

        ' Every size group below follows this pattern. The group's count reserves two slots per
        ' sheet, and each checked sheet with the group's paper code is written as a from/to pair
        ' of its 1-based sheet number. For example, checked rows 0 and 2 with code 12 give
        ' IntArrPrintUser = {1, 1, 3, 3}: two single-page ranges. The count must equal the number
        ' of such checked sheets, because the array holds exactly that many pairs.
        If IntUserLandCount > 0 Then
            ReDim IntArrPrintUser(IntUserLandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                ' Code 12 goes with the U controls. The groups that follow step down to code 0 for
                ' the landscape A controls, and this fixed order is the order in which print jobs
                ' are sent.
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 12 Then
                    IntArrPrintUser(j) = i + 1
                    IntArrPrintUser(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            ' Each call gets the group's printer name, its value text, its colour option and the
            ' shared paper-scale checkbox. The page ranges are sent as one job per group.
            AllesDrucken(cmbUPrinter.Text, txtUValue.Text, "2", IntArrPrintUser, obUFarbe.Checked, chkPaperScale.Checked)
        End If
        If IntA0LandCount > 0 Then
            ReDim IntArrPrintA0(IntA0LandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 11 Then
                    IntArrPrintA0(j) = i + 1
                    IntArrPrintA0(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbA0Printer.Text, txtA0Value.Text, "2", IntArrPrintA0, obA0Farbe.Checked, chkPaperScale.Checked)
        End If
        If IntA1LandCount > 0 Then
            ReDim IntArrPrintA1(IntA1LandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 10 Then
                    IntArrPrintA1(j) = i + 1
                    IntArrPrintA1(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbA1Printer.Text, txtA1Value.Text, "2", IntArrPrintA1, obA1Farbe.Checked, chkPaperScale.Checked)
        End If
        If IntA2LandCount > 0 Then
            ReDim IntArrPrintA2(IntA2LandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 9 Then
                    IntArrPrintA2(j) = i + 1
                    IntArrPrintA2(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbA2Printer.Text, txtA2Value.Text, "2", IntArrPrintA2, obA2Farbe.Checked, chkPaperScale.Checked)
        End If
        If IntA3LandCount > 0 Then
            ReDim IntArrPrintA3(IntA3LandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 8 Then
                    IntArrPrintA3(j) = i + 1
                    IntArrPrintA3(j + 1) = i + 1
                    j = j + 2
                End If
            Next i

            AllesDrucken(cmbA3Printer.Text, txtA3Value.Text, "2", IntArrPrintA3, obA3Farbe.Checked, chkPaperScale.Checked)
        End If
        If IntA4PortCount > 0 Then
            ReDim IntArrPrintA4P(IntA4PortCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 7 Then
                    IntArrPrintA4P(j) = i + 1
                    IntArrPrintA4P(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            ' The portrait groups (A4 here and A further down) pass "1" as the third argument,
            ' where every other group passes "2".
            AllesDrucken(cmbA4PrinterP.Text, txtA4ValueP.Text, "1", IntArrPrintA4P, obA4FarbeP.Checked, chkPaperScale.Checked)
        End If
        If IntA4LandCount > 0 Then
            ReDim IntArrPrintA4L(IntA4LandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 6 Then
                    IntArrPrintA4L(j) = i + 1
                    IntArrPrintA4L(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbA4PrinterL.Text, txtA4ValueL.Text, "2", IntArrPrintA4L, obA4FarbeL.Checked, chkPaperScale.Checked)
        End If
        If IntELandCount > 0 Then
            ReDim IntArrPrintE(IntELandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 5 Then
                    IntArrPrintE(j) = i + 1
                    IntArrPrintE(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbEPrinter.Text, txtEValue.Text, "2", IntArrPrintE, obEFarbe.Checked, chkPaperScale.Checked)
        End If
        If IntDLandCount > 0 Then
            ReDim IntArrPrintD(IntDLandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 4 Then
                    IntArrPrintD(j) = i + 1
                    IntArrPrintD(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbDPrinter.Text, txtDValue.Text, "2", IntArrPrintD, obDFarbe.Checked, chkPaperScale.Checked)
        End If
        If IntCLandCount > 0 Then
            ReDim IntArrPrintC(IntCLandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 3 Then
                    IntArrPrintC(j) = i + 1
                    IntArrPrintC(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbCPrinter.Text, txtCValue.Text, "2", IntArrPrintC, obCFarbe.Checked, chkPaperScale.Checked)
        End If
        If IntBLandCount > 0 Then
            ReDim IntArrPrintB(IntBLandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 2 Then
                    IntArrPrintB(j) = i + 1
                    IntArrPrintB(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbBPrinter.Text, txtBValue.Text, "2", IntArrPrintB, obBFarbe.Checked, chkPaperScale.Checked)
        End If
        If IntAPortCount > 0 Then
            ReDim IntArrPrintAP(IntAPortCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 1 Then
                    IntArrPrintAP(j) = i + 1
                    IntArrPrintAP(j + 1) = i + 1
                    j = j + 2
                End If
            Next i

            ' The second portrait group, again with "1" and its own portrait printer and value
            ' controls.
            AllesDrucken(cmbAPrinterP.Text, txtAValueP.Text, "1", IntArrPrintAP, obAFarbeP.Checked, chkPaperScale.Checked)
        End If
        If IntALandCount > 0 Then
            ReDim IntArrPrintAL(IntALandCount * 2 - 1)
            j = 0
            For i = 0 To lstSheetnames.Items.Count - 1
                If lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 0 Then
                    IntArrPrintAL(j) = i + 1
                    IntArrPrintAL(j + 1) = i + 1
                    j = j + 2
                End If
            Next i
            AllesDrucken(cmbAPrinterL.Text, txtAValueL.Text, "2", IntArrPrintAL, obAFarbeL.Checked, chkPaperScale.Checked)
        End If
        ' The form closes and GlobalCloseRoutine runs only after every AllesDrucken call has
        ' returned.
        LogMessage("Print jobs sent", "")
        Me.Close()
        GlobalCloseRoutine()
    End Sub
    ''' <summary>
    ''' DoWork runs off the UI thread, which is why InitializeSheetListbox uses Invoke for every
    ''' list change.
    ''' </summary>
    Private Sub bgwInitializeSheetListbox_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwInitializeSheetListbox.DoWork
        InitializeSheetListbox()
    End Sub
    ''' <summary>
    ''' The BackgroundWorker raises ProgressChanged on the UI thread, so the load screen is updated
    ''' directly. It is shown on every report, starting with the first one.
    ''' </summary>
    Private Sub bgwInitializeSheetListbox_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwInitializeSheetListbox.ProgressChanged
        frmLoadScreen.Show()

        frmLoadScreen.lblProcessType.Text = e.UserState
        ' ProgressBar.Value throws outside its Minimum..Maximum range, so the -1 from the first
        ' report is shown as 0 and 0%.
        If e.ProgressPercentage < 0 Then
            frmLoadScreen.pgbLoading.Value = 0
            frmLoadScreen.lblProcessPercent.Text = "0%"
        Else
            frmLoadScreen.pgbLoading.Value = e.ProgressPercentage
            frmLoadScreen.lblProcessPercent.Text = e.ProgressPercentage.ToString & "%"
        End If
    End Sub
End Class
