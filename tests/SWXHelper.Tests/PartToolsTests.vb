''' <summary>
''' Part menu: PartSaveAs with PropList, PartDestroy, PartIsFastener, DeletePartColors
''' and CAMPart, each through its form on a copy of the sample part.
''' </summary>
Public Class PartToolsTests

    Private Shared Function Props(doc As ModelDoc2, config As String) As CustomPropertyManager
        ' Reads custom properties per configuration, not on the file level.
        Return doc.GetConfigurationByName(config).CustomPropertyManager
    End Function

    <Fact>
    Sub IsFastenerIsSetOnTheTickedConfigurationsAndRemovedFromTheOthers()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' Long starts with IsFastener, so the form shows Long ticked and Default not.
        Props(doc, "Long").Add3("IsFastener", 30, "1", 1)
        Dim shown As Boolean()
        DriveTool(Of frmPartIsFastener)(Sub() Call New frmPartIsFastener().ShowDialog(),
            Sub(f)
                shown = f.lstKonfigurationen.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray
                ' After btnKeine, only item 0, Default, is ticked before applying.
                f.btnKeine.PerformClick()
                f.lstKonfigurationen.Items(0).Checked = True
                f.btnÜbernehmen.PerformClick()
            End Sub)
        Assert.Equal({False, True}, shown)
        ' The ticked Default now has IsFastener with value 1.
        Assert.Equal("1", Props(doc, "Default").Get("IsFastener"))
        Assert.Equal(1, Props(doc, "Long").Delete2("IsFastener"))
    End Sub

    <Fact>
    Sub DeletePartColorsRemovesTheColoursOfTheTickedKinds()
        Dim doc = StartOn("Bracket.SLDPRT")
        DriveTool(Of frmDeletePartColors)(Sub() Call New frmDeletePartColors().ShowDialog(),
            Sub(f)
                f.chkRemoveFromFaces.Checked = True
                f.chkRemoveFromFeatures.Checked = True
                ' Body colours are kept, so the body's colour survives while faces and features
                ' lose theirs.
                f.chkRemoveFromBody.Checked = False
                f.btnDeleteColors.PerformClick()
            End Sub)
        Dim root = doc.Xml.Root
        Assert.Empty(root.Descendants("face").Where(Function(e) e.Attribute("color") IsNot Nothing))
        Assert.Empty(root.Descendants("feature").Where(Function(e) e.Attribute("color") IsNot Nothing))
        Assert.Equal("255 0 0", CStr(root.Element("body").Attribute("color")))
    End Sub

    <Fact>
    Sub DeletePartColorsRemovesTheFaceColoursOfEveryBody()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' A second body with its own coloured face checks that faces beyond the first body are
        ' cleared too.
        doc.Xml.Root.Element("body").AddAfterSelf(<body name="Boss-Extrude2" min="0 0 0.01" max="0.02 0.02 0.03"><face name="Face3" color="0 0 255"/></body>)
        DriveTool(Of frmDeletePartColors)(Sub() Call New frmDeletePartColors().ShowDialog(),
            Sub(f)
                f.chkRemoveFromFaces.Checked = True
                f.chkRemoveFromFeatures.Checked = False
                f.chkRemoveFromBody.Checked = False
                f.btnDeleteColors.PerformClick()
            End Sub)
        Assert.Empty(doc.Xml.Root.Descendants("face").Where(Function(e) e.Attribute("color") IsNot Nothing))
    End Sub

    <Fact>
    Sub DeletePartColorsWithNothingTickedOnlySaysSo()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' A snapshot of the whole model, compared after the run to show nothing changed.
        Dim before = doc.Xml.ToString
        Dim messages = DriveTool(Of frmDeletePartColors)(Sub() Call New frmDeletePartColors().ShowDialog(),
            Sub(f)
                f.chkRemoveFromFaces.Checked = False
                f.chkRemoveFromFeatures.Checked = False
                f.chkRemoveFromBody.Checked = False
                f.btnDeleteColors.PerformClick()
            End Sub)
        ' The message comes from the language file, so the check holds in any language.
        Assert.Equal({ReadFromLanguageFile("frmDeletePartColors", "*3907")}, messages)
        Assert.Equal(before, doc.Xml.ToString)
    End Sub

    ''' <summary>Picks a folder in Mono's folder dialog: its tree opened down to it, then OK.</summary>
    Private Shared Sub PickFolder(dialog As Form, folder As String)
        Dim tree = AllControls(dialog).OfType(Of TreeView).Single
        Dim node = tree.Nodes(0)
        Do Until CStr(node.Tag) = folder
            node.Expand()
            ' First throws if no child leads toward the folder, which ends the loop instead of
            ' letting it spin.
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "MyComputer://" OrElse (folder & "/").StartsWith(CStr(n.Tag).TrimEnd("/"c) & "/"))
        Loop
        tree.SelectedNode = node
        ' Clicking OK hands the selected node's path back to the form.
        AllControls(dialog).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    ''' <summary>The folder is chosen in the folder dialog, which gives it with "/".</summary>
    <Fact>
    Sub PartDestroyWritesACopyOfPlainBodiesIntoTheChosenFolderAndLeavesThePartAlone()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' The part's file text before the run, to show that only a copy was changed.
        Dim before = File.ReadAllText(NativePath(doc.PathName))
        Dim chosen = Directory.CreateDirectory(Path.Combine(Folder(doc), "Out")).FullName
        DriveTool(Of frmPartDestroy)(Sub() Call New frmPartDestroy().ShowDialog(),
            Sub(f)
                f.chkShowAfterGenerate.Checked = False
                f.cmdGetPath.PerformClick()
                f.cmdDestroyFile.PerformClick()
            End Sub, Nothing, Sub(d) PickFolder(d, chosen))
        Dim copy = XDocument.Load(Path.Combine(chosen, "Bracket_destroyed.sldprt"))
        ' The copy keeps the planes and the origin, and its history is replaced by a single
        ' imported feature.
        Assert.Equal({"Front Plane", "Top Plane", "Right Plane", "Origin", "Imported1"}, copy.Root.Elements("feature").Select(Function(e) CStr(e.Attribute("name"))))
        Assert.Equal({"Imported1"}, copy.Root.Elements("body").Select(Function(e) CStr(e.Attribute("name"))))
        Assert.Empty(copy.Root.Elements("dimension").Concat(copy.Root.Elements("equation")))
        ' The original file and the active document are unchanged.
        Assert.Equal(before, File.ReadAllText(NativePath(doc.PathName)))
        Assert.Same(doc, swApp.ActiveDoc)
    End Sub

    <Fact>
    Sub PartDestroyOfAPartWithoutHistorySaysSoAndWritesNothing()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' Only the first feature is kept, so the part has no history to destroy.
        doc.Xml.Root.Elements("feature").Skip(1).Remove()
        Dim messages = DriveTool(Of frmPartDestroy)(Sub() Call New frmPartDestroy().ShowDialog(), Sub(f) f.cmdDestroyFile.PerformClick())
        Assert.Equal({ReadFromLanguageFile("frmPartDestroy", "*2707")}, messages)
        Assert.False(File.Exists(Path.Combine(Folder(doc), "Bracket_destroyed.sldprt")))
    End Sub

    <Fact>
    Sub CAMPartIsANewPartHoldingTheOriginalAsDerivedPart()
        Dim doc = StartOn("Bracket.SLDPRT")
        DriveTool(Of frmCAMPart)(Sub() Call New frmCAMPart().ShowDialog(),
            Sub(f)
                f.chkSubFolder.Checked = True
                DropClosingHandlers(f)
                f.btnGenerateCAMPart.PerformClick()
            End Sub)
        ' chkSubFolder puts the new part in a CAM folder under the model's folder, with "_CAM"
        ' added to the name.
        Dim camFile = Path.Combine(Folder(doc), "CAM", "Bracket_CAM.sldprt")
        Dim cam = XDocument.Load(camFile)
        Dim derived = cam.Root.Elements("feature").Single(Function(e) CStr(e.Attribute("type")) = "Stock")
        ' The Stock feature points at the original part's path.
        Assert.Equal(doc.PathName, CStr(derived.Attribute("path")))
        Assert.Equal(doc.Xml.Root.Elements("body").Count, cam.Root.Elements("body").Count)
        ' The new part becomes the active document, and the original is left unlocked.
        Assert.Equal(camFile, NativePath(swApp.ActiveDoc.GetPathName))
        Assert.False(doc.Locked)
    End Sub

    <Fact>
    Sub CAMPartRefusesAPartThatIsACAMPartAlready()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' A copy whose name ends in "_CAM" is opened, and it becomes the active part.
        Dim camPath = NativePath(doc.PathName).Replace("Bracket.", "Bracket_CAM.")
        File.Copy(NativePath(doc.PathName), camPath)
        swApp.Open(camPath)
        Dim messages = DriveTool(Of frmCAMPart)(Sub() Call New frmCAMPart().ShowDialog(), Sub(f) f.btnGenerateCAMPart.PerformClick())
        Assert.Equal({ReadFromLanguageFile("frmCAMPart", "*4005")}, messages)
        ' No file with a doubled "_CAM" suffix exists anywhere below the folder.
        Assert.Equal(0, Directory.GetFiles(Path.GetDirectoryName(camPath), "*_CAM_CAM*", SearchOption.AllDirectories).Length)
    End Sub

    ''' <summary>Sets the PartSaveAs form to write the given formats with the given name options.</summary>
    Private Shared Sub SetFormats(f As frmPartSaveAs, formatFolders As Boolean, ParamArray ticked As CheckBox())
        ' Every format box is set, not only the ticked ones, so choices saved by earlier tests do
        ' not carry over.
        For Each c In {f.IgesCheck, f.StepCheck203, f.StepCheck214, f.X_BCheck, f.X_TCheck, f.SatCheck, f.StlCheck, f.SldprtCheck, f.EprtCheck, f.DDPdfCheck}
            c.Checked = ticked.Contains(c)
        Next
        f.chkFormatFolders.Checked = formatFolders
        f.chkFilenameFromProps.Checked = False
        ' Resets the folder and the file name to the model's own.
        f.cmdGetOldPath.PerformClick()
        f.cmdGetOldName.PerformClick()
    End Sub

    <Fact>
    Sub PartSaveAsExportsEachTickedConfigurationInEachTickedFormat()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = TestHost.Folder(doc)
        DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(),
            Sub(f)
                SetFormats(f, True, f.StepCheck214, f.SldprtCheck, f.DDPdfCheck)
                f.cmdCheckAll.PerformClick()
                f.cmdSaveFiles.PerformClick()
            End Sub)
        ' With format folders, each file goes into a folder per format, and the name carries the
        ' configuration and format suffix.
        Assert.Equal({"Exported by the stand-in SolidWorks", "Source: " & doc.PathName, "Configuration: Long", "Format: STEP AP214"}, File.ReadAllLines(Path.Combine(folder, "STEP_AP214", "Bracket - Long_AP214.step")))
        Assert.Contains("Format: 3D PDF", File.ReadAllLines(Path.Combine(folder, "3DPDF", "Bracket - Default.pdf")))
        ' The part copy holds only its own configuration.
        Dim copy = XDocument.Load(Path.Combine(folder, "SLDPRT", "Bracket - Long.sldprt"))
        Assert.Equal({"Long"}, copy.Root.Elements("configuration").Select(Function(c) CStr(c.Attribute("name"))))
        ' The original keeps both configurations, with Default active.
        Assert.Equal({"Default", "Long"}, doc.GetConfigurationNames)
        Assert.Equal("Default", doc.GetActiveConfiguration.Name)
        ' Three formats times two configurations gives six files.
        Assert.Equal(6, Directory.GetFiles(folder, "Bracket - *", SearchOption.AllDirectories).Length)
    End Sub

    <Fact>
    Sub PartSaveAsOfTheCurrentConfigurationAloneUsesTheFileNameOnly()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' Not in the property mode that an earlier test may have left in the settings.
        WritePrivateProfileStringA("frmPartSaveAs", "chkFilenameFromProps", Nothing, UserINIPath)
        Dim folder = TestHost.Folder(doc)
        DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(),
            Sub(f)
                ' With no format folders and only the current configuration, the file is named
                ' after the part alone: Bracket.x_t.
                SetFormats(f, False, f.X_TCheck)
                f.btnCurrentConf.PerformClick()
                f.cmdSaveFiles.PerformClick()
            End Sub)
        Assert.Contains("Configuration: Default", File.ReadAllLines(Path.Combine(folder, "Bracket.x_t")))
    End Sub

    <Fact>
    Sub PartSaveAsKeepsTheFolderChosenBeforeWhenTheFolderDialogIsCancelled()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim before = WindowsPath(TestHost.Folder(doc)) & "\Out\"
        Dim kept As String = Nothing
        DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(),
            Sub(f)
                f.txtFolderPath.Text = before
                f.cmdGetPath.PerformClick()
                kept = f.txtFolderPath.Text
            End Sub, Nothing, Sub(d) AllControls(d).OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick())
        Assert.Equal(before, kept)
    End Sub

    <Fact>
    Sub PartSaveAsOfAPartWithOneConfigurationAsPartLeavesThePartActive()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' Only Default is left.
        doc.Xml.Root.Elements("configuration").Skip(1).Remove()
        DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(),
            Sub(f)
                SetFormats(f, False, f.SldprtCheck)
                f.btnCurrentConf.PerformClick()
                f.txtFileName.Text = "Copy"
                f.cmdSaveFiles.PerformClick()
            End Sub)
        Assert.Single(Directory.GetFiles(TestHost.Folder(doc), "Copy*.sldprt"))
        ' The part stays the active document after it is saved as a part copy.
        Assert.Same(doc, swApp.ActiveDoc)
    End Sub

    <Fact>
    Sub PartSaveAsWithoutAFormatOrConfigurationSaysSoAndWritesNothing()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages = PartSaveAsWritingNothing(doc,
            Sub(f)
                ' Nothing is ticked, so the first save gives the first message. The second has
                ' IGES ticked but no configuration, which gives the second.
                SetFormats(f, False)
                f.cmdSaveFiles.PerformClick()
                SetFormats(f, False, f.IgesCheck)
                f.cmdUncheckAll.PerformClick()
                f.cmdSaveFiles.PerformClick()
            End Sub)
        Assert.Equal({ReadFromLanguageFile("frmPartSaveAs", "*2906"), ReadFromLanguageFile("frmPartSaveAs", "*2909")}, messages)
    End Sub

    ''' <summary>Drives PartSaveAs with the steps and checks that it wrote no file; returns its messages.</summary>
    Private Shared Function PartSaveAsWritingNothing(doc As ModelDoc2, steps As Action(Of frmPartSaveAs)) As List(Of String)
        Dim folder = TestHost.Folder(doc)
        ' Counts top-level files only, while the check after counts all subfolders too, so a file
        ' written anywhere below the folder fails the test.
        Dim count = Directory.GetFiles(folder).Length
        Dim messages = DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(), steps)
        Assert.Equal(count, Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Length)
        Return messages
    End Function

    ''' <summary>Runs an action once the current timer tick is over, so that PropList has
    ''' finished loading when the action closes it.</summary>
    Private Shared Sub Later(action As Action)
        ' The Forms timer ticks on the UI thread. The handler stops it first, so the action runs
        ' only once.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                action()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Runs PartSaveAs in property mode with the pattern and IGES ticked, on both
    ''' configurations or the current one; PropList, when it shows, goes to the handler.</summary>
    Private Shared Function DrivePropList(pattern As String, handler As Action(Of frmPartSaveAs_PropList), Optional allConfigurations As Boolean = True) As List(Of String)
        Return DriveTool(Of frmPartSaveAs)(Sub() Call New frmPartSaveAs().ShowDialog(),
            Sub(f)
                SetFormats(f, False, f.IgesCheck)
                f.chkFilenameFromProps.Checked = True
                f.txtFilenameFromProps.Text = pattern
                f.cmdUncheckAll.PerformClick()
                If allConfigurations Then f.cmdCheckAll.PerformClick() Else f.btnCurrentConf.PerformClick()
                f.cmdSaveFiles.PerformClick()
            End Sub,
            dialog:=Sub(f)
                       ' Only the PropList form goes to the handler, deferred until PropList has
                       ' loaded; other dialogs are left alone.
                       If TypeOf f Is frmPartSaveAs_PropList Then Later(Sub() handler(CType(f, frmPartSaveAs_PropList)))
                   End Sub)
    End Function

    <Fact>
    Sub PropListWritesEditsBackAndExportsEachConfigurationUnderItsOwnName()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = TestHost.Folder(doc)
        Dim rows As String()
        DrivePropList("<PartNo>_<$CN>",
            Sub(p)
                Dim grid = p.dgvProperties
                ' Each row is read as its three cells joined by colons, for example
                ' "Default:BR-100:Default".
                rows = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells(0).Value}:{r.Cells(1).Value}:{r.Cells(2).Value}").ToArray
                ' Edits PartNo of the first row, Default, through the grid's editing control.
                grid.CurrentCell = grid.Rows(0).Cells(1)
                grid.BeginEdit(False)
                grid.EditingControl.Text = "BR-101"
                grid.EndEdit()
                p.cmdSaveFiles.PerformClick()
                TestHost.CloseQuietly(p)
            End Sub)
        ' Each row holds the configuration and its PartNo.
        Assert.Equal({"Default:BR-100:Default", "Long:BR-200:Long"}, rows)
        ' The edit is written back to Default's properties.
        Assert.Equal("BR-101", Props(doc, "Default").Get("PartNo"))
        ' The pattern "<PartNo>_<$CN>" gives BR-101_Default.igs and BR-200_Long.igs.
        Assert.Contains("Configuration: Default", File.ReadAllLines(Path.Combine(folder, "BR-101_Default.igs")))
        Assert.Contains("Configuration: Long", File.ReadAllLines(Path.Combine(folder, "BR-200_Long.igs")))
        Assert.Equal(2, Directory.GetFiles(folder, "*.igs").Length)
    End Sub

    <Fact>
    Sub PropListBlocksTheExportOfDuplicateOrEmptyNames()
        StartOn("Bracket.SLDPRT")
        Dim enabled As New List(Of Boolean)
        ' Each pattern must leave the export button disabled.
        For Each pattern In {"<$FN>", "<Weight>_<$CN>"}
            DrivePropList(pattern,
                Sub(p)
                    enabled.Add(p.cmdSaveFiles.Enabled)
                    TestHost.CloseQuietly(p)
                End Sub)
        Next
        ' Both patterns leave the export button disabled.
        Assert.Equal({False, False}, enabled)
    End Sub

    <Fact>
    Sub PropListExportsNamesWhoseValuesOnlyRunTogetherAlike()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' BR-100 and 1 give BR-100-1, BR-10 and 01 give BR-10-01.
        For Each configuration In doc.Xml.Root.Elements("configuration")
            Dim isLong = configuration.@name = "Long"
            configuration.Elements("property").Single(Function(p) p.@name = "PartNo").@value = If(isLong, "BR-10", "BR-100")
            ' The Rev property is added to each configuration. Joined without the dash, the two
            ' names would both read "BR-1001".
            configuration.Add(New XElement("property", New XAttribute("name", "Rev"), New XAttribute("type", 30), New XAttribute("value", If(isLong, "01", "1"))))
        Next
        Dim enabled As Boolean
        DrivePropList("<PartNo>-<Rev>",
            Sub(p)
                ' The names BR-100-1 and BR-10-01 differ, so export stays enabled.
                enabled = p.cmdSaveFiles.Enabled
                TestHost.CloseQuietly(p)
            End Sub)
        Assert.True(enabled)
    End Sub

    <Fact>
    Sub LeavingPropListExportsNothingMore()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = TestHost.Folder(doc)
        ' Only the current configuration is exported, and closing PropList afterwards writes
        ' nothing more.
        DrivePropList("<PartNo>",
            Sub(p)
                p.cmdSaveFiles.PerformClick()
                TestHost.CloseQuietly(p)
            End Sub, allConfigurations:=False)
        ' The single file is named from PartNo alone: BR-100.igs.
        Assert.Equal({"BR-100.igs"}, Directory.GetFiles(folder, "*.igs").Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Sub PartSaveAsRefusesAMissingFolderOrAFileAsFolder()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = TestHost.Folder(doc)
        Dim messages = PartSaveAsWritingNothing(doc,
            Sub(f)
                SetFormats(f, False, f.IgesCheck)
                f.chkManualPath.Checked = True
                ' Two wrong paths in turn: a folder that does not exist and the part file itself.
                For Each wrong In {folder & "/missing/", NativePath(doc.PathName)}
                    f.txtFolderPath.Text = wrong
                    f.cmdSaveFiles.PerformClick()
                Next
            End Sub)
        ' The messages come in the order the two paths were tried.
        Assert.Equal({ReadFromLanguageFile("frmPartSaveAs", "*2925"), ReadFromLanguageFile("frmPartSaveAs", "*2924")}, messages)
    End Sub

    <Fact>
    Sub PropListOnAReadOnlyPartKeepsEditsOutOfThePart()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = TestHost.Folder(doc)
        ' The part file is made read-only, so edits cannot be saved into it.
        File.SetAttributes(NativePath(doc.PathName), FileAttributes.ReadOnly)
        Dim messages = DrivePropList("<PartNo>",
            Sub(p)
                Dim grid = p.dgvProperties
                grid.CurrentCell = grid.Rows(0).Cells(1)
                grid.BeginEdit(False)
                grid.EditingControl.Text = "BR-101"
                grid.EndEdit()
                p.cmdSaveFiles.PerformClick()
                TestHost.CloseQuietly(p)
            End Sub, allConfigurations:=False)
        ' PropList shows its message once.
        Assert.Equal({ReadFromLanguageFile("frmPartSaveAs_PropList", "*0006")}, messages)
        ' Default keeps its old PartNo.
        Assert.Equal("BR-100", Props(doc, "Default").Get("PartNo"))
        ' The export still uses the edited name, BR-101.igs.
        Assert.True(File.Exists(Path.Combine(folder, "BR-101.igs")))
    End Sub

    <Fact>
    Sub CAMPartLeavesAnExistingFileWhenTheOverwriteIsDeclined()
        Dim doc = StartOn("Bracket.SLDPRT")
        ' The file is placed directly in the model folder, where the form writes when chkSubFolder
        ' is cleared.
        Dim camFile = Path.Combine(Folder(doc), "Bracket_CAM.sldprt")
        File.WriteAllText(camFile, "older")
        Dim messages = DriveTool(Of frmCAMPart)(Sub() Call New frmCAMPart().ShowDialog(),
            Sub(f)
                f.chkSubFolder.Checked = False
                f.btnGenerateCAMPart.PerformClick()
            End Sub, reply:=Function() DialogResult.No)
        Assert.Equal({ReadFromLanguageFile("frmCAMPart", "*4006")}, messages)
        ' The existing file keeps its text, and the original part stays active.
        Assert.Equal("older", File.ReadAllText(camFile))
        Assert.Same(doc, swApp.ActiveDoc)
    End Sub

End Class
