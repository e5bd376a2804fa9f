''' <summary>
''' The settings dialog, the language choice, the update check and the analytics, from the menus.
''' </summary>
Public Class SharedDialogsTests

    ''' <summary>
    ''' From the sample's menu: the settings hide a button (Apply) and the reopened menu lacks it;
    ''' there the settings show it again, but Cancel reopens the menu with it still hidden.
    ''' </summary>
    <Theory>
    <InlineData("Bracket.SLDPRT", "DestroyPart", "CAMPart")>
    <InlineData("Frame.SLDASM", "ASMCostings", "ASMSaveAs")>
    <InlineData("Bracket.SLDDRW", "BOM2Excel", "PosQty")>
    Sub SettingsHideAMenuButtonInTheReopenedMenuAndCancelKeepsIt(sample As String, hidden As String, kept As String)
        StartOn(sample)
        Dim menus As New List(Of Form)
        Dim shown As New List(Of (Hidden As Boolean, Kept As Boolean))
        DriveModal(AddressOf OpenMenuForCurrentFileType,
            Sub(f)
                Dim find = Function(name As String) AllControls(f).First(Function(c) c.Name = name)
                If TypeOf f Is frmSettings Then
                    Dim box = CType(find("chk" & hidden), CheckBox)
                    box.Checked = Not box.Checked
                    CType(find(If(box.Checked, "btnEnd", "btnApply")), Button).PerformClick()
                Else
                    menus.Add(f)
                    If menus.Count > 1 Then shown.Add((find("btn" & hidden).Visible, find("btn" & kept).Visible))
                    If menus.Count < 3 Then CType(find("btnSettings"), Button).PerformClick()
                End If
                CloseQuietly(f)
            End Sub)
        Dim stored = ReadSingleUserSettings("frmSettings", "chk" & hidden)
        WriteSingleUserSettings("frmSettings", "chk" & hidden, "1")
        Assert.Equal("0", stored)
        Assert.Equal({(False, True), (False, True)}, shown)
    End Sub

    <Fact>
    Sub TheLanguageBoxListsTheLanguageFilesStoresTheChoiceAndTextsTheMenu()
        StartOn("Frame.SLDASM")
        Dim languages As New List(Of String)
        Dim headline As String = Nothing
        DriveModal(AddressOf OpenMenuForCurrentFileType,
            Sub(f)
                Dim box = CType(f.Controls.Find("cmbLanguage", True).Single, ComboBox)
                languages.AddRange(box.Items.Cast(Of String))
                box.SelectedIndex = 0
                headline = f.Controls.Find("lblHeadline", True).Single.Text
                CloseQuietly(f)
            End Sub)
        Assert.Equal({"EN"}, languages)
        Assert.Equal(ReadFromLanguageFile("frmAssembly", "*1300"), headline)
        Assert.Equal("EN", RegistryLesen("HKCU\Software\SWXHelper\General\strLanguage"))
    End Sub

    ''' <summary>
    ''' The vendor server's version file (stubs/VendorServer, started by .ci/run).
    ''' </summary>
    Private ReadOnly VersionFile As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "VendorServer", "www", "SWXHelper-Updates", "Version"))

    ''' <summary>
    ''' Opens the part menu with the vendor's version set, clicks its update button and answers
    ''' each message box with Yes until the given number have come; returns the label's state and
    ''' the messages.
    ''' </summary>
    Private Function CheckForUpdate(onlineVersion As String, messages As Integer) As (LabelShown As Boolean, Texts As List(Of String))
        Dim kept = File.ReadAllText(VersionFile)
        If onlineVersion Is Nothing Then File.Delete(VersionFile) Else File.WriteAllText(VersionFile, onlineVersion)
        Dim labelShown As Boolean
        Dim texts As New List(Of String)
        Dim menu As frmPart = Nothing
        Try
            DriveModal(AddressOf OpenMenuForCurrentFileType,
                Sub(f)
                    If TypeOf f Is frmPart Then
                        menu = f
                        labelShown = menu.lblUpdateVerfuegbar.Visible
                        menu.btnCheckForUpdate.PerformClick()
                        ' The check runs on; the menu is closed from its own loop once it is done.
                        Dim deadline = Now.AddSeconds(30)
                        Do While texts.Count < messages AndAlso Now < deadline
                            Application.DoEvents()
                        Loop
                        CloseQuietly(menu)
                    Else
                        texts.Add(MessageText(f))
                        f.DialogResult = DialogResult.Yes
                    End If
                End Sub)
        Finally
            File.WriteAllText(VersionFile, kept)
        End Try
        Return (labelShown, texts)
    End Function

    <Fact>
    Sub AHigherOnlineVersionShowsTheLabelAndOffersTheUpdater()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim result = CheckForUpdate("9.0.0.0", 2)
        Assert.True(result.LabelShown)
        Assert.Equal({ReadFromLanguageFile("General", "*1002"), ReadFromLanguageFile("General", "*1010")}, result.Texts)
        Assert.False(doc.Locked)
    End Sub

    <Fact>
    Sub YesStartsTheUpdaterBesideTheProgram()
        StartOn("Bracket.SLDPRT")
        ' The vendor's updater: a script that notes that it was started.
        Dim updater = Path.Combine(Path.GetDirectoryName(GetType(mMainModule).Assembly.Location), "Updater.exe")
        Dim started = Path.Combine(Path.GetTempPath, "SWXHelper-updater-started")
        File.Delete(started)
        WriteScript(updater, "touch """ & started & """")
        Try
            Assert.Equal({ReadFromLanguageFile("General", "*1002")}, CheckForUpdate("9.0.0.0", 1).Texts)
            WaitFor(Function() File.Exists(started))
        Finally
            File.Delete(updater)
        End Try
    End Sub

    <Fact>
    Sub AToolReportsItsUseToTheAnalyticsServer()
        StartOn("Bracket.SLDPRT")
        Dim log = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(VersionFile), "..", "..", "received", "AnalyticsDataSender.php.log"))
        Dim before = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        DriveModal(Sub() Call New frmDeletePartColors().ShowDialog(), AddressOf CloseQuietly)
        WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Skip(before).Any(Function(l) l.EndsWith("&CurrentForm=frmDeletePartColors")))
    End Sub

    <Fact>
    Sub NoUpdateAndNoAnswerGetTheirMessages()
        StartOn("Bracket.SLDPRT")
        Dim same = CheckForUpdate("1.0.0.0", 1)
        Assert.False(same.LabelShown)
        Assert.Equal({ReadFromLanguageFile("General", "*1004")}, same.Texts)
        Assert.Equal({ReadFromLanguageFile("General", "*1003")}, CheckForUpdate(Nothing, 1).Texts)
    End Sub

End Class
