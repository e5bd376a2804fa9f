Imports System.Drawing
Imports ClosedXML.Excel

''' <summary>
''' The drawing menu's BOM tools BOM2Excel (with its profiles), BOMCrypt and IsDrawn on
''' the sample drawing's BOM "Bill of Materials1" (stubs/SolidWorks/samples/Bracket.SLDDRW).
''' </summary>
Public Class DrawingBomToolsTests

    Private Const Bom As String = "Bill of Materials1"

    ''' <summary>The BOM table of the sample drawing's model, as the tools change it.</summary>
    Private Shared Function Table(doc As ModelDoc2) As XElement
        ' Single throws when no feature, or more than one, has this name, so the test that deletes
        ' the features does not use this helper afterwards.
        Return doc.Xml.Root.Elements("feature").Single(Function(f) f.@name = Bom).Element("table")
    End Function

    Private Shared Function Titles(doc As ModelDoc2) As String()
        ' Titles are the cells of the table's first row, whatever the header attribute says.
        Return Table(doc).Elements("row").First.Elements("cell").Select(Function(c) c.Value).ToArray
    End Function

    ''' <summary>The texts of one column of the table, header row first.</summary>
    Private Shared Function ColumnTexts(doc As ModelDoc2, title As String) As String()
        ' A title missing from the first row gives -1, and ElementAt then throws, so callers ask
        ' only for titles they know exist.
        Dim i = Array.IndexOf(Titles(doc), title)
        Return Table(doc).Elements("row").Select(Function(r) r.Elements("cell").ElementAt(i).Value).ToArray
    End Function

    ' ---------------------------------------------------------------- BOM2Excel

    <Fact>
    Sub BOM2ExcelWritesTheCheckedColumnsFromTheFirstRowIntoANewWorkbook()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim folder = Path.GetDirectoryName(doc.GetPathName.Replace("\", "/"))
        ' Call is needed to run a method on a New expression as a statement.
        DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                Assert.Equal(Bom, frm.cboBOMList.Text)
                ' The folder is given with a trailing backslash, in the form the text box expects.
                frm.txtOutputPath.Text = folder & "\"
                frm.txtBOMFilename.Text = "Bracket BOM"
                frm.chkNewFile.Checked = True
                frm.chkSkipTitle.Checked = True
                frm.txtFirstRow.Value = 3
                ' Column 2 of the transfer panel is DESCRIPTION, which lands in column C.
                CType(frm.pnlTransfer.Controls("chkColumn2"), CheckBox).Checked = False
                frm.cmdSaveBOM2Excel.PerformClick()
            End Sub)
        Using wb As New XLWorkbook(Path.Combine(folder, "Bracket BOM.xlsx"))
            Dim ws = wb.Worksheets.First
            ' Title row skipped, hidden row 3 left out; DESCRIPTION (column C) unchecked.
            Assert.Equal({"", "1", "2", ""}, {2, 3, 4, 5}.Select(Function(r) ws.Cell(r, "A").GetString).ToArray)
            ' Columns keep their table order: B holds the part number and G the material, while
            ' the unchecked C stays empty.
            Assert.Equal("BR-100", ws.Cell(3, "B").GetString)
            Assert.Equal("", ws.Cell(3, "C").GetString)
            Assert.Equal("AC-2002", ws.Cell(4, "E").GetString)
            Assert.Equal("Steel", ws.Cell(3, "G").GetString)
        End Using
    End Sub

    ''' <summary>A column's control of BOM2Excel's transfer panel.</summary>
    Private Shared Function Transfer(Of T As Control)(frm As frmBOM2Excel, name As String, column As Integer) As T
        ' Each column's controls are named with a prefix plus the column index, for example
        ' chkColumn2. A name that is not there gives Nothing, and a control of another type makes
        ' CType throw.
        Return CType(frm.pnlTransfer.Controls(name & column), T)
    End Function

    <Fact>
    Sub BOM2ExcelProfilesAreAddedChosenSavedAndDeleted()
        StartOn("Bracket.SLDDRW")
        ' A random suffix keeps the profile name unique in the shared user settings, so runs do
        ' not collide.
        Dim profile = "Shop" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim chosen As New List(Of String)
        Dim messages = DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                ' A one-line summary of the settings that a profile switch must restore: first
                ' row, skip title, column 2's box and column 0's target.
                Dim state = Function() String.Join(",", frm.txtFirstRow.Value, frm.chkSkipTitle.Checked,
                                                   Transfer(Of CheckBox)(frm, "chkColumn", 2).Checked, Transfer(Of TextBox)(frm, "txtTargetColumn", 0).Text)
                frm.txtFirstRow.Value = 5
                frm.chkSkipTitle.Checked = True
                Transfer(Of CheckBox)(frm, "chkColumn", 2).Checked = False
                Transfer(Of TextBox)(frm, "txtTargetColumn", 0).Text = "K"
                frm.btnAdd.PerformClick()
                ' The newly added profile becomes the selected one.
                chosen.Add(frm.cbProfiles.Text)
                frm.cbProfiles.SelectedItem = "Default"
                ' Switching to Default shows its own values (1, False, True, A); switching back
                ' restores 5, True, False, K.
                chosen.Add(state())
                frm.cbProfiles.SelectedItem = profile
                chosen.Add(state())
                frm.txtFirstRow.Value = 7
                ' Saving writes FirstRow to the BOM2Excel-Profiles section under the key
                ' profile_FirstRow.
                frm.btnSaveProfile.PerformClick()
                chosen.Add(ReadSingleUserSettings("BOM2Excel-Profiles", profile & "_FirstRow"))
                ' Delete asks first; the Yes answer lets it remove the profile from the list and
                ' its keys from the settings.
                frm.btnDeleteProfile.PerformClick()
                chosen.Add(CStr(frm.cbProfiles.Items.Contains(profile)))
            End Sub,
            Function() DialogResult.Yes,
            Sub(f)
                Dim box = TryCast(f, frmInputbox)
                If box Is Nothing Then Return
                ' Both answers go to the same input box: OK with the reserved name leaves the box
                ' open, so the second OK can give the real name.
                box.txtInputtext.Text = "default"   ' refused: reserved
                box.btnOK.PerformClick()
                box.txtInputtext.Text = profile
                box.btnOK.PerformClick()
            End Sub)
        Assert.Equal({profile, "1,False,True,A", "5,True,False,K", "7", "False"}, chosen)
        ' The assert at the end also shows that the SkipTitle key is gone after the delete.
        Assert.Equal(3, messages.Count)   ' the refused name, saved, the delete question
        Assert.Equal("", ReadSingleUserSettings("BOM2Excel-Profiles", profile & "_SkipTitle"))
    End Sub

    <Fact>
    Sub BOM2ExcelAsksBeforeAProfileIsSavedUnderANameItHasAndNoKeepsTheOldOne()
        StartOn("Bracket.SLDDRW")
        Dim profile = "Shop" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim boxes = 0
        Dim messages = DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                frm.txtFirstRow.Value = 5
                ' The first Add stores FirstRow 5. The second Add, with 9, uses the same name and
                ' must ask before overwriting.
                frm.btnAdd.PerformClick()
                frm.txtFirstRow.Value = 9
                frm.btnAdd.PerformClick()
            End Sub,
            Function() DialogResult.No,
            Sub(f)
                Dim box = TryCast(f, frmInputbox)
                If box Is Nothing Then Return
                boxes += 1
                box.txtInputtext.Text = profile
                box.btnOK.PerformClick()
                ' After OK with the taken name and the No answer, the second box is still open;
                ' Cancel closes it.
                If boxes = 2 Then box.btnCancel.PerformClick()
            End Sub)
        Assert.Equal(2, boxes)
        Assert.Contains("already exists", Assert.Single(messages))
        ' The stored profile keeps the 5 from the first Add.
        Assert.Equal("5", ReadSingleUserSettings("BOM2Excel-Profiles", profile & "_FirstRow"))
    End Sub

    <Fact>
    Sub BOM2ExcelFillsAnOpenedTemplateWithHiddenRowsAndSavesItAsAWorkbook()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim folder = Path.GetDirectoryName(doc.GetPathName.Replace("\", "/"))
        Dim template = Path.Combine(folder, "Parts list.xltx")
        Using book As New XLWorkbook()
            ' A template with one sheet and a title in A1, so the fill must keep what the template
            ' already holds.
            book.AddWorksheet("Parts").Cell("A1").Value = "Parts list"
            book.SaveAs(template)
        End Using
        DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                frm.txtOutputPath.Text = folder & "\"
                frm.txtBOMFilename.Text = "Filled"
                ' Without a new file, the workbook comes from txtExcelFile, opened by the template
                ' button before the save.
                frm.chkNewFile.Checked = False
                frm.txtExcelFile.Text = template.Replace("/", "\")
                frm.txtFirstRow.Value = 2
                frm.chkExportHiddenRows.Checked = True
                frm.btnOpenTemplate.PerformClick()
                frm.cmdSaveBOM2Excel.PerformClick()
            End Sub)
        Using wb As New XLWorkbook(Path.Combine(folder, "Filled.xlsx"))
            Dim ws = wb.Worksheet("Parts")
            ' A1 is kept, the header is written at FirstRow 2, and with hidden rows exported all
            ' three items follow, the hidden one included.
            Assert.Equal({"Parts list", "ITEM NO.", "1", "2", "3"}, {1, 2, 3, 4, 5}.Select(Function(r) ws.Cell(r, "A").GetString).ToArray)
            Assert.Equal("QTY.", ws.Cell(2, "F").GetString)
        End Using
    End Sub

    <Fact>
    Sub BOM2ExcelSkipsTheTitleAtTheBottomAlsoWhenHiddenRowsAreLeftOut()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim folder = Path.GetDirectoryName(doc.GetPathName.Replace("\", "/"))
        ' The title row is moved to the end of the table and the header marked as bottom, so
        ' skipping the title must drop the last row instead of the first.
        Dim title = Table(doc).Elements("row").First
        title.Remove()
        Table(doc).Add(title)
        Table(doc).@header = "bottom"
        DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                frm.txtOutputPath.Text = folder & "\"
                frm.txtBOMFilename.Text = "Bottom"
                frm.chkNewFile.Checked = True
                frm.chkSkipTitle.Checked = True
                frm.cmdSaveBOM2Excel.PerformClick()
            End Sub)
        Using wb As New XLWorkbook(Path.Combine(folder, "Bottom.xlsx"))
            ' Both items start at row 1; the moved title and the hidden row are not written.
            Assert.Equal({"1", "2", ""}, {1, 2, 3}.Select(Function(r) wb.Worksheets.First.Cell(r, "A").GetString).ToArray)
        End Using
    End Sub

    <Fact>
    Sub BOM2ExcelStopsOnATargetColumnGivenTwiceAndOnAFileNotToBeOverwritten()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim folder = Path.GetDirectoryName(doc.GetPathName.Replace("\", "/"))
        Dim existing = Path.Combine(folder, "Kept.xlsx")
        ' An existing file that is not a workbook: if it were overwritten, its text would change.
        File.WriteAllText(existing, "not a workbook")
        Dim messages = DriveTool(Of frmBOM2Excel)(Sub() Call New frmBOM2Excel().ShowDialog(),
            Sub(frm)
                frm.txtOutputPath.Text = folder & "\"
                frm.chkNewFile.Checked = True
                frm.txtBOMFilename.Text = "Twice"
                ' Target column B for column 3 repeats a target that another column already uses,
                ' so the first save must stop.
                Transfer(Of TextBox)(frm, "txtTargetColumn", 3).Text = "B"
                frm.cmdSaveBOM2Excel.PerformClick()
                frm.txtBOMFilename.Text = "Kept"
                ' Kept.xlsx exists, and the overwrite question is answered No.
                frm.cmdSaveBOM2Excel.PerformClick()
            End Sub,
            Function() DialogResult.No)
        ' Exactly the two boxes, in order: the repeated target, then the existing file.
        Assert.Equal({ReadFromLanguageFile("frmBOM2Excel", "*1411"), ReadFromLanguageFile("frmBOM2Excel", "*1436")}, messages)
        Assert.False(File.Exists(Path.Combine(folder, "Twice.xlsx")))
        Assert.Equal("not a workbook", File.ReadAllText(existing))
    End Sub

    <Fact>
    Sub OnADrawingWithoutABomAllThreeToolsGiveTheMessage()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' Removing every feature takes the BOM away along with them.
        doc.Xml.Root.Elements("feature").Remove()
        Dim opened As New List(Of Form)
        Dim messages = DriveTool(Of frmDrawing)(AddressOf OpenMenuForCurrentFileType,
            Sub(menu)
                menu.btnBOM2Excel.PerformClick()
                menu.btnBOMCrypt.PerformClick()
                menu.btnIsDrawn.PerformClick()
            End Sub,
            Function() DialogResult.OK,
            Sub(f)
                opened.Add(f)
                ' IsDrawn says so in its Load: it is closed once shown, after the Load.
                If TypeOf f Is frmIsDrawn Then AddHandler f.Shown, Sub() f.BeginInvoke(New Action(Sub() CloseQuietly(f)))
            End Sub)
        ' Each of the three buttons gives the same general message.
        Assert.Equal(Enumerable.Repeat(ReadFromLanguageFile("General", "*1005"), 3), messages)
        ' The opened handler sees every form shown, so this proves that BOM2Excel and BOMCrypt
        ' never showed theirs.
        Assert.Empty(opened.Where(Function(f) TypeOf f Is frmBOM2Excel OrElse TypeOf f Is frmBOMCrypt))
    End Sub

    ' ---------------------------------------------------------------- IsDrawn

    <Fact>
    Sub IsDrawnColoursTheRowsWhoseComponentAViewShows()
        StartOn("Bracket.SLDDRW")
        Dim colours As Color() = Nothing
        Dim sizing As DataGridViewAutoSizeColumnsMode
        DriveTool(Of frmIsDrawn)(Sub() Call New frmIsDrawn().ShowDialog(),
            Sub(frm)
                ' The views are read in the background while the form loads.
                WaitFor(Function() Not frm.bgwLoadDrawingInfos.IsBusy)
                frm.cmbBOM.SelectedItem = Bom
                ' Only the first cell of each row carries the colour read here.
                colours = frm.dgvBOM.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Style.BackColor).ToArray
                frm.rbFill.Checked = True
                ' The Fill option switches the grid's column sizing.
                sizing = frm.dgvBOM.AutoSizeColumnsMode
            End Sub)
        ' Header, Bracket-1 (Default: drawn on Sheet1), Bracket-2 (Long: in no view), a hidden row.
        Assert.Equal({Color.Empty, Color.LightGreen, Color.Empty, Color.Empty}, colours)
        Assert.Equal(DataGridViewAutoSizeColumnsMode.Fill, sizing)
    End Sub

    ' ---------------------------------------------------------------- BOMCrypt

    ''' <summary>Answers VB's InputBox (the other dialog the tool shows) with the text and its OK button.</summary>
    Private Shared Sub AnswerInputBox(f As Form, text As String)
        ' Takes the form's controls and one level of their children, enough to reach the box's
        ' text field and buttons.
        Dim all = f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).ToList
        ' Single throws unless the box has exactly one text box.
        all.OfType(Of TextBox).Single.Text = text
        ' The & mnemonic is removed so a caption of &OK also matches.
        all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
    End Sub

    <Fact>
    Sub BOMCryptWritesTheAlternativeManufacturerAndTheEncryptedOrderNumberForCheckedRows()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim key As String = Nothing
        Dim written As String()() = Nothing
        DriveTool(Of frmBOMCrypt)(Sub() Call New frmBOMCrypt().ShowDialog(),
            Sub(frm)
                frm.cboBOMList.SelectedItem = Bom
                ' Unlocking asks for the word through the InputBox, which the handler answers with
                ' EDIT.
                frm.tglLockMasterCryptCode.Checked = False   ' the InputBox: EDIT
                frm.cmdGenerateCode.PerformClick()
                key = frm.txtMasterCryptCode.Text
                frm.cboManufacturer.Text = "MANUFACTURER"
                frm.cboOrderNr.Text = "ORDER NO."
                frm.txtALTManufacturer.Text = "Our Company"
                frm.obEncrypt.Checked = True
                frm.cmdUncheckAll.PerformClick()
                ' After unchecking all, only the first BOM row is checked.
                frm.lstBOMSelect.Items(0).Checked = True
                frm.cmdSetPartCrypt.PerformClick()
                ' Read before Remove, because Remove takes the added columns away again.
                written = {ColumnTexts(doc, "MANUFACTURER'"), ColumnTexts(doc, "ORDER NO.'")}
                frm.cmdDelPartCrypt.PerformClick()
            End Sub,
            Function() DialogResult.OK,
            Sub(f)
                If f.Controls.OfType(Of TextBox).Any Then AnswerInputBox(f, "EDIT")
            End Sub)
        ' The generated master key is 36 letters and digits.
        Assert.Matches("^[0-9A-Za-z]{36}$", key)
        ' Row 1 checked: alternative name and encrypted number; row 2 copied; the hidden row too.
        Assert.Equal({"MANUFACTURER'", "Our Company", "Acme", ""}, written(0))
        Assert.Equal("ORDER NO.'", written(1)(0))
        ' With the key, CleanEncryptSTR turns the written text back into the order number; the
        ' next line checks that it was stored encrypted.
        Assert.Equal("AC-1001", CleanEncryptSTR(written(1)(1), key, False))
        Assert.NotEqual("AC-1001", written(1)(1))
        Assert.Equal("AC-2002", written(1)(2))
        ' Remove took the added columns away again; the hidden column is shown since the start.
        Assert.Equal({"ITEM NO.", "PART NUMBER", "DESCRIPTION", "MANUFACTURER", "ORDER NO.", "QTY.", "MATERIAL"}, Titles(doc))
        Assert.DoesNotContain(Table(doc).Elements("column"), Function(c) c.@hidden = "1")
    End Sub

    <Fact>
    Sub BOMCryptChecksItsInputsInTurnAndKeepsTheKeyLockedWithoutEdit()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim word = "EDIT"
        Dim locked As Boolean
        Dim messages = DriveTool(Of frmBOMCrypt)(Sub() Call New frmBOMCrypt().ShowDialog(),
            Sub(frm)
                frm.cboBOMList.SelectedItem = Bom
                frm.tglLockMasterCryptCode.Checked = True
                ' Changing the answer word makes the unlock fail, so the key must stay locked and
                ' read-only.
                word = "edit it"
                frm.tglLockMasterCryptCode.Checked = False
                locked = frm.tglLockMasterCryptCode.Checked AndAlso frm.txtMasterCryptCode.ReadOnly
                frm.txtMasterCryptCode.Text = ""
                frm.obEncrypt.Checked = True
                ' No manufacturer and no order column chosen, so each Set click below stops at the
                ' next check in turn.
                frm.cboManufacturer.SelectedIndex = -1
                frm.cboOrderNr.SelectedIndex = -1
                frm.cmdUncheckAll.PerformClick()
                frm.cmdSetPartCrypt.PerformClick()   ' no row checked
                frm.cmdCheckAll.PerformClick()
                frm.cmdSetPartCrypt.PerformClick()   ' no column chosen
                frm.cboManufacturer.Text = "MANUFACTURER"
                frm.cmdSetPartCrypt.PerformClick()   ' no order number column
                frm.cboOrderNr.Text = "ORDER NO."
                frm.cmdSetPartCrypt.PerformClick()   ' no master key
            End Sub,
            Function() DialogResult.OK,
            Sub(f)
                If f.Controls.OfType(Of TextBox).Any Then AnswerInputBox(f, word)
            End Sub)
        Assert.True(locked)
        ' Five messages: the first comes before the Set clicks, then one for each click in the
        ' order of its check.
        Assert.Equal({"*1524", "*1509", "*1510", "*1512", "*1508"}.Select(Function(k) ReadFromLanguageFile("frmBOMCrypt", k)), messages)
        ' No column title ending in a prime was added, so no Set click changed the table.
        Assert.DoesNotContain(Titles(doc), Function(t) t.EndsWith("'"))
    End Sub

    <Fact>
    Sub BOMCryptRemoveBeforeABomIsChosenShowsTheFormAgain()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' No BOM chosen at an earlier start either.
        WritePrivateProfileStringA("frmBOMCrypt", "cboBOMList", Nothing, UserINIPath)
        Dim shown As Boolean
        DriveTool(Of frmBOMCrypt)(Sub() Call New frmBOMCrypt().ShowDialog(),
            Sub(frm)
                frm.cmdDelPartCrypt.PerformClick()
                ' After Remove with no BOM chosen, the form is shown again.
                shown = frm.Visible
            End Sub)
        Assert.True(shown)
        Assert.Equal({"ITEM NO.", "PART NUMBER", "DESCRIPTION", "MANUFACTURER", "ORDER NO.", "QTY.", "MATERIAL"}, Titles(doc))
    End Sub

End Class
