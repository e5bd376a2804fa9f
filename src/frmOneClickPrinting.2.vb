Imports SolidWorks.Interop
Imports SolidWorks.Interop.sldworks

Partial Public Class frmOneClickPrinting
    Inherits Form

    Private Sub SetFormLanguage()

        lblDesA4Land.Text = ReadFromLanguageFile(Me.Name, "*2300")
        lblDesA4Port.Text = ReadFromLanguageFile(Me.Name, "*2301")
        cmdCheckAll.Text = ReadFromLanguageFile(Me.Name, "*2302")
        cmdUncheckAll.Text = ReadFromLanguageFile(Me.Name, "*2303")
        cmdAllFarb.Text = ReadFromLanguageFile(Me.Name, "*2304")
        cmdAllSW.Text = ReadFromLanguageFile(Me.Name, "*2305")
        cmdEnd.Text = ReadFromLanguageFile(Me.Name, "*2306")

        chkHighQuality.Text = ReadFromLanguageFile(Me.Name, "*2307")
        chkPaperScale.Text = ReadFromLanguageFile(Me.Name, "*2308")

        ' Every black-and-white option shares one label key, and every color option below shares
        ' another.
        obASWL.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obASWP.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obBSW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obCSW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obDSW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obESW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA4SWL.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA4SWP.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA3SW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA2SW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA1SW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obA0SW.Text = ReadFromLanguageFile(Me.Name, "*2309")
        obUSW.Text = ReadFromLanguageFile(Me.Name, "*2309")

        obAFarbeL.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obAFarbeP.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obBFarbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obCFarbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obDFarbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obEFarbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA4FarbeL.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA4FarbeP.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA3Farbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA2Farbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA1Farbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obA0Farbe.Text = ReadFromLanguageFile(Me.Name, "*2310")
        obUFarbe.Text = ReadFromLanguageFile(Me.Name, "*2310")

        NoPrinter = ReadFromLanguageFile(Me.Name, "*2311")
        NoFormat = ReadFromLanguageFile(Me.Name, "*2312")

        ' In cmdDrucken_Click, msgtext(0) is shown for a missing printer, msgtext(1) for a missing
        ' format and msgtext(3) when no sheet is checked.
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*2313")
        msgtext(1) = ReadFromLanguageFile(Me.Name, "*2314")
        msgtext(2) = ReadFromLanguageFile(Me.Name, "*2315")
        msgtext(3) = ReadFromLanguageFile(Me.Name, "*2316")

        lblDesALand.Text = ReadFromLanguageFile(Me.Name, "*2317")
        lblDesAPort.Text = ReadFromLanguageFile(Me.Name, "*2318")
        lblDesUserDef.Text = ReadFromLanguageFile(Me.Name, "*2319")

        btnCurrentSheet.Text = ReadFromLanguageFile(Me.Name, "*2320")
        btnBackToMenu.Text = ReadFromLanguageFile(Me.Name, "*2321")

    End Sub

    ''' <summary>
    ''' Selects black and white for every paper size, including sizes with no checked sheets.
    ''' </summary>
    Private Sub SetAllSW()
        obASWL.Checked = True
        obASWP.Checked = True
        obBSW.Checked = True
        obCSW.Checked = True
        obDSW.Checked = True
        obESW.Checked = True
        obA4SWL.Checked = True
        obA4SWP.Checked = True
        obA3SW.Checked = True
        obA2SW.Checked = True
        obA1SW.Checked = True
        obA0SW.Checked = True
        obUSW.Checked = True
    End Sub

    Private Sub CheckAll()
        For Each item As System.Windows.Forms.ListViewItem In lstSheetnames.Items
            item.Checked = True
        Next
        ' Recount so the group counters and enabled boxes match the new checks.
        CheckPaperSize()
    End Sub

    Private Sub cmdDrucken_Click() Handles cmdDrucken.Click
        Dim CheckedIs As Boolean

        'Check if any of the sheets are checked
        For i = 0 To Me.lstSheetnames.Items.Count - 1
            If Me.lstSheetnames.Items(i).Checked Then CheckedIs = True
        Next
        If CheckedIs = False Then
            MsgBox(msgtext(3))
            Exit Sub
        End If

        'Check that a printer and a format were chosen

        If cmbA4PrinterL.SelectedIndex = 0 And cmbA4PrinterL.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA4FormatL.SelectedIndex = 0 And cmbA4FormatL.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        If cmbA4PrinterP.SelectedIndex = 0 And cmbA4PrinterP.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA4FormatP.SelectedIndex = 0 And cmbA4FormatP.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        If cmbA3Printer.SelectedIndex = 0 And cmbA3Printer.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA3Format.SelectedIndex = 0 And cmbA3Format.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        If cmbA2Printer.SelectedIndex = 0 And cmbA2Printer.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA2Format.SelectedIndex = 0 And cmbA2Format.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        If cmbA1Printer.SelectedIndex = 0 And cmbA1Printer.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA1Format.SelectedIndex = 0 And cmbA1Format.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        If cmbA0Printer.SelectedIndex = 0 And cmbA0Printer.Enabled = True Then
            MsgBox(msgtext(0))
            Exit Sub
        End If

        If cmbA0Format.SelectedIndex = 0 And cmbA0Format.Enabled = True Then
            MsgBox(msgtext(1))
            Exit Sub
        End If

        ' Settings are saved before any group prints, so they persist even if printing fails
        ' partway.
        Me.Hide()
        Call SaveUserSettings(Me, Me.Name)

        If chkHighQuality.Checked = True Then
            HighQuality()
        End If

        ' Groups print in this order: A0, A1, A2, A3, A4 portrait, then A4 landscape. Within a
        ' group, sheets keep list order.
        If IntA0LandCount > 0 Then
            ' Each checked sheet takes two slots, a from/to pair with the same 1-based sheet
            ' number, so the array holds count*2 entries. For example, A0 sheets at list positions
            ' 0 and 3 give {1,1,4,4}. The count must match the checked A0 items, which holds only
            ' if CheckPaperSize ran after the last check change.
            ReDim IntArrPrintA0(0 To IntA0LandCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                ' lngArrPapersize is indexed by list position, so it needs one entry per list item
                ' in the same order. Code 11 is the group counted as A0 in CheckPaperSize.
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 11 Then
                    Me.IntArrPrintA0(j) = i + 1
                    Me.IntArrPrintA0(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            AllesDrucken(cmbA0Printer.Text, txtA0Value.Text, "2", Me.IntArrPrintA0, obA0Farbe.Checked, chkPaperScale.Checked)
        End If

        If IntA1LandCount > 0 Then
            ReDim IntArrPrintA1(0 To IntA1LandCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 10 Then
                    Me.IntArrPrintA1(j) = i + 1
                    Me.IntArrPrintA1(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            AllesDrucken(cmbA1Printer.Text, txtA1Value.Text, "2", Me.IntArrPrintA1, obA1Farbe.Checked, chkPaperScale.Checked)
        End If

        If IntA2LandCount > 0 Then
            ReDim IntArrPrintA2(0 To IntA2LandCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 9 Then
                    Me.IntArrPrintA2(j) = i + 1
                    Me.IntArrPrintA2(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            AllesDrucken(cmbA2Printer.Text, txtA2Value.Text, "2", Me.IntArrPrintA2, obA2Farbe.Checked, chkPaperScale.Checked)
        End If

        If IntA3LandCount > 0 Then
            ReDim IntArrPrintA3(0 To IntA3LandCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 8 Then
                    Me.IntArrPrintA3(j) = i + 1
                    Me.IntArrPrintA3(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            AllesDrucken(cmbA3Printer.Text, txtA3Value.Text, "2", Me.IntArrPrintA3, obA3Farbe.Checked, chkPaperScale.Checked)
        End If

        If IntA4PortCount > 0 Then
            ReDim IntArrPrintA4P(0 To IntA4PortCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 7 Then
                    Me.IntArrPrintA4P(j) = i + 1
                    Me.IntArrPrintA4P(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            ' This is the only group passed orientation "1". Every landscape group passes "2".
            AllesDrucken(cmbA4PrinterP.Text, txtA4ValueP.Text, "1", Me.IntArrPrintA4P, obA4FarbeP.Checked, chkPaperScale.Checked)
        End If

        If IntA4LandCount > 0 Then
            ReDim IntArrPrintA4L(0 To IntA4LandCount * 2 - 1)
            j = 0
            For i = 0 To Me.lstSheetnames.Items.Count - 1
                If Me.lstSheetnames.Items(i).Checked = True And lngArrPapersize(i) = 6 Then
                    Me.IntArrPrintA4L(j) = i + 1
                    Me.IntArrPrintA4L(j + 1) = i + 1
                    j = j + 2
                End If
            Next
            AllesDrucken(cmbA4PrinterL.Text, txtA4ValueL.Text, "2", Me.IntArrPrintA4L, obA4FarbeL.Checked, chkPaperScale.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Prints one paper-size group as a single job to Printer, using this group's paper size,
    ''' orientation, color mode and fit setting.
    ''' </summary>
    Private Sub AllesDrucken(ByRef Printer As String, ByRef Papersize As String, ByRef Orientation As String, ByRef PrintArray() As Integer, ByRef Color As Boolean, ByRef ScaleToFit As Boolean)

        Dim swdocument As ModelDocExtension
        swdocument = swModelDoc.Extension
        Dim datspec As PrintSpecification


        datspec = CType(swdocument.GetPrintSpecification, PrintSpecification)
        datspec.Collate = True
        datspec.ConvertToHighQuality = True
        ' Equal from and to scales give a 1:1 print scale.
        datspec.FromScale = 1.0#
        datspec.ToScale = 1.0#
        datspec.NumberOfCopies = 1
        datspec.PrintCrossHatchOnOutOfDateViews = True
        datspec.PrinterQueue = Printer
        datspec.ScaleMethod = 0
        datspec.XOrigin = 0
        datspec.YOrigin = 0

        ' The page setup is changed below and must be in place before PrintOut3, which runs at the
        ' end of this method.
        swdocument.UsePageSetup = 2

        ' Declared As Object, so the page setup properties below bind late. A misspelled property
        ' or a value of the wrong type fails only at runtime.
        Dim v As Object
        v = swModelDoc.PageSetup

        If Color = True Then
            v.DrawingColor = SwConst.swPageSetupDrawingColor_e.swPageSetup_AutomaticDrawingColor
        Else
            v.DrawingColor = SwConst.swPageSetupDrawingColor_e.swPageSetup_BlackAndWhite
        End If

        v.Orientation = Orientation
        If ScaleToFit = True Then
            v.ScaleToFit = True
        Else
            v.ScaleToFit = False
        End If

        v.PrinterPaperSize = Papersize
        v.HighQuality = False

        ' PrintArray holds from/to sheet pairs. High quality here follows the checkbox, while the
        ' page setup flag above is always set to False.
        swdocument.PrintOut3(PrintArray, 1, True, Printer, "", chkHighQuality.Checked)

        ' The specification is reset after every group, so each call starts from defaults and not
        ' from the previous group's values.
        datspec.RestoreDefaults()
        datspec.ResetPrintRange()

    End Sub

    Private Sub cmdEnde_Click()
        Me.Hide()
        Call GlobalCloseRoutine()
    End Sub
    ''' <summary>
    ''' Recounts the checked sheets per paper-size code and enables each size's printer and format
    ''' boxes only when that size has checked sheets. The checks in cmdDrucken_Click skip disabled
    ''' boxes, so this must rerun whenever checks change.
    ''' </summary>
    Private Sub CheckPaperSize()
        ' All counters are reset first because the loop below only increments them.
        IntUserLandCount = 0
        IntA0LandCount = 0
        IntA1LandCount = 0
        IntA2LandCount = 0
        IntA3LandCount = 0
        IntA4LandCount = 0
        IntA4PortCount = 0
        IntELandCount = 0
        IntDLandCount = 0
        IntCLandCount = 0
        IntBLandCount = 0
        IntAPortCount = 0
        IntALandCount = 0

        Dim item As System.Windows.Forms.ListViewItem

        For Each item In lstSheetnames.Items
            If item.Checked = True Then


                ' A code outside 0 to 12 is counted in no group, so that sheet enables no boxes
                ' and is never printed.
                Select Case lngArrPapersize(item.Index)
                    Case 12
                        IntUserLandCount = IntUserLandCount + 1
                    Case 11
                        IntA0LandCount = IntA0LandCount + 1
                    Case 10
                        IntA1LandCount = IntA1LandCount + 1
                    Case 9
                        IntA2LandCount = IntA2LandCount + 1
                    Case 8
                        IntA3LandCount = IntA3LandCount + 1
                    Case 7
                        IntA4PortCount = IntA4PortCount + 1
                    Case 6
                        IntA4LandCount = IntA4LandCount + 1
                    Case 5
                        IntELandCount = IntELandCount + 1
                    Case 4
                        IntDLandCount = IntDLandCount + 1
                    Case 3
                        IntCLandCount = IntCLandCount + 1
                    Case 2
                        IntBLandCount = IntBLandCount + 1
                    Case 1
                        IntAPortCount = IntAPortCount + 1
                    Case 0
                        IntALandCount = IntALandCount + 1
                End Select
            End If
        Next

        If IntUserLandCount > 0 Then
            cmbUPrinter.Enabled = True
            cmbUFormat.Enabled = True
        Else
            cmbUPrinter.Enabled = False
            cmbUFormat.Enabled = False
        End If
        If IntA0LandCount > 0 Then
            cmbA0Printer.Enabled = True
            cmbA0Format.Enabled = True
        Else
            cmbA0Printer.Enabled = False
            cmbA0Format.Enabled = False
        End If
        If IntA1LandCount > 0 Then
            cmbA1Printer.Enabled = True
            cmbA1Format.Enabled = True
        Else
            cmbA1Printer.Enabled = False
            cmbA1Format.Enabled = False
        End If
        If IntA2LandCount > 0 Then
            cmbA2Printer.Enabled = True
            cmbA2Format.Enabled = True
        Else
            cmbA2Printer.Enabled = False
            cmbA2Format.Enabled = False
        End If
        If IntA3LandCount > 0 Then
            cmbA3Printer.Enabled = True
            cmbA3Format.Enabled = True
        Else
            cmbA3Printer.Enabled = False
            cmbA3Format.Enabled = False
        End If

        If IntA4PortCount > 0 Then
            cmbA4PrinterP.Enabled = True
            cmbA4FormatP.Enabled = True
        Else
            cmbA4PrinterP.Enabled = False
            cmbA4FormatP.Enabled = False
        End If

        If IntA4LandCount > 0 Then
            cmbA4PrinterL.Enabled = True
            cmbA4FormatL.Enabled = True
        Else
            cmbA4PrinterL.Enabled = False
            cmbA4FormatL.Enabled = False
        End If

        If IntELandCount > 0 Then
            cmbEPrinter.Enabled = True
            cmbEFormat.Enabled = True
        Else
            cmbEPrinter.Enabled = False
            cmbEFormat.Enabled = False
        End If

        If IntDLandCount > 0 Then
            cmbDPrinter.Enabled = True
            cmbDFormat.Enabled = True
        Else
            cmbDPrinter.Enabled = False
            cmbDFormat.Enabled = False
        End If

        If IntCLandCount > 0 Then
            cmbCPrinter.Enabled = True
            cmbCFormat.Enabled = True
        Else
            cmbCPrinter.Enabled = False
            cmbCFormat.Enabled = False
        End If

        If IntBLandCount > 0 Then
            cmbBPrinter.Enabled = True
            cmbBFormat.Enabled = True
        Else
            cmbBPrinter.Enabled = False
            cmbBFormat.Enabled = False
        End If

        If IntAPortCount > 0 Then
            cmbAPrinterP.Enabled = True
            cmbAFormatP.Enabled = True
        Else
            cmbAPrinterP.Enabled = False
            cmbAFormatP.Enabled = False
        End If

        If IntALandCount > 0 Then
            cmbAPrinterL.Enabled = True
            cmbAFormatL.Enabled = True
        Else
            cmbAPrinterL.Enabled = False
            cmbAFormatL.Enabled = False
        End If


    End Sub

    Private Sub cmdAllFarb_Click(sender As Object, e As EventArgs) Handles cmdAllFarb.Click
        obAFarbeL.Checked = True
        obAFarbeP.Checked = True
        obBFarbe.Checked = True
        obCFarbe.Checked = True
        obDFarbe.Checked = True
        obEFarbe.Checked = True
        obA4FarbeL.Checked = True
        obA4FarbeP.Checked = True
        obA3Farbe.Checked = True
        obA2Farbe.Checked = True
        obA1Farbe.Checked = True
        obA0Farbe.Checked = True
        obUFarbe.Checked = True
        LogMessage("Set all to Color", "")
    End Sub

    Private Sub cmdAllSW_Click(sender As Object, e As EventArgs) Handles cmdAllSW.Click
        SetAllSW()
        LogMessage("Set all to Black / White", "")
    End Sub

    Private Sub frmOneClickPrinting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs on a background thread so form loading does not wait for it, and IsBackground keeps
        ' it from holding the process open on exit. The form name is its start argument.
        Dim trdDataSending As New Threading.Thread(AddressOf AnalyticDataSender)
        With trdDataSending
            .IsBackground = True
            .Start(Me.Name)
        End With

        ' Labels and messages load before the form is shown, so msgtext is filled before any print
        ' click.
        SetFormLanguage()

        ' The sheet list fills asynchronously, so it can still be empty, and the counters zero,
        ' right after Load.
        bgwInitializeSheetListbox.RunWorkerAsync()
    End Sub
End Class
