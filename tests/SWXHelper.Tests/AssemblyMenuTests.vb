''' <summary>
''' The assembly menu's ASMSaveAs and RemoveToolboxFlag, each through its form on a copy of the
''' sample assembly Frame.SLDASM (configurations Default and Light, two brackets, the sub-assembly
''' SubFrame and two screws of the toolbox part Screw.sldprt).
''' </summary>
Public Class AssemblyMenuTests

    ''' <summary>
    ''' Ticks both configurations, Default and Light, and the STEP AP203, SLDPRT and 3D PDF formats
    ''' with format folders on. Each output then lands in a folder named after its format, under the
    ''' name "assembly - configuration".
    ''' </summary>
    <Fact>
    Sub ASMSaveAsExportsTheTickedConfigurationsInTheTickedFormats()
        Dim folder = StartOnFrame()
        ' The STEP protocol is the application's: other tools may have set it before.
        Dim stepProtocol = swApp.GetUserPreferenceIntegerValue(75)
        DriveForm(
            Sub(form As frmASMSaveAs)
                form.cmdCheckAll.PerformClick()
                form.chkFormatFolders.Checked = True
                form.StepCheck203.Checked = True
                form.SldprtCheck.Checked = True
                form.DDPdfCheck.Checked = True
                form.cmdSaveFiles.PerformClick()
            End Sub)
        Dim step203 = File.ReadAllText(Path.Combine(folder, "STEP_AP203", "Frame - Light_AP203.step"))
        Assert.Contains("Format: STEP AP203", step203)
        Assert.Contains("Configuration: Light", step203)
        Assert.True(File.Exists(Path.Combine(folder, "STEP_AP203", "Frame - Default_AP203.step")))
        Assert.Contains("Format: 3D PDF", File.ReadAllText(Path.Combine(folder, "3DPDF", "Frame - Default.pdf")))
        ' The part saved for Light keeps that configuration alone, as the single name in the
        ' assertion below shows.
        Dim part = XDocument.Load(Path.Combine(folder, "SLDPRT", "Frame - Light.sldprt"))
        Assert.Equal("part", CStr(part.Root.Attribute("type")))
        Assert.Equal({"Light"}, part.Root.Elements("configuration").Select(Function(c) CStr(c.Attribute("name"))))
        ' Preference 75 is swStepAP. The export may switch it to AP203 while it writes, but it
        ' must restore the value it found.
        Assert.Equal(stepProtocol, swApp.GetUserPreferenceIntegerValue(75))
    End Sub

    ''' <summary>
    ''' With only the current configuration chosen, the file name drops its configuration suffix.
    ''' The file is Frame.igs rather than "Frame - Default.igs", though the content still names
    ''' Default.
    ''' </summary>
    <Fact>
    Sub ASMSaveAsWithTheCurrentConfigurationOnlyNamesTheFileAfterTheAssemblyAlone()
        Dim folder = StartOnFrame()
        Dim folderText As String = Nothing
        DriveForm(
            Sub(form As frmASMSaveAs)
                form.cmdCheckAll.PerformClick()
                ' After Check all, two configurations are ticked and the filename-only box stays
                ' disabled. Choosing just the current configuration makes the form tick that box
                ' itself.
                Assert.False(form.chkFilenameONLY.Enabled)
                form.btnCurrentConf.PerformClick()
                Assert.True(form.chkFilenameONLY.Checked)
                form.IgesCheck.Checked = True
                form.cmdSaveFiles.PerformClick()
                folderText = form.txtFolderPath.Text
            End Sub)
        Assert.Equal(New String() {"Frame.igs"}, Directory.GetFiles(folder, "*.igs").Select(AddressOf Path.GetFileName))
        Assert.Contains("Configuration: Default", File.ReadAllText(Path.Combine(folder, "Frame.igs")))
        ' The folder box holds the assembly's folder with a trailing backslash, the form's own
        ' path format.
        Assert.EndsWith(Path.GetFileName(folder) & "\", folderText)
    End Sub

    <Fact>
    Sub ASMSaveAsWarnsAndWritesNothingWithoutAFormatOrAConfigurationOrAFolder()
        Dim folder = StartOnFrame()
        Dim messages As New List(Of String)
        DriveForm(
            Sub(form As frmASMSaveAs)
                ' Three clicks, each failing a different check in turn. The first has no format
                ' ticked. The second has STL but every configuration unticked. The third has a
                ' configuration again but points at a subfolder that does not exist. The three
                ' messages arrive in that order and no .stl file appears.
                form.cmdSaveFiles.PerformClick()
                form.StlCheck.Checked = True
                form.cmdUncheckAll.PerformClick()
                form.cmdSaveFiles.PerformClick()
                form.btnCurrentConf.PerformClick()
                form.txtFolderPath.Text = form.txtFolderPath.Text & "missing\"
                form.cmdSaveFiles.PerformClick()
            End Sub, messages)
        Assert.Equal({"Please select at least one format.", "Please select at least one configuration.", "The folder does not exist."}, messages)
        Assert.Empty(Directory.GetFiles(folder, "*.stl", SearchOption.AllDirectories))
    End Sub

    ''' <summary>
    ''' The toolbox screw is saved once into the chosen folder as X_Screw1, without the toolbox
    ''' attribute and with only its M8x20 configuration. There is no X_Screw2, so the second screw
    ''' instance reuses the first copy. The original Screw.sldprt keeps toolbox="1".
    ''' </summary>
    <Fact>
    Sub RemoveToolboxFlagSavesTheToolboxPartAsAPlainPartTheAssemblyUses()
        Dim folder = StartOnFrame()
        Dim target = Directory.CreateDirectory(Path.Combine(folder, "parts")).FullName
        DriveForm(
            Sub(form As frmRemoveToolboxFlag)
                ' The form takes a backslash-separated path ending in a backslash, so separators
                ' are converted whatever the machine uses.
                form.txtFolderPath.Text = target.Replace("/", "\") & "\"
                form.chkPrefix.Checked = True
                form.txtPrefix.Text = "X_"
                ClickUpToEnd(form.cmdSaveFiles)
            End Sub)
        Dim part = XDocument.Load(Path.Combine(target, "X_Screw1.sldprt"))
        Assert.Null(part.Root.Attribute("toolbox"))
        Assert.Equal({"M8x20"}, part.Root.Elements("configuration").Select(Function(c) CStr(c.Attribute("name"))))
        Assert.False(File.Exists(Path.Combine(target, "X_Screw2.sldprt")))
        Assert.Equal({"Bracket.SLDPRT", "Bracket.SLDPRT", "SubFrame.SLDASM", "X_Screw1.sldprt", "X_Screw1.sldprt"}, ComponentFiles(folder).Select(Function(f) f.Split("\"c).Last))
        ' The fourth component is compared as a whole path, so the assembly refers to the copy by
        ' its full location and not by name alone.
        Assert.Equal(Path.Combine(target, "X_Screw1.sldprt").Replace("/", "\"), ComponentFiles(folder)(3))
        Assert.Equal("1", CStr(XDocument.Load(Path.Combine(folder, "Screw.sldprt")).Root.Attribute("toolbox")))
    End Sub

    <Fact>
    Sub RemoveToolboxFlagCountsOnWhenTheNameIsTakenByAnOpenDocument()
        Dim folder = StartOnFrame()
        ' A copy of Bracket opened as Screw1.sldprt takes that name, so the counter moves on to
        ' Screw2. The open document's file is left alone, as its property value "Bracket" shows
        ' afterwards.
        File.Copy(Path.Combine(folder, "Bracket.SLDPRT"), Path.Combine(folder, "Screw1.sldprt"))
        CType(swApp, SldWorks).Reference(Path.Combine(folder, "Screw1.sldprt"))
        DriveForm(
            Sub(form As frmRemoveToolboxFlag) ClickUpToEnd(form.cmdSaveFiles))
        Assert.Equal({"Bracket.SLDPRT", "Bracket.SLDPRT", "SubFrame.SLDASM", "Screw2.sldprt", "Screw2.sldprt"}, ComponentFiles(folder))
        Assert.Equal("Bracket", CStr(XDocument.Load(Path.Combine(folder, "Screw1.sldprt")).Root.Element("property").Attribute("value")))
    End Sub

    <Fact>
    Sub RemoveToolboxFlagWarnsAboutAMissingFolderAndChangesNothing()
        Dim folder = StartOnFrame()
        Dim messages As New List(Of String)
        DriveForm(
            Sub(form As frmRemoveToolboxFlag)
                ' An empty path and a missing folder each give their own message, and the saved
                ' component list stays exactly as it was.
                form.txtFolderPath.Text = ""
                form.cmdSaveFiles.PerformClick()
                form.txtFolderPath.Text = Path.Combine(folder, "missing")
                form.cmdSaveFiles.PerformClick()
            End Sub, messages)
        Assert.Equal({"Please select a save location.", "The selected folder does not exist."}, messages)
        Assert.Equal({"Bracket.SLDPRT", "Bracket.SLDPRT", "SubFrame.SLDASM", "Screw.sldprt", "Screw.sldprt"}, ComponentFiles(folder))
    End Sub

    <Fact>
    Sub RemoveToolboxFlagNamesTheCopyWithoutAnUpperCaseExtension()
        Dim folder = StartOnFrame()
        ' The screw file and every component reference to it get an upper-case extension. The copy
        ' must still come out as Screw1.sldprt in lower case.
        File.Move(Path.Combine(folder, "Screw.sldprt"), Path.Combine(folder, "Screw.SLDPRT"))
        ' Editing the open assembly's XML in memory is enough, because the form saves that
        ' document and ComponentFiles reads the file it saves.
        For Each screw In swModelDoc.Xml.Root.Elements("component").Where(Function(c) c.@file = "Screw.sldprt")
            screw.@file = "Screw.SLDPRT"
        Next
        DriveForm(
            Sub(form As frmRemoveToolboxFlag) ClickUpToEnd(form.cmdSaveFiles))
        Assert.Equal({"Bracket.SLDPRT", "Bracket.SLDPRT", "SubFrame.SLDASM", "Screw1.sldprt", "Screw1.sldprt"}, ComponentFiles(folder))
    End Sub

    ''' <summary>Starts on a fresh copy of Frame.SLDASM with only it open; returns its folder.</summary>
    Private Shared Function StartOnFrame() As String
        ' Clearing the open documents keeps one left by an earlier test from taking a name such as
        ' Screw1.sldprt and shifting the counter.
        CType(GetTheCurrentSolidworksInstance(), SldWorks).Documents.Clear()
        ' Forward slashes let Path.GetDirectoryName split the path on any platform, since Windows
        ' accepts both separators.
        Return Path.GetDirectoryName(StartOn("Frame.SLDASM").GetPathName.Replace("\", "/"))
    End Function

    ''' <summary>The file attributes of the assembly's components as saved.</summary>
    Private Shared Function ComponentFiles(folder As String) As String()
        ' Reads the assembly back from disk, so only what the form actually saved is seen.
        Return XDocument.Load(Path.Combine(folder, "Frame.SLDASM")).Root.Elements("component").Select(Function(c) CStr(c.Attribute("file"))).ToArray
    End Function

    ''' <summary>Drives a tool form (TestHost.DriveTool); the texts of its message boxes go to messages.</summary>
    Private Shared Sub DriveForm(Of T As {Form, New})(act As Action(Of T), Optional messages As List(Of String) = Nothing)
        ' Call lets an expression that starts with New stand as a statement. DriveTool gives back
        ' the texts of the message boxes the form showed.
        Dim shown = DriveTool(Sub() Call New T().ShowDialog(), act)
        ' With no list given, the shown message texts are dropped.
        messages?.AddRange(shown)
    End Sub

    ''' <summary>
    ''' Clicks a button whose work ends in GlobalCloseRoutine, which would end the process: with no
    ''' document held the routine stops at its UnLock, before End.
    ''' </summary>
    Private Shared Sub ClickUpToEnd(button As Button)
        ' With swModelDoc cleared, GlobalCloseRoutine throws at its UnLock instead of reaching
        ' End, so the test process keeps running.
        Dim held = swModelDoc
        swModelDoc = Nothing
        Try
            Dim ex = Assert.Throws(Of NullReferenceException)(Sub() button.PerformClick())
            ' Checking the stack trace ensures the null dereference came from GlobalCloseRoutine
            ' and not from an earlier step of the button's work.
            Assert.Contains("GlobalCloseRoutine", ex.StackTrace)
        Finally
            ' Restores the assembly even when the assertions fail, so later code still finds the
            ' document it holds.
            swModelDoc = held
        End Try
    End Sub

End Class
