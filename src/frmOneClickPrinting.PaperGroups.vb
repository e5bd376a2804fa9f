' Lets a user pick which drawing sheets to print, choose a printer and format per paper group, and
' print them in colour or black and white. On load, a background thread gets the form name, the
' texts are localized, and a background worker is started. Checking sheets feeds CheckPaperSize,
' which uses the paper code stored at each sheet's list index in lngArrPapersize to enable only
' the printer and format combos of groups that have checked sheets. HighQuality and AllesDrucken
' both act on the shared swModelDoc, and HighQuality finds sheets through SheetNames by list
' position.
Imports SolidWorks.Interop
Imports SolidWorks.Interop.sldworks

Partial Public Class frmOneClickPrinting
    Inherits Form

    ''' <summary>
    ''' Each text is looked up by the form's name plus a code, so the same code gives the same text
    ''' on every control. All black/white options share *2309 and all colour options share *2310.
    ''' </summary>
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

        ' These strings go into fields instead of onto controls. msgtext must already have room
        ' for indexes 0 to 3.
        NoPrinter = ReadFromLanguageFile(Me.Name, "*2311")
        NoFormat = ReadFromLanguageFile(Me.Name, "*2312")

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
    ''' Checks every black/white option of the thirteen paper groups. cmdAllSW_Click calls it, and
    ''' cmdAllFarb_Click does the same for the colour options.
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

    ''' <summary>
    ''' CheckPaperSize runs after the loop, so the combo enabled states match the newly checked
    ''' items.
    ''' </summary>
    Private Sub CheckAll()
        For Each item As System.Windows.Forms.ListViewItem In lstSheetnames.Items
            item.Checked = True
        Next
        CheckPaperSize()
    End Sub

    ''' <summary>
    ''' Sets every view of the checked sheets to high quality (not facetted) before printing,
    ''' keeping each view's display mode and edges, then goes back to the sheet that was active.
    ''' </summary>
    Private Sub HighQuality()
        ' The active sheet is saved because the loop below activates other sheets, and it is
        ' restored by name at the end.
        ActiveSheet = swModelDoc.GetCurrentSheet
        For i = 0 To lstSheetnames.Items.Count - 1
            ' List position equals sheet position, as filled by InitializeSheetListbox.
            If lstSheetnames.Items(i).Checked = True Then
                ' GetFirstView walks the sheet that was just activated, so each checked sheet must
                ' be activated before its views are read.
                swModelDoc.ActivateSheet(SheetNames(i))
                view = swModelDoc.GetFirstView
                Do Until view Is Nothing
                    displayUseParentDisplayMode = view.GetUseParentDisplayMode
                    DisplayMode = view.GetDisplayMode
                    displayEdgesInShadedMode = view.GetDisplayEdgesInShadedMode
                    ' The display mode, parent-mode flag and edge setting are read back and passed
                    ' unchanged, so only the third argument is forced to False.
                    view.SetDisplayMode3(displayUseParentDisplayMode, DisplayMode, False, displayEdgesInShadedMode)
                    view = view.GetNextView
                Loop
            End If
        Next
        ' Without this, the user would be left on the last checked sheet instead of the sheet they
        ' started on.
        swModelDoc.ActivateSheet(ActiveSheet.GetName)
    End Sub

    ''' <summary>
    ''' Prints the pages in PrintArray on one printer with one paper size, orientation, colour
    ''' setting and scale-to-fit choice. The parameters are ByRef but none is assigned here.
    ''' </summary>
    Private Sub AllesDrucken(ByRef Printer As String, ByRef Papersize As String, ByRef Orientation As String, ByRef PrintArray() As Integer, ByRef Color As Boolean, ByRef ScaleToFit As Boolean)

        Dim docExtension As ModelDocExtension
        docExtension = swModelDoc.Extension
        Dim printSpec As PrintSpecification


        ' The print specification is set to 1:1 scale, origin 0,0, one copy and collated output on
        ' the given printer queue.
        printSpec = CType(docExtension.GetPrintSpecification, PrintSpecification)
        printSpec.Collate = True
        printSpec.ConvertToHighQuality = True
        printSpec.FromScale = 1.0#
        printSpec.ToScale = 1.0#
        printSpec.NumberOfCopies = 1
        printSpec.PrintCrossHatchOnOutOfDateViews = True
        printSpec.PrinterQueue = Printer
        printSpec.ScaleMethod = 0
        printSpec.XOrigin = 0
        printSpec.YOrigin = 0

        docExtension.UsePageSetup = 2

        ' v is an Object, so the page setup properties below are late-bound. Orientation and
        ' Papersize arrive as strings and are converted when assigned.
        Dim v As Object
        v = swModelDoc.PageSetup

        ' True selects automatic drawing colour; False forces black and white.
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
        ' The page setup's own quality flag is cleared, and the quality used for this print comes
        ' from chkHighQuality in the PrintOut3 call below.
        v.HighQuality = False

        ' Prints one copy, collated, to the named printer with an empty file name. PrintArray
        ' decides which pages come out.
        docExtension.PrintOut3(PrintArray, 1, True, Printer, "", chkHighQuality.Checked)

        ' The specification is reset after printing so the next call on the same document starts
        ' from defaults and a full print range.
        printSpec.RestoreDefaults()
        printSpec.ResetPrintRange()

    End Sub

    ''' <summary>
    ''' Rebuilds all thirteen group counters from scratch on every call, so repeated calls never
    ''' double-count. Each checked item is counted by the paper code at its own index in
    ''' lngArrPapersize, so that array must line up with the list order. Codes 0 to 12 each map to
    ''' one counter, and any other code is counted nowhere. For example, three checked sheets with
    ''' codes 6, 6 and 9 give IntA4LandCount = 2 and IntA2LandCount = 1, with every other counter at
    ''' 0.
    ''' </summary>
    Private Sub CheckPaperSize()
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


                ' Code 6 is A4 landscape and code 7 is A4 portrait. Likewise, code 0 is A
                ' landscape and code 1 is A portrait.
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

        ' Each group's printer and format combos are enabled only when at least one checked sheet
        ' has that paper code. With the example above, only the A4 landscape and A2 pairs stay
        ' enabled, and if nothing is checked, all pairs are disabled.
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

    ''' <summary>
    ''' Sets every paper group to colour and logs the action. It mirrors SetAllSW for the
    ''' black/white options.
    ''' </summary>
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

        ' The analytics thread is a background thread, so it does not keep the process alive when
        ' the application exits. It receives the form name as its argument.
        Dim trdDataSending As New Threading.Thread(AddressOf AnalyticDataSender)
        With trdDataSending
            .IsBackground = True
            .Start(Me.Name)
        End With

        ' The texts are localized before the worker starts, so NoPrinter, NoFormat and msgtext are
        ' filled before any background work begins.
        SetFormLanguage()

        ' RunWorkerAsync throws InvalidOperationException if the worker is already busy, so this
        ' call relies on Load running while the worker is idle.
        bgwInitializeSheetListbox.RunWorkerAsync()
    End Sub
End Class
