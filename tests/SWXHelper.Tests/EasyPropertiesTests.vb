''' <summary>
''' PartEasyProperties, ASMEasyProperties and their CSV export and import, each from the form its
''' menu button opens, on the stand-in's documents.
''' </summary>
Public Class EasyPropertiesTests

    ''' <summary>The properties of a set in the file as saved: name -> "type:value".</summary>
    Private Shared Function Saved(doc As ModelDoc2, Optional configuration As String = Nothing) As Dictionary(Of String, String)
        ' Reads the document's file from disk, not its model in memory, so a test sees only what
        ' Apply actually saved. Backslashes in the path become slashes before loading. A property
        ' saved with type 30 and value "Aluminium" comes back as "30:Aluminium".
        Return Properties(XDocument.Load(doc.GetPathName.Replace("\"c, "/"c)).Root, configuration)
    End Function

    ''' <summary>The same from a document's model in memory.</summary>
    Private Shared Function Properties(root As XElement, Optional configuration As String = Nothing) As Dictionary(Of String, String)
        ' Without a configuration name, the file-level properties directly under the root are
        ' read. With a name, exactly one configuration element of that name must exist, or Single
        ' throws.
        Dim owner = If(configuration Is Nothing, root, root.Elements("configuration").Single(Function(c) CStr(c.Attribute("name")) = configuration))
        ' ToDictionary throws if two properties share a name. Keys are added in element order, and
        ' the tests compare that order through Keys.ToArray.
        Return owner.Elements("property").ToDictionary(Function(p) CStr(p.Attribute("name")), Function(p) CStr(p.Attribute("type")) & ":" & CStr(p.Attribute("value")))
    End Function

    ''' <summary>Drives a tool form (TestHost.DriveTool): message boxes answered Yes or OK, other dialogs to dialog.</summary>
    Private Shared Function Drive(Of T As {Form, New})(steps As Action(Of T), Optional dialog As Action(Of Form) = Nothing) As List(Of String)
        ' The New constraint lets each test open a fresh form, shown modally inside DriveTool. The
        ' steps run on it there, and the returned message texts are what the tests assert on.
        Return DriveTool(Sub() Call New T().ShowDialog(), steps, Nothing, dialog)
    End Function

    ''' <summary>Types a value into a grid cell as the user does: current cell, edit, leave.</summary>
    Private Shared Sub TypeIn(grid As DataGridView, row As Integer, column As Integer, value As String)
        ' Making the cell current first means BeginEdit opens the editor on that cell rather than
        ' on whichever cell was current before.
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = value
        ' Marking the cell dirty lets EndEdit commit the editor's text, so the form's cell
        ' handlers react as they would to a real entry.
        grid.NotifyCurrentCellDirty(True)
        grid.EndEdit()
    End Sub

    ''' <summary>Adds a row to the grid's bound table, as the CSV import does: Mono's grid, even a
    ''' bare one bound to a DataTable, fails when its new-row line is edited. Returns its index.</summary>
    Private Shared Function AddRow(grid As DataGridView, name As String) As Integer
        ' Values go in by column position: name, type "Text", empty value. Tests then set the type
        ' and value through TypeIn, so the form's own handlers convert them.
        CType(grid.DataSource, DataTable).Rows.Add(name, "Text", "")
        ' The grid's last row is the new-row line, so the added row sits just above it. With two
        ' properties shown, Rows.Count becomes 4 and the new row has index 2.
        Return grid.Rows.Count - 2
    End Function

    Private Shared Function Tab(f As Form) As TabControl
        ' Single throws unless the form holds exactly one TabControl.
        Return AllControls(f).OfType(Of TabControl).Single
    End Function

    <Fact>
    Sub PartEasyPropertiesEditsBothSetsAndApplyWritesThePart()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' The extra properties are put into the model before the form opens, so the form reads
        ' them in alongside the file's own Description and Material.
        doc.Xml.Root.Add(New XElement("property", New XAttribute("name", "Checked"), New XAttribute("type", 11), New XAttribute("value", "No")))
        doc.Xml.Root.Element("configuration").Add(New XElement("property", New XAttribute("name", "Inspected"), New XAttribute("type", 11), New XAttribute("value", "Yes")))
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form)
                Dim grid = form.dgvMainProp
                ' Row 1 holds Material and column 2 is the value column. Row 0, Description, is
                ' deleted next.
                TypeIn(grid, 1, 2, "Aluminium")
                grid.CurrentCell = grid.Rows(0).Cells(0)
                form.btnDeleteSelectedRow.PerformClick()
                Dim row = AddRow(grid, "Weight")
                TypeIn(grid, row, 1, "Number")
                TypeIn(grid, row, 2, "12")
                ' Only the type is set here. The saved "11:Yes" shows that the form fills in Yes
                ' when a row becomes Yes/No.
                TypeIn(grid, AddRow(grid, "Painted"), 1, "Yes/No")
                ' The second tab edits configuration properties: PartNo changes in Default only,
                ' while Long keeps BR-200.
                Tab(form).SelectedIndex = 1
                TypeIn(form.dgvCustomProp, 0, 2, "BR-150")
                form.btnApply.PerformClick()
            End Sub)
        Assert.Empty(messages)
        Dim props = Saved(doc)
        ' Description is gone and the added rows follow the existing ones. The type names map to
        ' saved types: Number to 3, Yes/No to 11, and text stays 30.
        Assert.Equal({"Material", "Checked", "Weight", "Painted"}, props.Keys.ToArray)
        Assert.Equal("30:Aluminium", props("Material"))
        Assert.Equal("11:No", props("Checked"))
        Assert.Equal("3:12", props("Weight"))
        Assert.Equal("11:Yes", props("Painted"))
        Assert.Equal("30:BR-150", Saved(doc, "Default")("PartNo"))
        Assert.Equal("11:Yes", Saved(doc, "Default")("Inspected"))
        Assert.Equal("30:BR-200", Saved(doc, "Long")("PartNo"))
    End Sub

    <Fact>
    Sub PartEasyPropertiesRemovesTheLastEntryAndThenTheOneBeforeItAndApplyWritesThePart()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form)
                Dim grid = form.dgvMainProp
                ' Row 1 is the last entry, Material. Once it is deleted the selection falls to
                ' Description, which the second click deletes. That leaves the file level empty,
                ' while the configuration's PartNo stays.
                grid.CurrentCell = grid.Rows(1).Cells(0)
                form.btnDeleteSelectedRow.PerformClick()
                form.btnDeleteSelectedRow.PerformClick()
                form.btnApply.PerformClick()
            End Sub)
        Assert.Empty(messages)
        Assert.Empty(Saved(doc))
        Assert.Equal("30:BR-100", Saved(doc, "Default")("PartNo"))
    End Sub

    <Fact>
    Sub ASMEasyPropertiesOffersYesAndNoForAYesNoValueAndApplyWritesTheChoice()
        Dim asm = StartOn("Frame.SLDASM")
        asm.Xml.Root.Add(New XElement("property", New XAttribute("name", "Checked"), New XAttribute("type", 11), New XAttribute("value", "No")))
        Dim items As String() = Nothing
        Dim messages = Drive(Of frmASMEasyProperties)(
            Sub(form)
                ' Tab 0 holds the file-level grid. Its row 1 is the Checked property added above,
                ' which follows the assembly's Description.
                Tab(form).SelectedIndex = 0
                TypeIn(form.dgvMainProp, 1, 2, "Yes")
                ' The items are read after the edit and show that the value cell is a combo box
                ' offering Yes and No, in that order.
                items = CType(form.dgvMainProp.Rows(1).Cells(2), DataGridViewComboBoxCell).Items.Cast(Of String).ToArray
                form.btnApply.PerformClick()
            End Sub)
        Assert.Empty(messages)
        Assert.Equal({"Yes", "No"}, items)
        Assert.Equal("11:Yes", Saved(asm)("Checked"))
    End Sub

    <Fact>
    Sub PartEasyPropertiesWarnsInsteadOfDeletingTheNewRowLine()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form)
                Dim grid = form.dgvMainProp
                ' The last grid row is the new-row line. Deleting it yields the language file's
                ' warning and leaves both saved properties untouched.
                grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(0)
                form.btnDeleteSelectedRow.PerformClick()
                form.btnApply.PerformClick()
            End Sub)
        Assert.Equal({ReadFromLanguageFile("frmPartEasyProperties", "*5309")}, messages)
        Assert.Equal({"Description", "Material"}, Saved(doc).Keys.ToArray)
    End Sub

    <Fact>
    Sub PartEasyPropertiesNormalisesDatesAndWarnsOfNumbersThatAreNoWholeNumbers()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim cells As New List(Of Object)
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form)
                Dim grid = form.dgvMainProp
                Dim released = AddRow(grid, "Released")
                TypeIn(grid, released, 1, "Date")
                ' "1/2/2024" is recognised and stored as "01.02.2024". "2024-02-01" below is not
                ' recognised, so its cell is cleared to DBNull and it is saved as an empty type 64
                ' value.
                TypeIn(grid, released, 2, "1/2/2024")
                Dim revised = AddRow(grid, "Revised")
                TypeIn(grid, revised, 1, "Date")
                TypeIn(grid, revised, 2, "2024-02-01")
                Dim count = AddRow(grid, "Count")
                TypeIn(grid, count, 1, "Number")
                ' The comma decimal stays in the cell as "1,5" but draws the whole-number warning.
                ' The two warnings come in the order the rows were edited.
                TypeIn(grid, count, 2, "1,5")
                grid.CurrentCell = grid.Rows(0).Cells(0)
                cells.AddRange({grid.Rows(released).Cells(2).Value, grid.Rows(revised).Cells(2).Value, grid.Rows(count).Cells(2).Value})
                form.btnApply.PerformClick()
            End Sub)
        Assert.Equal({"01.02.2024", DBNull.Value, "1,5"}, cells.ToArray)
        Assert.Equal({"The date entered was not recognized!", "Only whole numbers are allowed for a value of type Number!"}, messages.ToArray)
        Assert.Equal("64:01.02.2024", Saved(doc)("Released"))
        Assert.Equal("64:", Saved(doc)("Revised"))
    End Sub

    <Fact>
    Sub PartEasyPropertiesRemovesAllRowsOnlyInTheGridUntilApplyAndResetReadsThemBack()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim counts As New List(Of Integer)
        Drive(Of frmPartEasyProperties)(
            Sub(form)
                ' Deleting all rows empties only the grid: one row remains, the new-row line,
                ' while the document still has its 2 properties. Reset reads them back, giving 2
                ' rows plus the new-row line, 3 in all.
                form.btnDeleteAllRows.PerformClick()
                counts.Add(form.dgvMainProp.Rows.Count)
                counts.Add(doc.Extension.CustomPropertyManager("").Count)
                form.btnReset.PerformClick()
                counts.Add(form.dgvMainProp.Rows.Count)
            End Sub)
        Assert.Equal({1, 2, 3}, counts.ToArray)
    End Sub

    <Fact>
    Sub ASMEasyPropertiesEditsTheSelectedComponentsDocumentAndAsksWhenLeavingIt()
        Dim asm = StartOn("Frame.SLDASM")
        Dim tree As New List(Of String)
        Dim shownForBracket2 As String = Nothing
        Dim messages = Drive(Of frmASMEasyProperties)(
            Sub(form)
                Dim top = form.tvAssemblyTree.Nodes(0)
                tree.Add(top.Text)
                tree.AddRange(top.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                ' Bracket-2 uses the part's Long configuration, so its PartNo shows BR-200.
                form.tvAssemblyTree.SelectedNode = top.Nodes(1)
                shownForBracket2 = CStr(form.dgvCustomProp.Rows(0).Cells(2).Value)
                TypeIn(form.dgvCustomProp, 0, 2, "BR-250")
                ' Leaving the node with an unapplied edit raises the single question, which Drive
                ' answers. BR-250 then goes into the part's model in memory only.
                form.tvAssemblyTree.SelectedNode = top
                Tab(form).SelectedIndex = 0
                TypeIn(form.dgvMainProp, 0, 2, "Welded frame")
                form.btnApply.PerformClick()
            End Sub)
        Assert.Equal({"Frame", "Bracket-1", "Bracket-2", "SubFrame-1", "Screw-1", "Screw-2"}, tree.ToArray)
        Assert.Equal("BR-200", shownForBracket2)
        Assert.Contains("not been applied", Assert.Single(messages))
        Assert.Equal("30:Welded frame", Saved(asm)("Description"))
        ' Leaving the node wrote the part's "Long" configuration in the model, without saving it.
        Dim bracketPath = asm.GetPathName.Replace("Frame.SLDASM", "Bracket.SLDPRT")
        ' The part is found among the open documents by path. Single fails unless it is open
        ' exactly once.
        Dim bracket = swApp.GetDocuments.Cast(Of ModelDoc2).Single(Function(d) d.GetPathName = bracketPath)
        Assert.Equal("30:BR-250", Properties(bracket.Xml.Root, "Long")("PartNo"))
        Assert.Equal("30:BR-200", Saved(bracket, "Long")("PartNo"))
    End Sub

    <Fact>
    Sub ASMEasyPropertiesReportsAnActivePartAndTheFocusLeavesItsEmptyTree()
        Dim asm = StartOn("Frame.SLDASM")
        ' The user has brought a part's window to the front in SolidWorks.
        swApp.OpenDoc6(Path.Combine(Folder(asm), "Bracket.SLDPRT"), SolidWorks.Interop.swconst.swDocumentTypes_e.swDocPART, 0, "", 0, 0)
        ' Shown without ShowDialog: its load ends in a message box, which the driver answers.
        Dim form As New frmASMEasyProperties
        Dim messages As New List(Of String)
        ' Every form other than the tested one is treated as a message box here: its text is kept
        ' and it is answered OK, so that the load can finish.
        DriveModal(Sub() form.Show(), Sub(f) If f IsNot form Then messages.Add(MessageText(f)) : Answer(f, DialogResult.OK))
        ' Focusing the tree and then the button checks that the empty tree does not hold on to the
        ' focus.
        Try
            form.tvAssemblyTree.Focus()
            form.btnEnd.Focus()
            Assert.True(form.btnEnd.Focused)
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the form open for later
            ' tests.
            CloseQuietly(form)
        End Try
        Assert.Equal({ReadFromLanguageFile("frmASMEasyProperties", "*4123")}, messages)
    End Sub

    <Fact>
    Sub CSVExportWritesTheCheckedRowsOfTheGridWithSeparatorAndHeader()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim defaults As String = Nothing
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form) form.btnCSVexport.PerformClick(),
            Sub(d)
                Dim export = CType(d, frmASMEasyProperties_CSVexport)
                ' The file name box starts with the document's name without its extension,
                ' asserted below as "Bracket".
                defaults = export.txtFileName.Text
                ' Unchecking item 1 leaves only Description. Separator index 1 gives ";", as the
                ' written lines show.
                export.lstPropertySelection.Items(1).Checked = False
                export.cboSeperator.SelectedIndex = 1
                export.txtPropertyNameHeader.Text = "Property"
                export.txtPropertyValueHeader.Text = "Value"
                export.txtFileName.Text = "Bracket-properties"
                export.btnApplyValues.PerformClick()
                export.Close()
            End Sub)
        Assert.Equal("Bracket", defaults)
        Assert.StartsWith("The CSV file was saved", Assert.Single(messages))
        ' The CSV lands in the document's folder, with ".csv" added to the typed name.
        Dim csv = Path.Combine(Path.GetDirectoryName(doc.GetPathName.Replace("\"c, "/"c)), "Bracket-properties.csv")
        Assert.Equal({"Property;Value", "Description;Bracket"}, File.ReadAllLines(csv))
    End Sub

    <Fact>
    Sub CSVExportQuotesAValueThatHoldsTheSeparator()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' The first property is Description. Putting a comma in its value places the default comma
        ' separator inside that value.
        doc.Xml.Root.Elements("property").First.SetAttributeValue("value", "Bracket, left")
        Drive(Of frmPartEasyProperties)(
            Sub(form) form.btnCSVexport.PerformClick(),
            Sub(d)
                Dim export = CType(d, frmASMEasyProperties_CSVexport)
                export.lstPropertySelection.Items(1).Checked = False
                export.chkCSVWithoutHeader.Checked = True
                export.txtFileName.Text = "Bracket-properties"
                export.btnApplyValues.PerformClick()
                export.Close()
            End Sub)
        Dim csv = Path.Combine(Path.GetDirectoryName(doc.GetPathName.Replace("\"c, "/"c)), "Bracket-properties.csv")
        ' The value is wrapped in quotes, and with the header switched off the file holds only
        ' this line.
        Assert.Equal({"Description,""Bracket, left"""}, File.ReadAllLines(csv))
    End Sub

    ''' <summary>Picks a file in Mono's file dialog: its file name box and Open button.</summary>
    Private Shared Sub PickFile(dialog As Form, file As String)
        ' Mono's file dialog has a single DropDown-style combo box for the file name. The Open
        ' button is matched with its mnemonic "&" removed, and Single makes any other layout fail
        ' here.
        AllControls(dialog).OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        AllControls(dialog).OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    <Fact>
    Sub CSVImportAddsTheChosenColumnsToTheGridAndApplyWritesThem()
        Dim asm = StartOn("Frame.SLDASM")
        Dim csv = Path.Combine(Path.GetDirectoryName(asm.GetPathName.Replace("\"c, "/"c)), "props.txt")
        ' The file has a leading column to be skipped, a quoted value holding the separator, and
        ' Finish twice.
        File.WriteAllLines(csv, {"Note;Name;Value", "a;Finish;Painted", "b;Mass;""12;5""", "c;Finish;Galvanised"})
        Dim shown As String() = Nothing
        Dim messages = Drive(Of frmASMEasyProperties)(
            Sub(form)
                form.btnCSVimport.PerformClick()
                shown = form.dgvCustomProp.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray
                TypeIn(form.dgvCustomProp, 1, 2, "13")
                form.btnApply.PerformClick()
            End Sub,
            Sub(d)
                ' Any dialog other than the import form is the file dialog opened by
                ' cmdGetCSVFile, which is answered with the CSV's path.
                If TypeOf d IsNot frmASMEasyProperties_CSVimport Then PickFile(d, csv) : Return
                Dim import = CType(d, frmASMEasyProperties_CSVimport)
                ' The separator is chosen before the file is read, so the columns are split on
                ' ";".
                import.cboSeperator.SelectedIndex = 1
                import.cmdGetCSVFile.PerformClick()
                import.chkIgnoreHeader.Checked = True
                import.cboPropertyName.SelectedItem = "Name"
                import.cboPropertyValue.SelectedItem = "Value"
                import.btnApplyValues.PerformClick()
            End Sub)
        ' The second Finish draws the single message, and the first value, Painted, is the one
        ' saved.
        Assert.Contains("Finish", Assert.Single(messages))
        ' The last row read is the new-row line, whose name cell is Nothing.
        Assert.Equal({"Finish", "Mass", Nothing}, shown)
        ' In the assembly form, imported rows go to the configuration grid and so are saved under
        ' Default. Mass holds the typed 13, not "12;5".
        Dim props = Saved(asm, "Default")
        Assert.Equal({"Finish", "Mass"}, props.Keys.ToArray)
        Assert.Equal("30:Painted", props("Finish"))
        Assert.Equal("30:13", props("Mass"))
    End Sub

    <Fact>
    Sub CSVImportTakesALineThatEndsInASeparator()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim csv = Path.Combine(Path.GetDirectoryName(doc.GetPathName.Replace("\"c, "/"c)), "props.csv")
        ' The data line ends with an empty trailing field after the value, yet Finish with Painted
        ' must still reach the file level.
        File.WriteAllLines(csv, {"Name,Value", "Finish,Painted,"})
        Drive(Of frmPartEasyProperties)(
            Sub(form)
                form.btnCSVimport.PerformClick()
                form.btnApply.PerformClick()
            End Sub,
            Sub(d)
                If TypeOf d IsNot frmASMEasyProperties_CSVimport Then PickFile(d, csv) : Return
                Dim import = CType(d, frmASMEasyProperties_CSVimport)
                ' A failure closes the dialog, so that the test ends instead of waiting on it.
                Try
                    import.cmdGetCSVFile.PerformClick()
                    import.chkIgnoreHeader.Checked = True
                    import.cboPropertyName.SelectedItem = "Name"
                    import.cboPropertyValue.SelectedItem = "Value"
                    import.btnApplyValues.PerformClick()
                Catch
                    import.Close()
                End Try
            End Sub)
        Assert.Equal("30:Painted", Saved(doc)("Finish"))
    End Sub

    <Fact>
    Sub CSVImportKeepsTheNameAndValueColumnsApart()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim csv = Path.Combine(Path.GetDirectoryName(doc.GetPathName.Replace("\"c, "/"c)), "props.csv")
        File.WriteAllLines(csv, {"Name,Value", "Finish,Painted"})
        Dim picked As String = Nothing
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form) form.btnCSVimport.PerformClick(),
            Sub(d)
                If TypeOf d IsNot frmASMEasyProperties_CSVimport Then PickFile(d, csv) : Return
                Dim import = CType(d, frmASMEasyProperties_CSVimport)
                import.cmdGetCSVFile.PerformClick()
                import.chkIgnoreHeader.Checked = True
                ' The value box is set to Name first, then the name box to the same column. Only
                ' one warning follows, and the value box holds Value again.
                import.cboPropertyValue.SelectedItem = "Name"
                import.cboPropertyName.SelectedItem = "Name"
                picked = CStr(import.cboPropertyValue.SelectedItem)
                import.Close()
            End Sub)
        Assert.Equal("The columns must not be identical.", Assert.Single(messages))
        Assert.Equal("Value", picked)
    End Sub

    <Fact>
    Sub CSVExportWithHeaderNeedsBothHeaderTexts()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages = Drive(Of frmPartEasyProperties)(
            Sub(form) form.btnCSVexport.PerformClick(),
            Sub(d)
                Dim export = CType(d, frmASMEasyProperties_CSVexport)
                ' Only the name header is filled while the header stays on, so Apply warns and no
                ' CSV is written to the folder.
                export.txtPropertyNameHeader.Text = "Property"
                export.btnApplyValues.PerformClick()
                export.Close()
            End Sub)
        Assert.StartsWith("Please enter a header", Assert.Single(messages))
        Assert.Empty(Directory.GetFiles(Path.GetDirectoryName(doc.GetPathName.Replace("\"c, "/"c)), "*.csv"))
    End Sub

    <Fact>
    Sub ASMEasyPropertiesLeavesSuppressedComponentsOutOfTheTree()
        Dim asm = StartOn("Frame.SLDASM")
        ' The first component, Bracket-1, is marked suppressed in the model before the form builds
        ' its tree.
        asm.Xml.Root.Elements("component").First.SetAttributeValue("suppressed", "1")
        Dim tree As String() = Nothing
        Drive(Of frmASMEasyProperties)(Sub(form) tree = form.tvAssemblyTree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        Assert.Equal({"Bracket-2", "SubFrame-1", "Screw-1", "Screw-2"}, tree)
    End Sub

    <Fact>
    Sub ASMEasyPropertiesShowsAComponentInsideASubAssemblyByItsShortName()
        StartOn("Frame.SLDASM")
        Dim node As String = Nothing, shown As String = Nothing
        Drive(Of frmASMEasyProperties)(
            Sub(form)
                ' SubFrame-1 is the third child of the top node, and its first child is the nested
                ' component.
                Dim nested = form.tvAssemblyTree.Nodes(0).Nodes(2).Nodes(0)
                node = nested.Text & " " & CStr(nested.Tag)
                form.tvAssemblyTree.SelectedNode = nested
                shown = CStr(form.dgvCustomProp.Rows(0).Cells(2).Value)
            End Sub)
        ' The node shows the short name while its Tag holds the path through the sub-assembly.
        ' Selecting the node shows that part's PartNo.
        Assert.Equal("Bracket-1 SubFrame-1/Bracket-1", node)
        Assert.Equal("BR-200", shown)
    End Sub

End Class
