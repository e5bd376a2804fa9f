''' <summary>
''' Drawing menu: WorkpieceEdges and InspectionDimensions, each opened from the
''' drawing menu on a copy of the sample drawing.
''' </summary>
Public Class WorkpieceEdgesAndInspectionDimensionsTests

    ''' <summary>
    ''' Opens the drawing menu, clicks the given menu button and drives the tool form it opens
    ''' through TestHost.DriveTool (message boxes answered with reply, else Yes or OK); returns
    ''' the texts of the message boxes.
    ''' </summary>
    Private Shared Function FromDrawingMenu(Of T As Form)(button As String, steps As Action(Of T), Optional reply As Func(Of DialogResult) = Nothing) As List(Of String)
        Return DriveTool(Of T)(AddressOf OpenMenuForCurrentFileType, steps, reply,
            Sub(f)
                If TypeOf f Is frmDrawing Then
                    Click(f, button)
                    CloseQuietly(f)
                End If
            End Sub)
    End Function

    Private Shared Sub Click(f As Form, button As String)
        ' Find searches child controls recursively, and Single throws when no control or more than
        ' one control has the name, so a renamed or duplicated button fails the test instead of
        ' being skipped silently.
        CType(f.Controls.Find(button, True).Single, Button).PerformClick()
    End Sub

    Private Shared Function Sheet1(doc As ModelDoc2) As XElement
        ' Takes the first sheet element in document order, and First throws if the drawing has no
        ' sheet. The tests treat this element as Sheet1.
        Return doc.Xml.Root.Elements("sheet").First
    End Function

    <Fact>
    Sub WorkpieceEdgesMakesTheBlockAtThePaperPositionAndTheBurrSymbolAsksForText()
        ' The position settings are written before the menu is opened, so the tool form finds them
        ' when it loads. The values are millimetres: 150 and 30 come back on the instance as 0.15
        ' and 0.03 at the assertion further down.
        Dim doc = StartOn("Bracket.SLDDRW")
        WriteSingleUserSettings("frmWorkpieceEdges", "txtXPos6", "150")
        WriteSingleUserSettings("frmWorkpieceEdges", "txtYPos6", "30")
        Dim burr As XElement = Nothing
        ' Set inside the callback and asserted after it, because the burr block is deleted before
        ' the callback returns.
        Dim blocksBefore = 0
        Dim messages = FromDrawingMenu(Of frmWorkpieceEdges)("btnWorkpieceEdges",
            Sub(w)
                ' Sheet1 is A4 landscape (paper 6): its position comes from the user settings.
                Assert.Equal(150D, w.txtXPos6.Value)
                ' The four tolerance texts are entered in upper/lower order here. The block's
                ' notes come back lower-first (-0.1, +0.3, -0.2, +0.2), as the note assertion
                ' shows.
                w.txtAllgemeinAussenOben.Text = "+0.3"
                w.txtAllgemeinAussenUnten.Text = "-0.1"
                w.txtAllgemeinInnenOben.Text = "+0.2"
                w.txtAllgemeinInnenUnten.Text = "-0.2"
                w.btnGenerate.PerformClick()
                ' Empty burr text: only the message.
                w.txtSpezBeliebigOben.Text = ""
                ' Blank and whitespace-only texts count as empty. The message list holds exactly
                ' one entry, so this click gives the one message and the later click with 0.5
                ' gives none.
                w.txtSpezBeliebigUnten.Text = " "
                w.btnGenerateSpecSign.PerformClick()
                w.txtSpezBeliebigOben.Text = "0.5"
                w.btnGenerateSpecSign.PerformClick()
                ' After the second symbol click, the last feature is the burr definition. The
                ' reference is kept so its lines and note can still be checked after the
                ' definition is dropped from the document.
                burr = doc.Xml.Root.Elements("feature").Last
                ' The user deletes the burr symbol from the sheet; its definition goes unused.
                blocksBefore = doc.Xml.Root.Elements("feature").Count(Function(e) CStr(e.@type) = "SketchBlockDef")
                Sheet1(doc).Elements("blockinstance").Last.Remove()
                ' With its only instance gone, the burr definition is unused and should be
                ' removed. The edges block keeps its instance, which is why Single finds exactly
                ' one definition afterwards.
                w.btnDeleteUnusedBlocks.PerformClick()
            End Sub)
        Assert.Equal({ReadFromLanguageFile("frmWorkpieceEdges", "*3713")}, messages)
        Dim blocks = doc.Xml.Root.Elements("feature").Where(Function(e) CStr(e.@type) = "SketchBlockDef").ToList
        Assert.Equal(2, blocksBefore)
        Dim edges = blocks.Single
        Assert.Equal(16, edges.Elements("sketchline").Count)
        Assert.Equal(2, edges.Elements("hatch").Count(Function(h) CStr(h.@solid) = "1"))
        Assert.Equal({"-0.1", "+0.3", "-0.2", "+0.2"}, edges.Elements("note").Select(Function(n) CStr(n.@text)))
        ' The placed instance is matched to the definition by the definition's name attribute, and
        ' Single fails if the sheet holds no such instance or more than one.
        Dim instance = Sheet1(doc).Elements("blockinstance").Single(Function(b) CStr(b.@definition) = CStr(edges.@name))
        Assert.Equal("PE-SWXHelper", CStr(instance.@name))
        Assert.Equal({0.15, 0.03}, {CDbl(instance.@x), CDbl(instance.@y)})
        ' The burr symbol: two lines and its one note, left where it was drawn.
        Assert.Equal(2, burr.Elements("sketchline").Count)
        Assert.Equal("0.5", CStr(burr.Elements("note").Single.@text))
        ' A Nothing parent shows the burr definition was detached from the document, while its own
        ' content stays intact.
        Assert.Null(burr.Parent)
    End Sub

    <Fact>
    Sub InspectionDimensionsListsNumbersAndWritesThemIntoTheAnnotations()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim rows As List(Of String) = Nothing
        Dim numbers As List(Of String) = Nothing
        Dim picture As String = Nothing
        FromDrawingMenu(Of frmInspectionDimensions)("btnInspectionDimensions",
            Sub(f)
                Dim grid = CType(f.Controls.Find("dgvDimensions", True).Single, DataGridView)
                ' Each row is flattened to "Type Nominal | upper limit | lower limit", so the
                ' whole grid can be compared as text after the callback.
                rows = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Type").Value & " " & r.Cells("Nennmaß").Value & " | " & r.Cells("OberesAbmaß").Value & " | " & r.Cells("UnteresAbmaß").Value)).ToList
                CType(f.Controls.Find("btnCheckAll", True).Single, Button).PerformClick()
                ' A click on the zoom picture of the diameter row shows the drawing's bitmap there.
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("img").Index, 1)})
                ' OnCellClick is protected, so the click on the img cell of row 1 (the diameter
                ' row) is raised through reflection. The preview is then found by name, and Single
                ' fails unless exactly one such form opened.
                Dim preview = Application.OpenForms.Cast(Of Form).Single(Function(p) p.Name = "Preview")
                ' ImageLocation holds the file path of the shown bitmap; its name and size are
                ' checked after the callback.
                picture = CType(preview.Controls("pictureBox"), PictureBox).ImageLocation
                preview.Close()
                ' The flatness row moves to the top; numbering starts at 9.
                grid.CurrentCell = grid.Rows(2).Cells("Number")
                ' Flatness starts at index 2, and two moves up bring it to the top. Numbering from
                ' 9 then gives Flatness 9, Length 10, Diameter 11, Parallelism 12.
                Click(f, "btnMoveRowUp")
                Click(f, "btnMoveRowUp")
                CType(f.Controls.Find("txtStartAtNumber", True).Single, TextBox).Text = "9"
                Click(f, "btnNumbering")
                ' Moved down again, then sorted back by number (9 before 10, as numbers).
                Click(f, "btnMoveRowDown")
                Click(f, "btnMoveRowDown")
                ' Sorting as text would put "10" before "9". The expected order 9, 10, 11, 12
                ' shows the sort compares numbers.
                Click(f, "btnSortByNumber")
                numbers = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Number").Value) & " " & CStr(r.Cells("Type").Value)).ToList
                CType(f.Controls.Find("btnSetInspections", True).Single, Button).PerformClick()
            End Sub)
        ' Limits are nominal plus and minus the deviations: 100 ±0.1 gives 100.1 and 99.9, and Ø20
        ' +0.1/-0.2 gives Ø20.1 and Ø19.8. Geometric tolerances show ------ in both limit columns.
        Assert.Equal({"Length 100 ±0.1 | 100.1 | 99.9", "Diameter Ø20 +0.1 / -0.2 | Ø20.1 | Ø19.8",
                      "Flatness 0.05 | ------ | ------", "Parallelism 0.1 / A | ------ | ------"}, rows)
        Assert.Equal({"9 Flatness", "10 Length", "11 Diameter", "12 Parallelism"}, numbers)
        Assert.EndsWith("_preview.bmp", picture)
        ' NativePath turns the stored location into a path that can be opened here, and Using
        ' disposes the bitmap so its file is released.
        Using bmp As New Drawing.Bitmap(NativePath(picture))
            Assert.Equal(1000, bmp.Width)
        End Using
        Dim view = Sheet1(doc).Elements("view").First
        Dim dims = view.Elements("dimension").ToList
        Assert.Equal("<border type=13 name=SWXID>#10</border>", CStr(dims(0).@text3))
        Assert.Equal("<border type=13 name=SWXID>#11</border>", CStr(dims(1).@text3))
        ' The third dimension gets no number text.
        Assert.Null(dims(2).@text3)
        ' Flatness (9) and parallelism (12) sit on the same gtol, so both numbers are joined in
        ' its one text.
        Assert.Equal("<border type=13 name=SWXID>#9</border><border type=13 name=SWXID>#12</border>", CStr(view.Element("gtol").@text))
    End Sub

    <Fact>
    Sub InspectionDimensionsOnADrawingWithoutInspectionDimensionsListsNone()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' Without gtols and without inspection flags, nothing qualifies for the list. Sorting an
        ' empty grid must still work without error.
        doc.Xml.Root.Descendants("gtol").Remove()
        doc.Xml.Root.Descendants("dimension").Attributes("inspection").Remove()
        ' Starting at -1 distinguishes a callback that never ran from a grid with zero rows.
        Dim count = -1
        FromDrawingMenu(Of frmInspectionDimensions)("btnInspectionDimensions",
            Sub(f)
                Click(f, "btnSortByNumber")
                count = CType(f.Controls.Find("dgvDimensions", True).Single, DataGridView).Rows.Count
            End Sub)
        Assert.Equal(0, count)
    End Sub

    <Fact>
    Sub InspectionDimensionsGivesAnAngleWithASymmetricToleranceBothLimits()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' 30° ±0.5°, in radians.
        Sheet1(doc).Elements("view").First.Add(New XElement("dimension", New XAttribute("name", "D3@Sketch1@Bracket.Part"), New XAttribute("value", Math.PI / 6),
            New XAttribute("angular", "1"), New XAttribute("inspection", "1"), New XAttribute("tolerance", "4"), New XAttribute("tolmax", Math.PI / 360), New XAttribute("x", "0.12"), New XAttribute("y", "0.12")))
        Dim limits As String = Nothing
        FromDrawingMenu(Of frmInspectionDimensions)("btnInspectionDimensions",
            Sub(f)
                ' The angle row is found by its nominal text, which starts with "30" once
                ' converted to degrees.
                Dim angle = CType(f.Controls.Find("dgvDimensions", True).Single, DataGridView).Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Nennmaß").Value).StartsWith("30"))
                limits = CStr(angle.Cells("OberesAbmaß").Value) & " | " & CStr(angle.Cells("UnteresAbmaß").Value)
            End Sub)
        Assert.Equal("30.5° | 29.5°", limits)
    End Sub

    <Fact>
    Sub InspectionDimensionsAsksBeforeLeavingAndMakesTheTablesOnTheSheetAndInExcel()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim folder = TestHost.Folder(doc)
        ' Replies are handed out in the order the message boxes appear. The first, No, answers the
        ' leave-tab question; once the queue is empty, every further box gets OK.
        Dim answers As New Queue(Of DialogResult)({DialogResult.No, DialogResult.OK, DialogResult.Cancel, DialogResult.OK})
        Dim pages As New List(Of Integer)
        Dim shownAfterCancel As Boolean
        Dim messages = FromDrawingMenu(Of frmInspectionDimensions)("btnInspectionDimensions",
            Sub(f)
                Dim tabs = CType(f.Controls.Find("tabSection", True).Single, TabControl)
                CType(f.Controls.Find("btnCheckAll", True).Single, Button).PerformClick()
                ' Unsaved: leaving the tab asks, No stays on the numbering page.
                tabs.SelectedIndex = 1
                ' After No the tab stays on page 0, the first entry in the expected pages.
                pages.Add(tabs.SelectedIndex)
                ' Mono leaves the page hidden when the Selecting handler turns back to it.
                tabs.TabPages(0).Show()
                CType(f.Controls.Find("btnSetInspections", True).Single, Button).PerformClick()
                tabs.SelectedIndex = 1
                ' Once the numbers are set there is nothing unsaved, so switching to page 1 goes
                ' through.
                pages.Add(tabs.SelectedIndex)
                Dim onSheet = CType(f.Controls.Find("btnCreateTableOnSheet", True).Single, Button)
                onSheet.PerformClick()
                ' Again: the older table is replaced (OK), then kept (Cancel).
                onSheet.PerformClick()
                onSheet.PerformClick()
                ' After Cancel keeps the older table, the tool form must still be showing.
                shownAfterCancel = f.Visible
                ' The output path ends with a backslash so the file name can be appended directly;
                ' the folder becomes Inspection.xlsx in the file check.
                CType(f.Controls.Find("txtOutputPath", True).Single, TextBox).Text = WindowsPath(folder) & "\"
                CType(f.Controls.Find("txtFileName", True).Single, TextBox).Text = "Inspection"
                CType(f.Controls.Find("btnCreateTableInExcel", True).Single, Button).PerformClick()
            End Sub,
            Function() If(answers.Count > 0, answers.Dequeue, DialogResult.OK))
        Assert.Equal({0, 1}, pages)
        Assert.Equal(4, messages.Count)
        Assert.True(shownAfterCancel)
        Dim table = doc.Xml.Root.Descendants("table").Single(Function(t) CStr(t.@type) = "general")
        Assert.Equal("SWXHelper-InspectionTable", CStr(table.@name))
        ' Header and four rows, the four base columns and the optional ones checked by default.
        Assert.Equal(5, table.Elements("row").Count)
        ' Indexes are zero-based: row 1 is the first data row, column 2 holds the type and column
        ' 3 the nominal.
        Dim cell = Function(r As Integer, c As Integer) table.Elements("row")(r).Elements("cell")(c).Value
        Assert.Equal("Length", cell(1, 2))
        Assert.Equal("Ø20 +0.1 / -0.2", cell(2, 3))
        Assert.True(File.Exists(Path.Combine(folder, "Inspection.xlsx")))
    End Sub

    <Fact>
    Sub OnA1To2SheetTheEdgeSymbolIsDrawnAndPlacedTwiceAsLarge()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' Sheet2 (1:2) is the current sheet.
        For Each sheet In doc.Xml.Root.Elements("sheet")
            ' Exactly one sheet is marked active, Sheet2, so the tool works at its 1:2 scale.
            sheet.SetAttributeValue("active", If(CStr(sheet.@name) = "Sheet2", "1", "0"))
        Next
        WriteSingleUserSettings("frmWorkpieceEdges", "txtXPos6", "200")
        WriteSingleUserSettings("frmWorkpieceEdges", "txtYPos6", "80")
        FromDrawingMenu(Of frmWorkpieceEdges)("btnWorkpieceEdges", Sub(w) w.btnGenerate.PerformClick())
        Dim block = doc.Xml.Root.Elements("feature").Single(Function(e) CStr(e.@type) = "SketchBlockDef")
        Dim instance = doc.Xml.Root.Elements("sheet").Last.Element("blockinstance")
        ' 200 and 80 mm become 0.2 and 0.08 m, doubled at 1:2 to 0.4 and 0.16.
        Assert.Equal({0.4, 0.16}, {CDbl(instance.@x), CDbl(instance.@y)})
        ' The first line runs from (0, -0.02) to (0.005, -0.02) at 1:1.
        Dim first = block.Element("sketchline")
        ' Each 1:1 coordinate is doubled: (0, -0.02) to (0.005, -0.02) becomes (0, -0.04) to
        ' (0.01, -0.04).
        Assert.Equal({0.0, -0.04, 0.01, -0.04}, {CDbl(first.@x1), CDbl(first.@y1), CDbl(first.@x2), CDbl(first.@y2)})
        Assert.Equal(-0.05, CDbl(block.@y))
        ' The first note stands beside the lower outer edge, at (0.0085, -0.0135) at 1:1.
        Dim note = block.Element("note")
        ' The 1:1 note position (0.0085, -0.0135) doubled gives (0.017, -0.027).
        Assert.Equal({0.017, -0.027}, {CDbl(note.@x), CDbl(note.@y)})
    End Sub

    Private Shared Function WindowsPath(p As String) As String
        ' Turns forward slashes into backslashes, giving the output path the form the Excel export
        ' is handed.
        Return p.Replace("/"c, "\"c)
    End Function

End Class
