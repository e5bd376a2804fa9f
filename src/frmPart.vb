' Main menu form for the part document that is active in the host application (swApp). Load checks
' for updates, fills the language list, and shows a shortened path of the document. It then hides
' menu buttons according to the user settings and stacks the visible ones with their description
' labels. Each feature button logs its choice, hides this form and opens the feature's form as a
' modal dialog; the menu is not shown again here. All texts come from the language file, so any
' change of language rewrites them.
Option Compare Text

Public Class frmPart

    ''' <summary>
    ''' Localized message texts; SetFormLanguage fills only index 0, and the bounding box handler
    ''' shows it.
    ''' </summary>
    Private msgtext(99) As String

    Private Sub frmPart_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        GlobalCloseRoutine()
    End Sub

    Private Sub frmPart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUpdateVerfuegbar.Visible = CheckForHigherVersion()
        lblCurrVer.Text = Application.ProductVersion
        CheckForHigherUpdaterVersion()

        ' Setting SelectedIndex inside this call raises cmbLanguage_SelectedIndexChanged, which
        ' stores the language and already applies the texts once before the explicit call below.
        InitializeLanguageCombobox()
        SetFormLanguage()

        swModelDoc = swApp.ActiveDoc
        Dim path As String
        path = swModelDoc.GetPathName
        lblFilepath.Text = PfadKurz(path, 70, True, 2)

        ' Visibility must be set before repositioning, because the layout counts and places only
        ' visible buttons.
        LoadVisisbilitySettings()
        RepositioningButtonsAndLabels()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Stacks the visible buttons in pnlMenu in 40-unit steps, scaled by scaleFactor. Each visible
    ''' button needs a label whose name is the button name with "btn" replaced by "lblDes".
    ''' </summary>
    Private Sub RepositioningButtonsAndLabels()
        Dim i As Integer = 0
        For Each ctl As Object In pnlMenu.Controls
            If ctl.GetType = GetType(Button) Then
                Dim btn As Button = ctl
                If btn.Visible = True Then
                    i += 1
                End If
            End If
        Next
        Dim buttonDistance As Integer = 40
        Dim buttonTopOffset As Integer = 5
        i -= 1 'this is needed to leave the last boundary to bottom
        ' Example with 4 visible buttons: i becomes 3, so the start is 3*40+5=125, and the buttons
        ' get Y values 125, 85, 45 and 5 in the order of pnlMenu.Controls.
        Dim startPointHeight As Integer = i * buttonDistance + buttonTopOffset 'The highest Button
        For Each ctl As Object In pnlMenu.Controls
            If TypeOf (ctl) Is Button Then
                Dim btn As Button = ctl

                If btn.Visible = True Then
                    btn.Location = New Point(5 * scaleFactor, startPointHeight * scaleFactor)
                    Dim strLabelName As String
                    strLabelName = Replace(btn.Name, "btn", "lblDes")
                    ' The label is searched recursively across the whole form, so it need not be
                    ' inside pnlMenu.
                    Dim lblDes As Control = Me.Controls.Find(strLabelName, True).FirstOrDefault
                    ' The label X is taken from the already scaled button position plus the button
                    ' width, and the 5-unit gap is not scaled.
                    Dim labelLeft As Integer = btn.Location.X
                    labelLeft += btn.Size.Width
                    labelLeft += 5
                    lblDes.Location = New Point(labelLeft, startPointHeight * scaleFactor)
                    startPointHeight -= buttonDistance
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' A button and its label map to the same setting name: btnX and lblDesX both read chkX. Only
    ''' the value "0" hides a control; any other value, including an empty one, shows it.
    ''' </summary>
    Private Sub LoadVisisbilitySettings()
        For Each ctl As Object In pnlMenu.Controls
            If ctl.GetType = GetType(Button) Then
                Dim strSetting As String
                strSetting = Replace(CType(ctl, Button).Name, "btn", "chk")
                If CStr(ReadSingleUserSettings("frmSettings", strSetting)) = "0" Then
                    CType(ctl, Button).Visible = False
                Else
                    CType(ctl, Button).Visible = True
                End If
            End If
            If ctl.GetType = GetType(Label) Then
                Dim strSetting As String
                strSetting = Replace(CType(ctl, Label).Name, "lblDes", "chk")
                If CStr(ReadSingleUserSettings("frmSettings", strSetting)) = "0" Then
                    CType(ctl, Label).Visible = False
                Else
                    CType(ctl, Label).Visible = True
                End If
            End If
        Next
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        GlobalCloseRoutine()
    End Sub

    Private Sub InitializeLanguageCombobox()
        ' Each language is one .ini file in the language folder, and its first two characters
        ' become the entry; for example "de.ini" gives "de".
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(GetLanguageFolderPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
            foundFile = System.IO.Path.GetFileName(foundFile)
            foundFile = Strings.Left(foundFile, 2)
            cmbLanguage.Items.Add(foundFile)
        Next
        Dim idx As Integer
        ' FindString matches by prefix. If the stored language is not in the list, the first entry
        ' is selected.
        idx = cmbLanguage.FindString(UserLanguage)
        If idx <> -1 Then
            cmbLanguage.SelectedIndex = idx
        Else
            cmbLanguage.SelectedIndex = 0
        End If
    End Sub

    Private Sub ctlBtnClose_Click(sender As Object, e As EventArgs)
        GlobalCloseRoutine()
    End Sub

    Private Sub btnPartSaveAs_Click(sender As Object, e As EventArgs) Handles btnPartSaveAs.Click
        LogMessage("PartSaveAs selected", "")
        Me.Hide()
        Dim f As New frmPartSaveAs
        f.ShowDialog()
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        ' Stores the chosen language under the current user's registry key, so later sessions
        ' start with it, and then reloads every text on this form.
        UserLanguage = cmbLanguage.Text
        bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")
        SetFormLanguage()
    End Sub

    ''' <summary>
    ''' The update notice comes from the "General" section. The other texts come from the section
    ''' named after this form, and the numbered keys map one to one to controls.
    ''' </summary>
    Private Sub SetFormLanguage()
        lblUpdateVerfuegbar.Text = ReadFromLanguageFile("General", "*1006")
        lblDesPartSaveAs.Text = ReadFromLanguageFile(Me.Name, "*2400")
        lblDesDestroyPart.Text = ReadFromLanguageFile(Me.Name, "*2401")
        lblDesPartIsFastener.Text = ReadFromLanguageFile(Me.Name, "*2402")
        lblDesDeleteColors.Text = ReadFromLanguageFile(Me.Name, "*2403")
        lblHeadline.Text = ReadFromLanguageFile(Me.Name, "*2404")
        lblDesCAMPart.Text = ReadFromLanguageFile(Me.Name, "*2405")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*2406")
        lblDesBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*2407")
        msgtext(0) = ReadFromLanguageFile(Me.Name, "*2408")
        btnSettings.Text = ReadFromLanguageFile(Me.Name, "*2409")
        lblDesSheetBoundingBox.Text = ReadFromLanguageFile(Me.Name, "*2410")
        lblDesPartConfigManager.Text = ReadFromLanguageFile(Me.Name, "*2411")
        lblDesPart3DPrint.Text = ReadFromLanguageFile(Me.Name, "*2412")
    End Sub

    Private Sub frmPart_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' The active document is fetched again rather than reused, so zoom-to-fit applies to
        ' whatever document is active when resizing ends.
        swModelDoc = swApp.ActiveDoc
        swModelDoc.ViewZoomtofit()
    End Sub

    Private Sub cmdDestroyPart_Click(sender As Object, e As EventArgs) Handles btnDestroyPart.Click
        LogMessage("PartDestroy selected", "")
        Me.Hide()
        Dim a As frmPartDestroy
        a = New frmPartDestroy
        a.ShowDialog()
    End Sub

    Private Sub cmdPartIsFastener_Click(sender As Object, e As EventArgs) Handles btnPartIsFastener.Click
        LogMessage("PartIsFastener selected", "")
        Me.Hide()
        Dim a As frmPartIsFastener
        a = New frmPartIsFastener
        a.ShowDialog()
    End Sub

    Private Sub btnCheckForUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckForUpdate.Click
        UpdateFunction()
    End Sub

    Private Sub cmdDeleteColors_Click(sender As Object, e As EventArgs) Handles btnDeleteColors.Click
        LogMessage("DeletePartColors selected", "")
        Me.Hide()
        Dim a As frmDeletePartColors
        a = New frmDeletePartColors
        a.ShowDialog()
    End Sub

    Private Sub btnCAMPart_Click(sender As Object, e As EventArgs) Handles btnCAMPart.Click
        LogMessage("CAMParts selected", "")
        Me.Hide()
        Dim a As frmCAMPart
        a = New frmCAMPart
        a.ShowDialog()
    End Sub

    Private Sub btnBoundingBox_Click(sender As Object, e As EventArgs) Handles btnBoundingBox.Click
        ' Hosts with a version year below 2018 get the localized notice, and the menu stays open
        ' because the method exits before Hide.
        Dim swVersion As Integer = GetSWVersionYear()
        If swVersion < 2018 Then
            MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        LogMessage("PartBoundingBox selected", "")
        Me.Hide()
        Dim a As New frmPartBoundingBox
        a.ShowDialog()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Hide()
        ' LastUsedForm is set before opening the settings form, which can then tell that it was
        ' opened from the part menu; this action is not logged.
        LastUsedForm = eUsedForm.PartForm
        Dim a As New frmSettings
        a.ShowDialog()
    End Sub

    Private Sub btnSheetBoundingBox_Click(sender As Object, e As EventArgs) Handles btnSheetBoundingBox.Click
        LogMessage("SheetBoundingBox selected", "")
        Me.Hide()
        Dim a As New frmSheetBoundingBox
        a.ShowDialog()
    End Sub

    Private Sub btnPartConfigurationManager_Click(sender As Object, e As EventArgs) Handles btnPartConfigManager.Click
        LogMessage("PartConfigurationManager selected", "")
        Me.Hide()
        Dim a As New frmPartConfigurationManager
        a.ShowDialog()
    End Sub

    Private Sub btnPartCostings_Click(sender As Object, e As EventArgs) Handles btnPartCostings.Click
        LogMessage("PartCostings selected", "")
        Me.Hide()
        Dim a As New frmPartCostings
        a.ShowDialog()
    End Sub

    Private Sub btnPart3DPrint_Click(sender As Object, e As EventArgs) Handles btnPart3DPrint.Click
        LogMessage("Part3DPrint selected", "")
        Me.Hide()
        Dim a As New frmPart3DPrint
        a.ShowDialog()
    End Sub

    Private Sub btnEasyProperties_Click(sender As Object, e As EventArgs) Handles btnEasyProperties.Click
        LogMessage("PartEasyProperties selected", "")
        Me.Hide()
        Dim a As New frmPartEasyProperties
        a.ShowDialog()
    End Sub
End Class
