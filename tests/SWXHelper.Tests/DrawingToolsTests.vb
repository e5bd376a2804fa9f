Imports System.Reflection
Imports System.Drawing
Imports Microsoft.Win32

''' <summary>
''' The drawing tools DRWSaveAs, RenameSheets, Watermark and ViewManager, each opened from the
''' drawing menu on a copy of the sample drawing.
''' </summary>
Public Class DrawingToolsTests

    ''' <summary>
    ''' Opens the drawing menu, clicks its button of the given name and drives the tool form that
    ''' opens with act (TestHost.DriveTool). Message boxes are closed (Cancel); a font or colour
    ''' dialog takes what it offers. Returns the texts of the message boxes.
    ''' </summary>
    Private Shared Function RunTool(Of T As Form)(button As String, act As Action(Of T)) As List(Of String)
        ' Collects every other form the tool shows, so each can be disposed after the drive.
        Dim others As New List(Of Form)
        Dim messages = DriveTool(Of T)(AddressOf OpenMenuForCurrentFileType, act, Function() DialogResult.Cancel,
            Sub(f)
                others.Add(f)
                If TypeOf f Is frmDrawing Then
                    ' Find searches nested controls, and Single needs exactly one button with that
                    ' name. The menu is closed after the click, unless the click already disposed
                    ' it.
                    CType(f.Controls.Find(button, True).Single, Button).PerformClick()
                    If Not f.IsDisposed Then CloseQuietly(f)
                ElseIf f.GetType.DeclaringType IsNot Nothing AndAlso GetType(CommonDialog).IsAssignableFrom(f.GetType.DeclaringType) Then
                    AllControls(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                End If
            End Sub)
        ' Closed dialogs stay undisposed; left to the finalizer they fail at the runner's end.
        For Each f In others
            f.Dispose()
        Next
        Return messages
    End Function

    Private Shared Function Views(doc As ModelDoc2) As IEnumerable(Of XElement)
        ' Descendants finds views at any depth, across every sheet.
        Return doc.Xml.Descendants("view")
    End Function

    <Fact>
    Sub DRWSaveAsExportsTheCheckedSheetsInEachFormatAndReturnsToTheActiveSheet()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim out = Path.Combine(Folder(doc), "out")
        Directory.CreateDirectory(out)
        Dim formats = {"DXF", "DWG", "TIF", "JPG", "PNG", "PSD", "PDF"}
        Dim messages = RunTool(Of frmDRWSaveAs)("btnDRWSaveAs",
            Sub(f)
                f.cmdUncheckAll.PerformClick()
                ' Only the second sheet, Sheet2, is checked.
                f.lstSheetnames.Items(1).Checked = True
                For Each box In {f.chkDXF, f.chkDWG, f.chkTIF, f.chkJPG, f.chkPNG, f.chkPSD, f.chkPDF}
                    box.Checked = True
                Next
                f.cmdAllFarb.PerformClick()
                f.obPDFSW.Checked = True
                f.cboPNGdpi.SelectedItem = "300"
                ' With format folders, each file goes into a subfolder named after its extension.
                f.chkFormatFolders.Checked = True
                f.chkPrefix.Checked = True
                f.txtPrefix.Text = "P_"
                f.chkSuffix.Checked = True
                f.txtSuffix.Text = "_rev:A"
                f.chkManualPath.Checked = True
                f.txtFolderPath.Text = out
                f.cmdSaveFiles.PerformClick()
                ' The export runs in the background; the form is enabled again once it has
                ' finished.
                WaitFor(Function() Not f.bgwSaveFiles.IsBusy AndAlso f.Enabled)
            End Sub)
        Assert.Empty(messages)
        For Each ext In formats
            ' The colon in the suffix is written as an underscore in the file name.
            Dim written = Path.Combine(out, ext, "P_Sheet2_rev_A." & ext)
            ' The written files are text, and their third line names the exported sheet.
            Assert.Equal("Sheets: Sheet2", File.ReadLines(written)(2))
        Next
        ' One file per format, and nothing else under the folder.
        Assert.Equal(formats.Length, Directory.GetFiles(out, "*", SearchOption.AllDirectories).Length)
        Assert.Contains("Version: 8", File.ReadLines(Path.Combine(out, "DXF", "P_Sheet2_rev_A.DXF")))
        Assert.Equal({"Color: 1", "Dpi: 300"}, File.ReadLines(Path.Combine(out, "PNG", "P_Sheet2_rev_A.PNG")).Skip(4))
        Assert.Contains("Color: False", File.ReadLines(Path.Combine(out, "PDF", "P_Sheet2_rev_A.PDF")))
        ' The export must leave Sheet1 active again.
        Assert.Equal("Sheet1", CType(doc.GetCurrentSheet, Sheet).GetName)
    End Sub

    <Fact>
    Sub DRWSaveAsOffersSetupOnlyWhenSolidWorksShowsExportsAndWritesTheRegFile()
        StartOn("Bracket.SLDDRW")
        Dim key = "HKCU\Software\Solidworks\Solidworks 2024\Export Settings\View PDF After Saving"
        Dim regFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DrawingSaveAs.reg")
        ' Deleted first, so the later assertion can only see a file written by this run.
        File.Delete(regFile)
        Dim enabled As New List(Of Boolean)
        ' Without the registry value, Setup is disabled.
        RunTool(Of frmDRWSaveAs)("btnDRWSaveAs", Sub(f) enabled.Add(f.cmdSetup.Enabled))
        RegistrySchreiben(key, "1", "REG_DWORD")
        Try
            RunTool(Of frmDRWSaveAs)("btnDRWSaveAs",
                Sub(f)
                    enabled.Add(f.cmdSetup.Enabled)
                    f.cmdSetup.PerformClick()
                End Sub)
        Finally
            ' The value is removed in Finally so the registry is left without it for later tests.
            Registry.CurrentUser.OpenSubKey("Software\Solidworks\Solidworks 2024\Export Settings", True).DeleteValue("View PDF After Saving")
        End Try
        Assert.Equal({False, True}, enabled)
        ' The written file sets the value to 0.
        Assert.Contains("""View PDF After Saving""=dword:00000000", File.ReadAllLines(regFile))
    End Sub

    <Fact>
    Sub DRWSaveAsNeedsAFormatAndAnExistingFolder()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim messages = RunTool(Of frmDRWSaveAs)("btnDRWSaveAs",
            Sub(f)
                f.chkManualPath.Checked = True
                f.txtFolderPath.Text = Path.Combine(Folder(doc), "missing")
                f.chkPDF.Checked = True
                ' The folder does not exist, so this save stops at the first check.
                f.cmdSaveFiles.PerformClick()
                f.txtFolderPath.Text = Folder(doc)
                For Each box In {f.chkDXF, f.chkDWG, f.chkTIF, f.chkJPG, f.chkPNG, f.chkPSD, f.chkPDF}
                    box.Checked = False
                Next
                ' The folder exists now, but no format is checked, so this save stops at the
                ' second message.
                f.cmdSaveFiles.PerformClick()
            End Sub)
        Assert.Equal({ReadFromLanguageFile("frmDRWSaveAs", "*1837"), ReadFromLanguageFile("frmDRWSaveAs", "*1816")}, messages)
    End Sub

    <Fact>
    Sub RenameSheetsNamesEachSheetByNumberPropertyAndPaperSize()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim properties As Object() = Nothing
        RunTool(Of frmRenameSheets)("btnRenameSheets",
            Sub(f)
                ' The form is disabled while it loads; the test waits until it is enabled.
                WaitFor(Function() f.Enabled)
                properties = f.cboProperties.Items.Cast(Of Object).ToArray
                f.cboProperties.SelectedItem = "PartNo"
                f.cboSign.SelectedItem = "_"
                f.cmdRenameSheets.PerformClick()
                WaitFor(Function() f.Enabled)
            End Sub)
        ' Only PartNo is offered as a property.
        Assert.Equal({"PartNo"}, properties)
        ' Sheet2 shows the assembly, whose configuration has no PartNo.
        Assert.Equal({"01_BR-100_A4", "02__A4"}, CType(doc.GetSheetNames, String()))
        Assert.Equal("01_BR-100_A4", CType(doc.GetCurrentSheet, Sheet).GetName)
    End Sub

    <Fact>
    Sub WatermarkSetsOneCentredNoteOnTheCheckedSheetsFormatAndDeletesIt()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' The font and colour are preset in the user INI so the note can be checked against them.
        WritePrivateProfileStringA("frmWatermark", "TypeFaceName", "Arial", UserINIPath)
        WritePrivateProfileStringA("frmWatermark", "Color", "65280", UserINIPath)
        Dim listed, afterSet, afterDelete As String()
        Dim marks As List(Of XElement) = Nothing
        Dim owners As String() = Nothing
        RunTool(Of frmWatermark)("btnWatermarks",
            Sub(f)
                WaitFor(Function() f.Enabled)
                listed = f.lstSheetnames.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray
                f.txtWatermark.Text = "CONFIDENTIAL"
                f.lstSheetnames.Items(1).Checked = True
                f.cmdWatermark.PerformClick()
                ' Clicking twice must still leave a single note.
                f.cmdWatermark.PerformClick()
                afterSet = f.lstSheetnames.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray
                marks = doc.Xml.Descendants("note").Where(Function(n) n.@name = "WM-SWXHelper").ToList
                ' Each owner is the sheet name and the element that holds the note, so
                ' "Sheet2/format" means the note is on Sheet2's sheet format.
                owners = marks.Select(Function(n) n.Parent.Parent.@name & "/" & n.Parent.Name.LocalName).ToArray
                f.cmdDeleteSelected.PerformClick()
                afterDelete = f.lstSheetnames.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray
            End Sub)
        Assert.Equal({"NONE", "NONE"}, listed)
        Assert.Equal({"NONE", "CONFIDENTIAL"}, afterSet)
        Assert.Equal({"Sheet2/format"}, owners)
        Dim mark = marks.Single
        Assert.Equal({"CONFIDENTIAL", "65280", "Arial", "1"}, {mark.@text, mark.@color, mark.@font, mark.@behindsheet})
        Assert.Equal(Math.PI / 4, CDbl(mark.@angle), 5)
        Dim extent = CType(New Note(doc, mark).GetExtent, Double())
        ' The note's x plus half its width, taken from the extent's first and fourth values, must
        ' be 0.1485, half of 0.297, so the note sits centred across the sheet.
        Assert.Equal(0.297 / 2, CDbl(mark.@x) + (extent(3) - extent(0)) / 2, 5)
        Assert.Equal({"NONE", "NONE"}, afterDelete)
        Assert.Empty(doc.Xml.Descendants("note").Where(Function(n) n.@name = "WM-SWXHelper"))
        ' The watermark text is kept in the user settings.
        Assert.Equal("CONFIDENTIAL", ReadSingleUserSettings("frmWatermark", "txtWatermark"))
    End Sub

    <Fact>
    Sub WatermarkKeepsTheChosenFontAndColourInTheUserSettings()
        StartOn("Bracket.SLDDRW")
        ' Placeholders that the choices from the dialogs must replace.
        WritePrivateProfileStringA("frmWatermark", "TypeFaceName", "none yet", UserINIPath)
        WritePrivateProfileStringA("frmWatermark", "Color", "1", UserINIPath)
        Dim chosen As Font = Nothing, colour As Color
        RunTool(Of frmWatermark)("btnWatermarks",
            Sub(f)
                WaitFor(Function() f.Enabled)
                f.cmdFont.PerformClick()
                f.cmdChangeColor.PerformClick()
                ' RunTool clicks OK in both dialogs, so these are the values the dialogs offered.
                chosen = f.FontDialog.Font
                colour = f.ColorDialog.Color
            End Sub)
        Assert.Equal(chosen.Name, ReadSingleUserSettings("frmWatermark", "TypeFaceName"))
        Assert.Equal(CStr(chosen.Size), ReadSingleUserSettings("frmWatermark", "CharHeightInPts"))
        ' The colour is stored as a Win32 colour number.
        Assert.Equal(CStr(ColorTranslator.ToWin32(colour)), ReadSingleUserSettings("frmWatermark", "Color"))
    End Sub

    <Fact>
    Sub ViewManagerDeletesDanglingAnnotationsAndNotesScalesThatDifferFromTheSheet()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim scaleNotes As String() = Nothing
        RunTool(Of frmViewManager)("btnViewManager",
            Sub(f)
                ' Deleting dangling annotations leaves the first view with only "Break all edges",
                ' as asserted below.
                f.btnDeleteDangling.PerformClick()
                f.chkScaleNotesUseSheetScale.Checked = True
                f.chkScaleNotesDeleteIfSame.Checked = True
                f.btnSetScaleNote.PerformClick()
                ' Only Drawing View3 differs from the sheet scale, so only it gets a scale note;
                ' the note's text refers to the view scale property.
                scaleNotes = doc.Xml.Descendants("note").Where(Function(n) n.@name = "SCALE-SWXHelper").Select(Function(n) n.Parent.@name & ": " & n.@text & " at " & n.@x & " " & n.@y).ToArray
                ' The user sets the view to the sheet scale: its scale note goes.
                Views(doc).Single(Function(v) v.@name = "Drawing View3").SetAttributeValue("scale", "1 1")
                f.btnSetScaleNote.PerformClick()
            End Sub)
        Assert.Equal({"Break all edges"}, Views(doc).First.Elements("note").Select(Function(n) n.@text))
        Assert.Equal({"Drawing View3: $PRP:""SW-ViewScale(View Scale)"" at 0.2 0.105"}, scaleNotes)
        Assert.Empty(doc.Xml.Descendants("note").Where(Function(n) n.@name = "SCALE-SWXHelper"))
        ' UseSheetScale set the view's usesheetscale attribute to 1.
        Assert.Equal("1", Views(doc).Single(Function(v) v.@name = "Drawing View3").@usesheetscale)
    End Sub

    <Fact>
    Sub ViewManagerHidesViewsOutsideTheSheetAndShowsThemAgain()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim hidden, shownAgain As String()
        RunTool(Of frmViewManager)("btnViewManager",
            Sub(f)
                f.btnHideOutterViews.PerformClick()
                ' Only Drawing View7 lies outside the sheet, so it is the only view hidden.
                hidden = Views(doc).Where(Function(v) v.@suppressed = "1").Select(Function(v) v.@name).ToArray
                f.btnShowOutterViews.PerformClick()
                shownAgain = Views(doc).Where(Function(v) v.@suppressed = "1").Select(Function(v) v.@name).ToArray
                ' A view suppressed by hand: Show All must show it too, not only the views hidden
                ' as outside the sheet.
                Views(doc).First.SetAttributeValue("suppressed", "1")
                f.btnShowAllViews.PerformClick()
            End Sub)
        Assert.Equal({"Drawing View7"}, hidden)
        Assert.Empty(shownAgain)
        Assert.Empty(Views(doc).Where(Function(v) v.@suppressed = "1"))
    End Sub

    <Fact>
    Sub ViewManagerLinksTheSheetsViewsToTheBomSetsDraftQualityAndExcludesFasteners()
        Dim doc = StartOn("Bracket.SLDDRW")
        RunTool(Of frmViewManager)("btnViewManager",
            Sub(f)
                f.btnLoadBOM.PerformClick()
                f.btnConnectWithBOM.PerformClick()
                f.rbViewQualityDraft.Checked = True
                f.btnSetQuality.PerformClick()
                f.rbExcludeFastenersSetOrUpdate.Checked = True
                f.btnExcludeFasteners.PerformClick()
            End Sub)
        Dim sheet1 = doc.Xml.Root.Elements("sheet").First.Elements("view")
        ' Every view on Sheet1 is linked to the BOM and set to draft quality, stored as facetted
        ' 1.
        Assert.All(sheet1, Sub(v) Assert.Equal({"Bill of Materials1", "1"}, {v.@bom, v.@facetted}))
        ' The view on the other sheet gets no BOM link.
        Assert.Null(Views(doc).Last.@bom)
        ' Only the section view excludes fasteners.
        Assert.Equal({"Section View A-A"}, Views(doc).Where(Function(v) v.@excludefasteners = "1").Select(Function(v) v.@name))
    End Sub

    <Fact>
    Sub ViewManagerRenumbersTheViewsAcrossAllSheets()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' Numbering runs across every sheet: the section view keeps its name but takes number 3,
        ' so the views after it become View4 and View5.
        RunTool(Of frmViewManager)("btnViewManager", Sub(f) f.btnRenumberViews.PerformClick())
        ' The section view keeps its name but takes a number.
        Assert.Equal({"Drawing View1", "Drawing View2", "Section View A-A", "Drawing View4", "Drawing View5"}, Views(doc).Select(Function(v) v.@name))
    End Sub

End Class
