Imports System.Reflection

''' <summary>
''' Part menu: PartBoundingBox (and the -partboundingbox switch), SheetBoundingBox,
''' PartConfigurationManager and Part3DPrint, each through its form on a copy of a sample part.
''' </summary>
Public Class PartBoundingBoxConfigurationAndPrintTests

    ''' <summary>
    ''' Turns forward slashes into backslashes, so that host paths can be compared with the
    ''' Windows-style paths the form shows and stores. For example, "/tmp/x/3DPrintModels" becomes
    ''' "\tmp\x\3DPrintModels".
    ''' </summary>
    Private Shared Function WindowsPath(p As String) As String
        Return p.Replace("/"c, "\"c)
    End Function

    ''' <summary>A property of a configuration of the document model, or Nothing.</summary>
    Private Shared Function ConfigProperty(doc As ModelDoc2, config As String, name As String) As String
        ' Single throws when no configuration, or more than one, has the given name. A misspelt
        ' configuration therefore fails the test instead of reading as a missing property.
        Dim conf = doc.Xml.Root.Elements("configuration").Single(Function(c) CStr(c.@name) = config)
        ' The null-conditional on FirstOrDefault gives Nothing when the configuration lacks the
        ' property, and the Assert.Null checks below depend on that.
        Return CStr(conf.Elements("property").FirstOrDefault(Function(p) CStr(p.@name) = name)?.@value)
    End Function

    <Fact>
    Sub PartBoundingBoxSwitchMakesTheBoxOnAPlaneAndWritesTheSizeProperty()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim preview As String = Nothing
        ' DriveModal runs OpenPartBoundingBox and hands each form shown to the callback. The
        ' TryCast guard lets any form other than the bounding box form pass without being touched.
        Dim forms = DriveModal(AddressOf OpenPartBoundingBox,
            Sub(f)
                Dim box = TryCast(f, frmPartBoundingBox)
                If box Is Nothing Then Exit Sub
                ' Before any box is created, the property group must be disabled.
                Assert.False(box.gbProperty.Enabled)
                box.rbShown.Checked = True
                box.rbOptimal.Checked = True
                ' This first click makes the optimal box. The clicks that follow make a second box
                ' on the top plane for all configurations.
                box.btnCreateBoundingBox.PerformClick()
                ' The second box replaces the first.
                box.rbHauptebenen.Checked = True
                box.rbTopPlane.Checked = True
                box.chkAllConfigurationsFrame.Checked = True
                box.btnCreateBoundingBox.PerformClick()
                box.rbNewProperty.Checked = True
                box.txtNewProperty.Text = "Size"
                box.chkAllConfigurationsProp.Checked = False
                box.btnCreateProperty.PerformClick()
                preview = box.lblPreview.Text
                CloseQuietly(box)
            End Sub)
        ' Single fails if the two create clicks left two box features in the part, so it also
        ' checks that the second box took the place of the first.
        Dim feature = doc.Xml.Root.Elements("feature").Single(Function(e) CStr(e.@type) = "BoundingBoxProfileFeat")
        ' The box feature must come directly after the Origin element in the feature list.
        Assert.Equal("Origin", CStr(CType(feature.PreviousNode, XElement).@name))
        Assert.True(doc.GetUserPreferenceToggle(684))
        Assert.Equal("Top Plane", CStr(feature.@plane))
        ' On the top plane the thickness is the extent along Y (50 mm).
        Assert.Equal("50", ConfigProperty(doc, "Long", "Total Bounding Box Thickness"))
        ' On the top plane the extents keep their axes and are not sorted: length 100, width 10,
        ' thickness 50. The optimal box in a later test gives 100 x 50 x 10.
        Assert.Equal("100 x 10 x 50", preview)
        ' The Size property holds references to the three total properties rather than their
        ' numbers. Only Default gets it, because chkAllConfigurationsProp was cleared.
        Assert.Equal("$PRP:""Total Bounding Box Length"" x $PRP:""Total Bounding Box Width"" x $PRP:""Total Bounding Box Thickness""",
                     ConfigProperty(doc, "Default", "Size"))
        ' Long has the box values, as the thickness check above shows, but no Size property, since
        ' the property was written for one configuration only.
        Assert.Null(ConfigProperty(doc, "Long", "Size"))
    End Sub

    <Fact>
    Sub SheetBoundingBoxWritesTheCutListSizeToTheActiveConfiguration()
        Dim doc = StartOn("Sheet.SLDPRT")
        Dim preview As String = Nothing, offered As String() = Nothing
        DriveModal(Sub() Call New frmSheetBoundingBox().ShowDialog(),
            Sub(f)
                Dim sheet = TryCast(f, frmSheetBoundingBox)
                If sheet Is Nothing Then Exit Sub
                ' The existing-property list is read only when its radio button is enabled, so
                ' offered stays Nothing otherwise and the assertion below fails.
                If sheet.rbExistingProperty.Enabled Then offered = sheet.cbExistingProperty.Items.Cast(Of String).ToArray
                Assert.Equal("Cut-List-Item1", sheet.cbCutListNames.Text)
                ' Index 2 for the first value and index 0 for the third put the sheet thickness
                ' first and the bounding box length last. The property string checked below shows
                ' this order.
                sheet.cbFirstValueFlat.SelectedIndex = 2
                sheet.cbThirdValueFlat.SelectedIndex = 0
                sheet.rbNewProperty.Checked = True
                sheet.txtNewProperty.Text = "Blank"
                sheet.btnCreateProperty.PerformClick()
                preview = sheet.lblPreview.Text
                CloseQuietly(sheet)
            End Sub)
        Assert.Equal({"PartNo"}, offered)
        Assert.Equal("2 x 80 x 120", preview)
        ' Each part refers to a cut-list property in the form "name@@@cut-list item@file name", so
        ' the value follows the cut list rather than holding fixed numbers.
        Assert.Equal("""SW-Sheet Metal Thickness@@@Cut-List-Item1@Sheet.SLDPRT"" x ""SW-Bounding Box Width@@@Cut-List-Item1@Sheet.SLDPRT"" x ""SW-Bounding Box Length@@@Cut-List-Item1@Sheet.SLDPRT""",
                     ConfigProperty(doc, "Default", "Blank"))
        ' Perforated gets nothing, because the property goes only to the active configuration.
        Assert.Null(ConfigProperty(doc, "Perforated", "Blank"))
        Dim value As String = Nothing, resolved As String = Nothing
        ' Get3 resolves the expression. A resolved value equal to the preview shows that the three
        ' references point at real cut-list values.
        CType(doc.Extension, ModelDocExtension).CustomPropertyManager("Default").Get3("Blank", False, value, resolved)
        Assert.Equal("2 x 80 x 120", resolved)
    End Sub

    <Fact>
    Sub PartConfigurationManagerSetsBomNamesAddsAndDeletesPropertiesAndConfigurations()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim offered As List(Of String) = Nothing, longName As String = Nothing, columns As Integer
        Dim messages = DriveTool(Of frmPartConfigurationManager)(Sub() Call New frmPartConfigurationManager().ShowDialog(),
            Sub(pcm)
                ' BOM part number: user-specified, the grid's name for Long, the configuration name else.
                pcm.rbUserSpecificName.Checked = True
                pcm.rbRepConfigurationName.Checked = True
                ' Row 1 of the names grid is Long; row 0 is Default. The value is set in the bound
                ' DataTable, which the set button then reads.
                CType(pcm.dgvConfigurationNames.DataSource, DataTable).Rows(1)("Value") = "BR-LONG"
                pcm.chkSuppressNewFeatures.Checked = True
                pcm.btnSetBOMandAdvancedOptions.PerformClick()
                ' Long's alternate name is read straight after it is set, because Long is deleted
                ' later in this same callback.
                longName = CStr(doc.Xml.Root.Elements("configuration")(1).@alternate)
                ' A Number property on both configurations, then deleted from Long (a button
                ' clicks only on the tab page shown).
                pcm.tbConfigOptions.SelectedTab = pcm.tcpProperties
                ' Every configuration is ticked, so the new property goes to both Default and
                ' Long.
                For Each item As ListViewItem In pcm.lstConfigNames2.Items
                    item.Checked = True
                Next
                pcm.rbNewProperty.Checked = True
                pcm.txtNewProperty.Text = "Holes"
                pcm.cbType.SelectedIndex = 2
                ' The value box is looked up by its name among gbValue's controls.
                pcm.gbValue.Controls("undefValue").Text = "4"
                pcm.btnGenerateOrUpdateProperties.PerformClick()
                ' Item 1, Long, is ticked as the configuration to delete the property from.
                pcm.lstConfigNames2.Items(1).Checked = True
                pcm.cmbProperties.SelectedItem = "Holes"
                pcm.btnDeletePropertieFromConfig.PerformClick()
                ' The active configuration is not offered for deletion.
                pcm.tbConfigOptions.SelectedTab = pcm.tcpDeleteConfigs
                ' Only configurations other than the active one, Default, are listed. Checking all
                ' of them and deleting therefore removes Long alone, which gives the "1 of 1"
                ' message.
                offered = pcm.lstConfigNames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList
                pcm.cmdCheckAll.PerformClick()
                pcm.btnDeleteSelectedConfigurations.PerformClick()
                columns = pcm.dgvConfigurationNames.Columns.Count
            End Sub, Function() DialogResult.OK)
        ' The three refreshes rebuild the names grid with its two columns.
        Assert.Equal(2, columns)
        Assert.Equal({"Long"}, offered)
        Assert.Equal("BR-LONG", longName)
        ' Single proves that only Default is left after the deletion.
        Dim def = doc.Xml.Root.Elements("configuration").Single
        ' Default's alternate name is its own configuration name, from rbRepConfigurationName.
        ' usealternate and suppressnew are set by the same click.
        Assert.Equal({"8", "Default", "1", "1"}, {def.@bompartno, def.@alternate, def.@usealternate, def.@suppressnew})
        ' Holes keeps value 4 on Default, since it was deleted from Long only.
        Assert.Equal("4", ConfigProperty(doc, "Default", "Holes"))
        Assert.Equal("3", CStr(def.Elements("property").Single(Function(p) p.@name = "Holes").@type))
        ' The messages come in click order: create or update, delete property, delete
        ' configuration.
        Assert.Equal({"The property was created / updated in the selected configurations.",
                      "The property was deleted from the selected configurations.",
                      "Deleted 1 of 1 selected configurations."}, messages)
    End Sub

    ''' <summary>
    ''' Part3DPrint: the slicer path, the model's folder with 3DPrintModels\, then the export and start
    ''' of the slicer that the Bambu Studio button runs before it ends the program (End would end the
    ''' test run, so the test calls that step itself); the second export asks and takes a new name.
    ''' </summary>
    <Fact>
    Sub Part3DPrintExportsStepIntoTheSubfolderAndStartsTheSlicerWithIt()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim folder = Path.GetDirectoryName(NativePath(doc.GetPathName))
        Dim slicer = Path.Combine(folder, "bambu-studio.exe")
        ' The slicer is a shell script that appends each argument it receives, one per line, to
        ' slicer-args.txt in the model folder. This lets the test see which files were passed to
        ' it.
        WriteScript(slicer, "printf '%s\n' ""$@"" >> """ & folder & "/slicer-args.txt""")
        Dim messages = DriveTool(Of frmPart3DPrint)(Sub() Call New frmPart3DPrint().ShowDialog(),
            Sub(print)
                ' Fills txtFolderPath with the model's folder, ending in "\", as the saved setting
                ' checked at the end shows.
                print.btnUseModelPath.PerformClick()
                print.chkUsePart3DPrintFolder.Checked = True
                print.chkSaveSettings.Checked = True
                print.txtPathToBambu.Text = slicer
                ' The export step is private and is reached by reflection. Clicking the button
                ' would end the program, and with it the test run.
                Dim export = GetType(frmPart3DPrint).GetMethod("ExportFileAndOpenSlicer", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' txtFolderPath already ends in "\", so this gives "...\3DPrintModels\".
                Dim savingPath = print.txtFolderPath.Text & "3DPrintModels\"
                ' Sets the private sSavingPath field as the button would, before the export that
                ' reads it.
                GetType(frmPart3DPrint).GetField("sSavingPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(print, savingPath)
                ' The first export writes Bracket.step. The second finds that file, asks, and on
                ' the No reply writes Bracket(1).step instead of overwriting.
                export.Invoke(print, {"step", savingPath, slicer})
                export.Invoke(print, {"step", savingPath, slicer})
            End Sub, Function() DialogResult.No)
        Dim models = Path.Combine(folder, "3DPrintModels")
        Assert.Contains("Format: STEP", File.ReadAllText(Path.Combine(models, "Bracket.step")))
        Assert.True(File.Exists(Path.Combine(models, "Bracket(1).step")))
        ' Only the first line of each message is compared. It is split on CR or LF, since the rest
        ' of the message carries the path.
        Assert.Equal({"The file already exists."}, messages.Select(Function(m) m.Split({vbCr, vbLf}, StringSplitOptions.None)(0)))
        ' The slicer runs as a separate process. The loop polls up to 50 times at 100 ms, about 5
        ' seconds, until both argument lines are written.
        For i = 1 To 50
            If File.Exists(Path.Combine(folder, "slicer-args.txt")) AndAlso File.ReadAllLines(Path.Combine(folder, "slicer-args.txt")).Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The slicer receives each exported file in Windows form, in export order.
        Assert.Equal({WindowsPath(models) & "\Bracket.step", WindowsPath(models) & "\Bracket(1).step"}, File.ReadAllLines(Path.Combine(folder, "slicer-args.txt")))
        ' chkSaveSettings stored the slicer path and the folder path in the user settings.
        Assert.Equal(slicer, ReadSingleUserSettings("frmPart3DPrint", "txtPathToBambu"))
        Assert.Equal(WindowsPath(folder) & "\", ReadSingleUserSettings("frmPart3DPrint", "txtFolderPath"))
    End Sub

    ''' <summary>
    ''' Runs code while a program of the given name runs (a copy of sleep under that name), with
    ''' the user's config folder (Mono's ApplicationData) in a new test folder, which it is given.
    ''' </summary>
    Private Shared Sub WhileRunning(program As String, code As Action(Of String))
        ' A Guid makes a fresh folder for each call, so runs do not share config files.
        Dim config = Path.Combine(Path.GetTempPath(), "SWXHelperTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(config)
        ' /bin/sleep is copied under the program's name, so a process of that name is running. The
        ' argument "120" keeps it alive for two minutes at most.
        File.Copy("/bin/sleep", Path.Combine(config, program))
        ' The code sees this folder as the user's config folder while the variable is set.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        Using running = Process.Start(Path.Combine(config, program), "120")
            Try
                code(config)
            Finally
                ' The process is killed and the variable cleared even when the code fails, so
                ' later tests see neither.
                running.Kill()
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Nothing)
            End Try
        End Using
    End Sub

    ''' <summary>The ideaMaker button ends the program, so it is clicked in a child test process.</summary>
    <Fact>
    Sub Part3DPrintWithIdeaMakerRunningAsksAndYesOpensTheModelInIt()
        ' In the child process the button is really clicked, and only the child ends with the
        ' program.
        If InChild Then
            Dim doc = StartOn("Bracket.SLDPRT")
            Dim slicer = Path.Combine(Folder(doc), "ideaMaker.exe")
            ' The script only exits at once; the test checks the question and the preferences, not
            ' the slicer's arguments.
            WriteScript(slicer, "true")
            DriveTool(Of frmPart3DPrint)(Sub() Call New frmPart3DPrint().ShowDialog(),
                Sub(print)
                    print.btnUseModelPath.PerformClick()
                    print.txtPathToIdeaMaker.Text = slicer
                    print.btnUseIdeaMaker.PerformClick()
                End Sub)
            Return
        End If
        ' The current test method is what RunToTheEnd runs again, this time in the child.
        Dim test = MethodBase.GetCurrentMethod
        WhileRunning("ideaMaker",
            Sub(config)
                Dim preferences = Path.Combine(config, "Raise3D", "ideaMaker-App", "config", "preferences.xml")
                Directory.CreateDirectory(Path.GetDirectoryName(preferences))
                ' The preferences start with single instance off, so the check after the child can
                ' see it turned on.
                File.WriteAllText(preferences, "<config><misc><enable_single_instance>0</enable_single_instance></misc></config>")
                RunToTheEnd(test)
                ' After the child's run, the single-instance setting reads 1.
                Assert.Equal("1", XDocument.Load(preferences).Root.<misc>.<enable_single_instance>.Value)
            End Sub)
    End Sub

    <Fact>
    Sub Part3DPrintQuestionForARunningBambuStudioSaysThatYesOpensTheModelInIt()
        StartOn("Bracket.SLDPRT")
        WhileRunning("bambu-studio",
            Sub(config)
                Dim conf = Path.Combine(config, "BambuStudio", "BambuStudio.conf")
                Directory.CreateDirectory(Path.GetDirectoryName(conf))
                ' The slicer's config starts with single_instance false, which the check below
                ' must turn to true.
                File.WriteAllLines(conf, {"{", "    ""single_instance"": false,", "    ""language"": ""en""", "}"})
                Dim check = GetType(frmPart3DPrint).GetMethod("CheckBambuSlicerMultiInstance", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' The private check is invoked directly on the shown form.
                Dim messages = DriveTool(Of frmPart3DPrint)(Sub() Call New frmPart3DPrint().ShowDialog(), Sub(print) check.Invoke(print, Nothing))
                ' Exactly one message appears, and it offers to open the model in the running
                ' slicer.
                Assert.Contains("open the model in the running slicer (Yes)", Assert.Single(messages))
                Assert.Contains("""single_instance"": true", File.ReadAllText(conf))
            End Sub)
    End Sub

    ' Rules the jobs rest on.

    <Fact>
    Sub PartBoundingBoxBeforeSolidWorks2018ShowsItsMessageInsteadOfTheDialog()
        StartOn("Bracket.SLDPRT")
        ' The revision variable is set for this test only and cleared in Finally, so later tests
        ' see the usual revision.
        Environment.SetEnvironmentVariable("SLDWORKS_REVISION", "25.0.0")
        Try
            ' Each form shown is answered with OK; MessageText then gives the text of each.
            Dim forms = DriveModal(AddressOf OpenPartBoundingBox, Sub(f) Answer(f, DialogResult.OK))
            Assert.Equal({"This function is not available: the start option is unknown or the CAD version is older than 2018."},
                         forms.Select(AddressOf MessageText))
        Finally
            Environment.SetEnvironmentVariable("SLDWORKS_REVISION", Nothing)
        End Try
    End Sub

    <Fact>
    Sub PartBoundingBoxWithAnEmptyNewNameWritesNothing()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim messages = DriveTool(Of frmPartBoundingBox)(AddressOf OpenPartBoundingBox,
            Sub(box)
                box.rbOptimal.Checked = True
                ' A box is made first, so that the property step has totals to refer to.
                box.btnCreateBoundingBox.PerformClick()
                box.rbNewProperty.Checked = True
                ' A name of blanks only is refused in the same way as an empty one.
                box.txtNewProperty.Text = "  "
                box.btnCreateProperty.PerformClick()
            End Sub, Function() DialogResult.OK)
        Assert.Equal({"Please enter a property name."}, messages)
        ' The optimal box sorts the extents: 100 x 50 x 10 mm.
        Assert.Equal({"100", "50", "10", "50000"}, {"Length", "Width", "Thickness", "Volume"}.Select(Function(n) ConfigProperty(doc, "Default", "Total Bounding Box " & n)))
        ' Exactly four properties carry a source attribute, the four totals, so the blank name
        ' added none.
        Assert.Equal(4, doc.Xml.Root.Elements("configuration").First.Elements("property").Count(Function(p) p.@source IsNot Nothing))
    End Sub

    <Fact>
    Sub PartBoundingBoxOffersTheEditablePropertiesAndWritesIntoTheChosenOne()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim offered As String() = Nothing
        DriveTool(Of frmPartBoundingBox)(AddressOf OpenPartBoundingBox,
            Sub(box)
                box.rbOptimal.Checked = True
                box.btnCreateBoundingBox.PerformClick()
                ' The list is read after the box exists.
                offered = box.cbExistingProperty.Items.Cast(Of String).ToArray
                box.rbExistingProperty.Checked = True
                box.cbExistingProperty.SelectedItem = "PartNo"
                box.chkAllConfigurationsProp.Checked = False
                box.chkCloseAfterApply.Checked = False
                box.btnCreateProperty.PerformClick()
            End Sub)
        Assert.Equal({"PartNo"}, offered)
        ' The chosen existing property, PartNo, is overwritten with the expression on Default
        ' only.
        Assert.Equal("$PRP:""Total Bounding Box Length"" x $PRP:""Total Bounding Box Width"" x $PRP:""Total Bounding Box Thickness""",
                     ConfigProperty(doc, "Default", "PartNo"))
        ' The totals the expression refers to exist with their numbers.
        Assert.Equal("100", ConfigProperty(doc, "Default", "Total Bounding Box Length"))
    End Sub

    <Fact>
    Sub PartConfigurationManagerChecksNumbersDatesAndTheChoiceOfConfigurations()
        StartOn("Bracket.SLDPRT")
        Dim dateText As String = Nothing
        Dim messages = DriveTool(Of frmPartConfigurationManager)(Sub() Call New frmPartConfigurationManager().ShowDialog(),
            Sub(pcm)
                pcm.tbConfigOptions.SelectedTab = pcm.tcpProperties
                ' OnLeave is protected on Control. Invoking it by reflection raises Leave as if
                ' focus had moved away, which runs the form's value check.
                Dim leave = GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance)
                pcm.cbType.SelectedIndex = 2
                pcm.gbValue.Controls("undefValue").Text = "1.5"
                ' 1.5 is refused for type index 2 with the whole-numbers message.
                leave.Invoke(pcm.gbValue.Controls("undefValue"), {EventArgs.Empty})
                pcm.cbType.SelectedIndex = 1
                pcm.gbValue.Controls("undefValue").Text = "3/2/2026"
                ' With type index 1, the slash-separated value comes back with two-digit parts
                ' joined by dots.
                leave.Invoke(pcm.gbValue.Controls("undefValue"), {EventArgs.Empty})
                dateText = pcm.gbValue.Controls("undefValue").Text
                pcm.txtNewProperty.Text = "Checked"
                ' No configuration is ticked, so the create click gives the second message and
                ' writes nothing.
                pcm.btnGenerateOrUpdateProperties.PerformClick()
            End Sub, Function() DialogResult.OK)
        Assert.Equal("03.02.2026", dateText)
        Assert.Equal({"Only whole numbers are allowed for a value of type Number!", "Please select at least one configuration."}, messages)
    End Sub

    <Fact>
    Sub Part3DPrintAsksForTheSlicerPathThenForAnExistingSlicer()
        StartOn("Bracket.SLDPRT")
        Dim messages = DriveTool(Of frmPart3DPrint)(Sub() Call New frmPart3DPrint().ShowDialog(),
            Sub(print)
                ' An empty path gives the first message, and a path to a file that does not exist
                ' gives the second.
                print.txtPathToCura.Text = ""
                print.btnUseCura.PerformClick()
                print.txtPathToCura.Text = "C:\Program Files\Cura\Ultimaker-Cura.exe"
                print.btnUseCura.PerformClick()
            End Sub, Function() DialogResult.OK)
        Assert.Equal({"Please enter the path to the slicer application.", "The slicer application was not found at the given path."}, messages)
    End Sub

End Class
