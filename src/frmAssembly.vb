' Serves as the assembly menu form. On load it checks for updates, fills the language list,
' applies translated texts, shows the active document's path, hides or shows menu buttons and
' labels according to user settings, and then restacks the visible buttons. Buttons, settings
' checkboxes and description labels are paired by name, so btnX matches chkX and lblDesX. Each
' task button hides this form and opens its task form modally. With Option Compare Text, string
' comparisons made with = in this file ignore case.
Option Compare Text

Public Class frmAssembly

    Private Sub frmAssembly_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call GlobalCloseRoutine()
    End Sub

    Private Sub frmAssembly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Update
        lblUpdateVerfuegbar.Visible = CheckForHigherVersion()
        lblCurrVer.Text = Application.ProductVersion 'Zeigt aktuelle Version an
        ' Update checks come first, so the update label's visibility is set before its text is
        ' translated further down.
        CheckForHigherUpdaterVersion()

        ' Setting SelectedIndex inside this call raises cmbLanguage_SelectedIndexChanged, which
        ' already stores the language and calls SetFormLanguage. The explicit call on the next
        ' line then applies the texts a second time.
        InitializeLanguageCombobox()
        Call SetFormLanguage() 'Sprache von Formularen auf die vom User ausgesuchte übersetzen
        swModelDoc = swApp.ActiveDoc
        Dim strFilePath As String = swModelDoc.GetPathName
        lblFilepath.Text = PfadKurz(strFilePath, 70, True, 2) 'Zeigt die aktuelle Datei unten im Formular an

        ' Visibility must be set before repositioning, because repositioning counts and places
        ' only the visible buttons.
        Call LoadVisisbilitySettings() 'Buttons und Labels je nach Einstellungen aus- oder einblenden

        Call RepositioningButtonsAndLabels() ' scaleFactor berücksichtigen

        Call FlushMemory()
    End Sub
    ''' <summary>
    ''' Counts the visible buttons in pnlMenu and gives the first one the highest Y. Each later
    ''' visible button is placed 40 units higher, so the last one ends at Y 5. With three visible
    ''' buttons, the Y values are 85, 45 and 5. Buttons go to X 5 and their labels to X 130, all
    ''' multiplied by scaleFactor.
    ''' </summary>
    Private Sub RepositioningButtonsAndLabels()
        Dim CountButtonsVisible As Integer = 0
        For Each ctl In pnlMenu.Controls
            If ctl.GetType = GetType(Button) Then
                If CType(ctl, Button).Visible = True Then
                    CountButtonsVisible = CountButtonsVisible + 1
                End If
            End If
        Next
        Dim ButtonLabelDistance As Integer = 40
        Dim OverallDistanceButtons As Integer = 5
        ' Subtracting one makes the start offset n-1 steps, not n. Without it the lowest button
        ' would sit at 45 instead of 5.
        CountButtonsVisible = CountButtonsVisible - 1
        Dim NewLocationY As Integer = CountButtonsVisible * ButtonLabelDistance + OverallDistanceButtons

        For Each ctl In pnlMenu.Controls
            If TypeOf ctl Is Button Then
                Dim ActBtn As Button = ctl
                If ActBtn.Visible = True Then
                    ActBtn.Location = New Point(5 * scaleFactor, NewLocationY * scaleFactor)
                    Dim ActLabel As String
                    ActLabel = Replace(ActBtn.Name, "btn", "lblDes")
                    ' Controls.Find searches the whole form recursively. For example, btnASMSaveAs
                    ' maps to lblDesASMSaveAs. Each visible button is expected to have a label
                    ' with the matching name, since the result is used without checking it.
                    Dim ActLabelCtrls() = Controls.Find(ActLabel, True)
                    Dim Label As Control = ActLabelCtrls.FirstOrDefault
                    Label.Location = New Point(130 * scaleFactor, NewLocationY * scaleFactor)
                    NewLocationY = NewLocationY - ButtonLabelDistance
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' For each button or label in pnlMenu, it derives the checkbox name used on frmSettings and
    ''' reads the stored value. Only an exact "0" hides the control, and any other returned value
    ''' shows it. A button and its label share the same key, so they switch together.
    ''' </summary>
    Private Sub LoadVisisbilitySettings()
        For Each ctl In pnlMenu.Controls
            If ctl.GetType = GetType(Button) Then
                Dim CurrSettingsCheckboxName As String = Replace(CType(ctl, Button).Name, "btn", "chk")
                If ReadSingleUserSettings("frmSettings", CurrSettingsCheckboxName) = "0" Then
                    CType(ctl, Button).Visible = False
                Else
                    CType(ctl, Button).Visible = True
                End If
            End If
            If ctl.GetType = GetType(Label) Then
                Dim CurrSettingsCheckboxName As String = Replace(CType(ctl, Label).Name, "lblDes", "chk")
                If ReadSingleUserSettings("frmSettings", CurrSettingsCheckboxName) = "0" Then
                    CType(ctl, Label).Visible = False
                Else
                    CType(ctl, Label).Visible = True
                End If
            End If
        Next
    End Sub
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Call GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Each top-level *.ini file in the language folder adds an entry made of the first two
    ''' characters of its file name. For example, "en.ini" becomes "en". FindString matches by
    ''' prefix. If the stored UserLanguage is not found, the first entry is selected.
    ''' </summary>
    Private Sub InitializeLanguageCombobox()
        'auslesen aller Sprachen
        Dim Sprachen As System.Collections.Generic.IEnumerable(Of String) = My.Computer.FileSystem.GetFiles(
                        GetLanguageFolderPath(),
                        FileIO.SearchOption.SearchTopLevelOnly,
                        "*.ini")
        For Each SpracherkennungOhneDateipfad As String In Sprachen
            SpracherkennungOhneDateipfad = System.IO.Path.GetFileName(SpracherkennungOhneDateipfad)
            SpracherkennungOhneDateipfad = Strings.Left(SpracherkennungOhneDateipfad, 2)
            cmbLanguage.Items.Add(SpracherkennungOhneDateipfad)
        Next

        'Benutzerdefinierte Sprache setzen
        Dim IndexOfUserSelectedLanguage As Integer = cmbLanguage.FindString(UserLanguage)
        'Falls ausgewählte Sprache gefunden, setzen
        If IndexOfUserSelectedLanguage <> -1 Then
            cmbLanguage.SelectedIndex = IndexOfUserSelectedLanguage
        Else
            'Falls nicht die Sprache auf die Erste der Liste setzen
            cmbLanguage.SelectedIndex = 0
        End If
    End Sub


    Private Sub ctlBtnClose_Click(sender As Object, e As EventArgs)
        Call GlobalCloseRoutine()
    End Sub

    ''' <summary>
    ''' Stores the chosen code in the registry under HKCU so later sessions start with it, then
    ''' retranslates this form at once.
    ''' </summary>
    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        UserLanguage = cmbLanguage.Text
        bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")
        Call SetFormLanguage()
    End Sub

    ''' <summary>
    ''' Texts are looked up by section and code. The form's own Name is the section for its specific
    ''' texts, and "General" is used for the shared update notice.
    ''' </summary>
    Private Sub SetFormLanguage()
        'Load Settings from language.ini file
        lblUpdateVerfuegbar.Text = ReadFromLanguageFile("General", "*1006")
        lblHeadline.Text = ReadFromLanguageFile(Name, "*1300")
        btnEnd.Text = ReadFromLanguageFile(Name, "*1301")
        lblDesRemoveToolboxFlag.Text = ReadFromLanguageFile(Name, "*1302")
        lblDesASMSaveAs.Text = ReadFromLanguageFile(Name, "*1303")
        lblDesEasyProperties.Text = ReadFromLanguageFile(Name, "*1304")
        btnSettings.Text = ReadFromLanguageFile(Name, "*1305")
        lblDesASMCostings.Text = ReadFromLanguageFile(Name, "*1306")
    End Sub

    ''' <summary>
    ''' After the user finishes resizing this form, the active document's view is zoomed to fit.
    ''' </summary>
    Private Sub frmDrawing_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        swModelDoc = swApp.ActiveDoc
        swModelDoc.ViewZoomtofit()
    End Sub

    Private Sub btnCheckForUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckForUpdate.Click
        UpdateFunction()
    End Sub

    ''' <summary>
    ''' Logs the choice, hides the menu and blocks on the modal task form. Nothing in this handler
    ''' shows the menu again afterwards.
    ''' </summary>
    Private Sub btnRemoveToolboxFlag_Click(sender As Object, e As EventArgs) Handles btnRemoveToolboxFlag.Click
        Call LogMessage("RemoveToolboxFlag selected", "") '======================================================================================================
        Me.Hide()
        Dim frmRemoveToolboxFlag As New frmRemoveToolboxFlag
        frmRemoveToolboxFlag.ShowDialog()
    End Sub

    Private Sub btnASMSaveAs_Click(sender As Object, e As EventArgs) Handles btnASMSaveAs.Click
        Call LogMessage("ASMSaveAs selected", "") '======================================================================================================
        Me.Hide()
        Dim frmASMSaveAs As New frmASMSaveAs
        frmASMSaveAs.ShowDialog()
    End Sub

    Private Sub btnEasyProperties_Click(sender As Object, e As EventArgs) Handles btnEasyProperties.Click
        Call LogMessage("EasyProperties selected", "") '======================================================================================================
        Me.Hide()
        Dim frmASMEasyProperties As New frmASMEasyProperties
        frmASMEasyProperties.ShowDialog()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Hide()
        ' Settings is the only task here that records LastUsedForm, set to 2, before its dialog
        ' opens.
        LastUsedForm = 2
        Dim frmSettings As New frmSettings
        frmSettings.ShowDialog()
    End Sub

    Private Sub btnASMCostings_Click(sender As Object, e As EventArgs) Handles btnASMCostings.Click
        Call LogMessage("AssemblyCostings selected", "") '======================================================================================================
        Me.Hide()
        Dim frmASMCostings As New frmASMCostings
        frmASMCostings.ShowDialog()
    End Sub
End Class
