Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' Drawing menu: 1-Click-Printing, Pos|Qty and SurfaceFinish on the sample drawing.
''' </summary>
Public Class PrintingPosQtyAndSurfaceFinishTests

    ''' <summary>
    ''' Runs code that may show message boxes (also from a worker thread), closes each one and
    ''' returns their texts in order.
    ''' </summary>
    Private Shared Function Answering(code As Action) As List(Of String)
        ' The texts are kept in the order the boxes appear, since DriveModal's timer finds each
        ' newly visible form on its next tick.
        Dim messages As New List(Of String)
        ' Forms other than message boxes are seen but left open here, so the code itself has to
        ' close any dialog it opens.
        DriveModal(code,
            Sub(f)
                ' The form type is matched by name because MessageText reads the text from that
                ' type's private msgbox_text field.
                If f.GetType.Name = "MessageBoxForm" Then
                    messages.Add(MessageText(f))
                    ' Closing the box lets the blocked call that showed it return; without this
                    ' the code, and the test, would hang.
                    f.Close()
                End If
            End Sub)
        Return messages
    End Function

    Private Shared Function Sheet(doc As ModelDoc2, name As String) As XElement
        ' Single throws when no sheet, or more than one sheet, has the name, so a renamed sample
        ' fails loudly.
        Return doc.Xml.Root.Elements("sheet").Single(Function(s) CStr(s.Attribute("name")) = name)
    End Function

    Private Shared Function Num(el As XElement, name As String) As Double
        ' Invariant culture keeps "0.2" parsing as two tenths whatever decimal separator the
        ' current culture uses.
        Return Double.Parse(CStr(el.Attribute(name)), Globalization.CultureInfo.InvariantCulture)
    End Function

    ' ---- OneClickPrinting ----

    ''' <summary>
    ''' Print ends the program (End), so the printing run goes on in a child test process; this
    ''' process then finds one PDF per paper group from the cups-pdf printer, and the choices kept.
    ''' </summary>
    <Fact>
    Sub OneClickPrintingPrintsEachPaperGroupAsAJobToThePdfPrinter()
        ' In the child the run ends through End, so this branch never reaches the assertions;
        ' RunToTheEnd in the parent checks that the child exited with code 0 and printed no
        ' "Total:".
        If InChild Then
            PrintTheA4AndTheLetterSheet()
            Return
        End If
        Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already in the folder are set aside, so only PDFs written by this run count as
        ' jobs.
        Dim before = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf"), {})
        RunToTheEnd(MethodBase.GetCurrentMethod)
        ' One job per paper group, each a page in its own paper: A4 and US Letter, landscape.
        Dim pages As String() = Nothing
        ' Polled for up to 60 seconds, because the printer writes its files after the child has
        ' gone.
        WaitFor(Function()
                    Dim jobs = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Except(before).ToArray, {})
                    ' Each file must contain %%EOF before it is read, so a half-written PDF is not
                    ' counted with too few MediaBox entries.
                    If jobs.Length < 2 OrElse jobs.Any(Function(j) Not File.ReadAllText(j).Contains("%%EOF")) Then Return False
                    ' Each MediaBox becomes "width x height" in points, and the list is sorted as
                    ' strings, so "792x612" (US Letter landscape) comes before the A4 entry
                    ' starting with "84".
                    pages = jobs.SelectMany(Function(j) Text.RegularExpressions.Regex.Matches(File.ReadAllText(j), "/MediaBox\s*\[0 0 (\d+) (\d+)\]").
                        Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value & "x" & m.Groups(2).Value)).OrderBy(Function(b) b).ToArray
                    Return True
                End Function, 60)
        Assert.Equal(2, pages.Length)
        Assert.Equal("792x612", pages(0))
        ' A4 landscape is about 841.9 by 595.3 points, so the widths 841 or 842 and the heights
        ' 594 or 595 are all accepted.
        Assert.Matches("84[12]x59[45]", pages(1))
        ' The parent never ran StartOn, so it sets the settings path itself before reading what
        ' the child's dialog stored.
        SetUserINIPath()
        Assert.Equal("PDF", ReadSingleUserSettings("frmOneClickPrinting", "cmbA4PrinterL"))
        Assert.Equal("US Letter", ReadSingleUserSettings("frmOneClickPrinting", "cmbAFormatL"))
    End Sub

    ''' <summary>Sheet1 is A4 landscape; Sheet2 is made A landscape (US Letter) for a second group.</summary>
    Private Shared Sub PrintTheA4AndTheLetterSheet()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' The changed paper attribute puts Sheet2 in its own paper group, which is what makes a
        ' second job.
        Sheet(doc, "Sheet2").SetAttributeValue("paper", 0)
        Dim handler As Action(Of Form) =
            Sub(f)
                Dim form = TryCast(f, frmOneClickPrinting)
                If form Is Nothing Then Return
                ' The sheet list and printer combos fill after the dialog shows; selecting earlier
                ' would find no "PDF" item.
                WaitFor(Function() form.lstSheetnames.Items.Count = 2 AndAlso form.cmbA4PrinterL.Items.Count > 1)
                form.cmbA4PrinterL.SelectedItem = "PDF"
                form.cmbA4FormatL.SelectedItem = "A4"
                form.obA4SWL.Checked = True
                form.cmbAPrinterL.SelectedItem = "PDF"
                form.cmbAFormatL.SelectedItem = "US Letter"
                form.obAFarbeL.Checked = True
                ' Printing ends the child process, so DriveModal does not return there.
                form.cmdDrucken.PerformClick()
            End Sub
        DriveModal(Function() New frmOneClickPrinting().ShowDialog(), handler)
    End Sub

    <Fact>
    Sub OneClickPrintingAsksForASheetAPrinterAndAFormatFirst()
        StartOn("Bracket.SLDDRW")
        Dim messages As List(Of String) = Nothing
        Dim handler As Action(Of Form) =
            Sub(f)
                Dim form = TryCast(f, frmOneClickPrinting)
                If form Is Nothing Then Return
                ' The same wait as in the printing run, so the combos hold their items before they
                ' are used.
                WaitFor(Function() form.lstSheetnames.Items.Count = 2 AndAlso form.cmbA4PrinterL.Items.Count > 1)
                messages = Answering(
                    Sub()
                        ' With every sheet unchecked the A4 printer combo is disabled, and
                        ' printing gives the first message.
                        form.cmdUncheckAll.PerformClick()
                        Assert.False(form.cmbA4PrinterL.Enabled)
                        form.cmdDrucken.PerformClick()
                        ' Only the current sheet, Sheet1, is checked again, which enables the A4
                        ' printer combo.
                        form.btnCurrentSheet.PerformClick()
                        Assert.Equal({True, False}, form.lstSheetnames.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked))
                        Assert.True(form.cmbA4PrinterL.Enabled)
                        ' With the first entry selected printing gives the second message; with
                        ' "PDF" and the format never set, the third.
                        form.cmbA4PrinterL.SelectedIndex = 0
                        form.cmdDrucken.PerformClick()
                        form.cmbA4PrinterL.SelectedItem = "PDF"
                        form.cmdDrucken.PerformClick()
                    End Sub)
                ' The assertion checks the colour option on two of the groups after the button.
                form.cmdAllFarb.PerformClick()
                Assert.True(form.obA4FarbeL.Checked AndAlso form.obA0Farbe.Checked)
                ' CloseQuietly drops the FormClosing handlers first, because the menus' handlers
                ' end the process.
                CloseQuietly(form)
            End Sub
        DriveModal(Function() New frmOneClickPrinting().ShowDialog(), handler)
        ' The texts are matched by Contains against the language file, so the test follows
        ' whatever wording that file holds.
        Assert.Equal(3, messages.Count)
        Assert.Contains(ReadFromLanguageFile("frmOneClickPrinting", "*2316"), messages(0))
        Assert.Contains(ReadFromLanguageFile("frmOneClickPrinting", "*2313"), messages(1))
        Assert.Contains(ReadFromLanguageFile("frmOneClickPrinting", "*2314"), messages(2))
    End Sub

    ' ---- PosQty ----

    <Fact>
    Sub PosQtyBoxesItemAndQuantityOnTheSheetsOfBomModels()
        Dim doc = StartOn("Bracket.SLDDRW")
        ' Snapshots are taken inside the handler and checked only after DriveModal has returned.
        Dim afterSet As XElement() = Nothing, onSheet1 As XElement() = Nothing, afterSecondSet As XElement() = Nothing
        Dim handler As Action(Of Form) =
            Sub(f)
                Dim form = TryCast(f, frmPosQty)
                If form Is Nothing Then Return
                form.cboBOMList.SelectedItem = "Bill of Materials1"
                form.cmdSetPosAndQty.PerformClick()
                ' The work runs in the background with the form disabled; WaitFor pumps messages
                ' until it is enabled again.
                WaitFor(Function() form.Enabled)
                ' Notes of all sheets are taken, so a note put on Sheet2 would make the later
                ' Single fail.
                afterSet = doc.Xml.Root.Elements("sheet").Elements("note").ToArray
                onSheet1 = Sheet(doc, "Sheet1").Elements("note").ToArray
                ' A second set must replace the note, not add one; afterSecondSet is expected to
                ' hold just one.
                form.cmdSetPosAndQty.PerformClick()
                WaitFor(Function() form.Enabled)
                afterSecondSet = doc.Xml.Root.Elements("sheet").Elements("note").ToArray
                form.cmdDeleteNotes.PerformClick()
                WaitFor(Function() form.Enabled)
                CloseQuietly(form)
            End Sub
        DriveModal(Function() New frmPosQty().ShowDialog(), handler)
        ' Sheet1 shows the bracket (BOM item 1); Sheet2's assembly is no BOM row.
        Dim note = afterSet.Single
        ' Assert.Same needs the very same XElement, proving the single note sits on Sheet1.
        Assert.Same(note, onSheet1.Single)
        Assert.Equal("Pos: 1 / Qty: 1x", CStr(note.Attribute("text")))
        Assert.Equal("PQ-SWXHelper", CStr(note.Attribute("name")))
        Assert.Equal("4", CStr(note.Attribute("balloon")))
        ' The position is compared as stored attribute strings, so "0.2" and "0.09" must match
        ' exactly.
        Assert.Equal({"0.2", "0.09"}, {CStr(note.Attribute("x")), CStr(note.Attribute("y"))})
        Assert.Single(afterSecondSet)
        Assert.Empty(doc.Xml.Root.Elements("sheet").Elements("note"))
        ' The carrier properties are gone from the bracket again.
        Dim bracketPath = doc.GetPathName.Replace("Bracket.SLDDRW", "Bracket.SLDPRT")
        Dim bracket = swApp.GetDocuments.Cast(Of ModelDoc2).Single(Function(d) d.GetPathName = bracketPath)
        ' Properties named "<SWXHelper>…" are those the set step puts on the part; Delete must
        ' remove them all.
        Assert.DoesNotContain(bracket.Xml.Root.Descendants("property"), Function(p) CStr(p.Attribute("name")).StartsWith("<SWXHelper>"))
    End Sub

    <Fact>
    Sub PosQtyWithoutAChosenBomSaysSoAndWritesNothing()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim messages As List(Of String) = Nothing
        Dim handler As Action(Of Form) =
            Sub(f)
                Dim form = TryCast(f, frmPosQty)
                If form Is Nothing Then Return
                ' Index -1 clears the selection, so no BOM is chosen.
                form.cboBOMList.SelectedIndex = -1
                messages = Answering(
                    Sub()
                        form.cmdSetPosAndQty.PerformClick()
                        ' The wait stays inside Answering so the box raised by the background work
                        ' is caught before DriveModal stops its timer.
                        WaitFor(Function() form.Enabled)
                    End Sub)
                CloseQuietly(form)
            End Sub
        DriveModal(Function() New frmPosQty().ShowDialog(), handler)
        ' Single requires exactly one message for the run.
        Assert.Contains(ReadFromLanguageFile("frmPosQty", "*2506"), messages.Single)
        Assert.Empty(doc.Xml.Root.Elements("sheet").Elements("note"))
    End Sub

    ' ---- SurfaceFinish ----

    <Fact>
    Sub SurfaceFinishPutsTheGeneralSymbolAndTheSheetsSymbolsInBrackets()
        Dim doc = StartOn("Bracket.SLDDRW")
        Dim sheet1 = Sheet(doc, "Sheet1")
        Dim placed As XElement() = Nothing, placedAgain As XElement() = Nothing, notes As XElement() = Nothing
        Dim prefix As String = Nothing
        Dim handler As Action(Of Form) =
            Sub(f)
                Dim form = TryCast(f, frmSurfaceFinish)
                ' Only the first frmSurfaceFinish is driven; a later one is ignored.
                If form Is Nothing OrElse placed IsNot Nothing Then Return
                form.txtRoughness.Text = "6.3"
                ' The type button's text is the prefix the sampling value is expected to start
                ' with.
                prefix = form.cmdRType.Text
                form.stdSFSMet.Text = "ground"
                form.cmdSetSurfaceSymbols.PerformClick()
                ' Read right after the click with no wait, so placing the symbols is expected to
                ' finish inside the click.
                placed = sheet1.Elements("sfsymbol").ToArray
                notes = sheet1.Elements("note").ToArray
                form.cmdSetSurfaceSymbols.PerformClick()
                placedAgain = sheet1.Elements("sfsymbol").ToArray
                form.cmdDeleteSurfaceFinish.PerformClick()
                CloseQuietly(form)
            End Sub
        DriveModal(Function() New frmSurfaceFinish().ShowDialog(), handler)
        ' The general symbol, then one copy of each of the two distinct symbols of the view.
        Dim general = placed.Single(Function(s) CStr(s.Attribute("method")) = "ground")
        Assert.Equal("1", CStr(general.Attribute("type")))
        Assert.Contains("6.3", CStr(general.Attribute("sampling")))
        ' The prefix ("", "Rz " or "Ra ") brings its own space; the general symbol carries
        ' StandardID 99.
        Assert.Equal(prefix & "6.3", CStr(general.Attribute("sampling")))
        Assert.Equal("SWXHelperSurfaceFinishSymbol_99", CStr(general.Attribute("name")))
        ' XElement compares by reference, so Except removes just the general symbol itself.
        Dim copies = placed.Except({general}).ToArray
        ' Sorted as strings, "Ra 3.2" comes before "Rz 25".
        Assert.Equal({"Ra 3.2", "Rz 25"}, copies.Select(Function(s) CStr(s.Attribute("sampling"))).OrderBy(Function(t) t))
        Assert.All(placed, Sub(s) Assert.StartsWith("SWXHelperSurfaceFinishSymbol_", CStr(s.Attribute("name"))))
        ' Brackets: ")" at the position for A4 landscape (200 mm), "(" left of the copies, and
        ' the general symbol left of that.
        Dim closing = notes.Single(Function(n) CStr(n.Attribute("name")) = "SWXHelperSurfaceFinishNoteR")
        Dim opening = notes.Single(Function(n) CStr(n.Attribute("name")) = "SWXHelperSurfaceFinishNoteL")
        Assert.Equal({")", "("}, {CStr(closing.Attribute("text")), CStr(opening.Attribute("text"))})
        ' 0.2 m is 200 mm, compared to six decimal places.
        Assert.Equal(0.2, Num(closing, "x"), 6)
        ' InRange includes both ends, so a copy lying exactly on a bracket still passes.
        Assert.All(copies, Sub(s) Assert.InRange(Num(s, "x"), Num(opening, "x"), Num(closing, "x")))
        Assert.True(Num(general, "x") < Num(opening, "x"))
        ' A second click leaves three symbols, the general one and two copies, instead of adding
        ' more.
        Assert.Equal(3, placedAgain.Length)
        ' Delete takes the tool's output away and leaves the view's own symbols.
        Assert.Empty(sheet1.Elements("sfsymbol"))
        Assert.Empty(sheet1.Elements("note"))
        ' The three symbols inside the view belong to the sample and must outlive Delete.
        Assert.Equal(3, sheet1.Element("view").Elements("sfsymbol").Count)
    End Sub

End Class
