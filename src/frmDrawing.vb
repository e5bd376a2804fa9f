Option Compare Text

Imports Microsoft.Win32
Imports SolidWorks.Interop.sldworks

Public Class frmDrawing

    'Start von frmDrawing
    Private Sub frmDrawing_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Update für frmDrawing
        lblUpdateVerfuegbar.Visible = CheckForHigherVersion()

        'Aktuell geladene Version des SWXHelper
        lblCurrVer.Text = Application.ProductVersion

        CheckForHigherUpdaterVersion()

        'Comboboxsprachen dynamisch befüllen
        InitializeLanguageCombobox()

        'Input aus Sprachdatei von der UserLanguage.ini im UI eintragen
        SetFormLanguage()

        'Pfad des aktuell ausgewählten SolidWorksDokument ins UI eintragen
        swModelDoc = CType(swApp.ActiveDoc, ModelDoc2)

        ' Requires an open document in SolidWorks. With no active document, swModelDoc is Nothing
        ' and this call throws.
        Dim filepath As String = swModelDoc.GetPathName

        lblFilepath.Text = PfadKurz(filepath, 70, True, 2)

        'Der Buttons/Lable werden an die momentane Größer des Form angepasst Start
        LoadVisisbilitySettings()

        ' Must run after LoadVisisbilitySettings, because the layout counts only the buttons that
        ' are visible at this point.
        RepositioningButtonsAndLabels()

        'Speicher wieder frei geben
        FlushMemory()

    End Sub

    ''' <summary>
    ''' Places the visible buttons from the bottom up. The first visible button in pnlMenu.Controls
    ''' order gets the lowest row, and the last one gets the top offset of 5. With 12 visible
    ''' buttons the first sits at (11 * 40 + 5) = 445, times scaleFactor.
    ''' </summary>
    Private Sub RepositioningButtonsAndLabels()

        'Berechne anzahl sichtbarer Button/Label
        Dim anzahlVisbButtonLabel As Integer = 0
        For Each ctl As Object In pnlMenu.Controls
            ' Only controls whose exact type is Button are counted here, while the placement loop
            ' below accepts any Button via TypeOf.
            If ctl.GetType() = GetType(Button) AndAlso CType(ctl, Button).Visible = True Then
                anzahlVisbButtonLabel += 1
            End If
        Next

        'Wie weiter weg die Button/Label von einander sind
        Dim buttonDistance As Integer = 40

        'Der Offset zum Top des Panels
        Dim defaultStartHeight As Integer = 5

        'Subtraktion damit der letzte Button nicht über den defaultStartHeight liegt
        anzahlVisbButtonLabel -= 1

        'Die Startposition des ersten Button ergibt sich aus der Menge der sichtbaren Button
        'aufgerechnet auf die scaleFactor
        Dim defaultButtonHeight As Integer = anzahlVisbButtonLabel * buttonDistance + defaultStartHeight

        For Each ctl As Object In pnlMenu.Controls
            If TypeOf ctl Is Button Then
                ' ctl ist ein Button und kann sicher auf CType(ctl, Button) konvertiert werden
                Dim button As Button = CType(ctl, Button)
                If button.Visible Then

                    'Button repositionieren
                    button.Location = New System.Drawing.Point(5 * scaleFactor, defaultButtonHeight * scaleFactor)

                    'Beschreibung des jeweiligen Button finden
                    Dim lblDes As String = Replace(button.Name, "btn", "lblDes")
                    ' Each visible button needs a label named "lblDes" plus the same suffix. If
                    ' none is found, FirstOrDefault returns Nothing and the next line throws.
                    Dim furtherDesciption As Control = Me.Controls.Find(lblDes, True).FirstOrDefault
                    furtherDesciption.Location = New System.Drawing.Point(130 * scaleFactor, defaultButtonHeight * scaleFactor)

                    defaultButtonHeight -= buttonDistance

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' A button and its description label map to the same "chk" setting, so they are hidden or
    ''' shown together. Only the value "0" hides; any other value shows.
    ''' </summary>
    Private Sub LoadVisisbilitySettings()

        For Each ctl As Object In pnlMenu.Controls
            If ctl.GetType() = GetType(Button) Then
                'Der chkBoxName der Button aus dem UI steheht in der frmSettings
                Dim chkBoxName As String = Replace(CType(ctl, Button).Name, "btn", "chk")
                'Wenn dem entspricht ist "0" also inaktiv, dann verstecke den Button
                If ReadSingleUserSettings("frmSettings", chkBoxName) = "0" Then
                    CType(ctl, Button).Visible = False
                Else
                    CType(ctl, Button).Visible = True
                End If
            End If
            If ctl.GetType() = GetType(Label) Then
                Dim chkBoxName As String = Replace(CType(ctl, Label).Name, "lblDes", "chk")
                If ReadSingleUserSettings("frmSettings", chkBoxName) = "0" Then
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

        'Sucht nach Sprachen und trägt diese in die Combobox ein
        Dim itemIndex As Integer

        For Each foundFile As String In My.Computer.FileSystem.GetFiles _
                (GetLanguageFolderPath(), Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.ini")

            foundFile = System.IO.Path.GetFileName(foundFile)
            ' The first two characters of each .ini file name become the combobox entry, so file
            ' names must begin with the language code. Two files with the same prefix give
            ' duplicate entries.
            foundFile = Strings.Left(foundFile, 2)
            cmbLanguage.Items.Add(foundFile)

        Next

        'Sucht anhand der UserLanguage.ini wieder die passende Sprache heraus,
        'welches in der Combobox eingetragen ist. Wird diese gefunden wird der
        'Combobox ein entsprechender Index übergeben
        itemIndex = cmbLanguage.FindString(UserLanguage)


        If itemIndex <> -1 Then
            ' Setting SelectedIndex raises cmbLanguage_SelectedIndexChanged, which writes the
            ' language to the registry and reloads the texts already during load. With no .ini
            ' files in the folder, index 0 is out of range and throws.
            cmbLanguage.SelectedIndex = itemIndex
        Else
            'Wird nichts gefunden wird default gesetzt
            cmbLanguage.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnRenameSheets_Click(sender As Object, e As EventArgs) Handles btnRenameSheets.Click
        LogMessage("RenameSheets selected", "")

        'frmTitleblock wird ausgblendet
        Me.Hide()
        ' The menu is only hidden, not closed, while the modal tool form runs. This handler does
        ' not show it again after ShowDialog returns.
        Dim rFrm As New frmRenameSheets
        rFrm.ShowDialog()
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        'Die aktuell ausgewählte Sprache temporär global in der Var UserLanguage speichern
        'mit bRet wird das Ergebnis der Funktion RegistrySchreiben evaluiert
        'wenn wahr(1) wird die UserLanguage temporär in die Registrierungsdatei geschrieben
        'wenn falsch(0) kommt ein Fehler

        UserLanguage = cmbLanguage.Text

        ' Stored under HKCU as REG_SZ, so the choice persists for this Windows user.
        bRet = RegistrySchreiben("HKCU\Software\SWXHelper\General\strLanguage", UserLanguage, "REG_SZ")

        SetFormLanguage()
    End Sub

    Private Sub SetFormLanguage()

        lblUpdateVerfuegbar.Text = ReadFromLanguageFile("General", "*1006")
        lblDesRenameSheets.Text = ReadFromLanguageFile(Me.Name, "*1700")
        lblDesWatermarks.Text = ReadFromLanguageFile(Me.Name, "*1701")
        lblDesOneClickPrinting.Text = ReadFromLanguageFile(Me.Name, "*1702")
        lblDesBOMCrypt.Text = ReadFromLanguageFile(Me.Name, "*1703")
        lblDesDRWSaveAs.Text = ReadFromLanguageFile(Me.Name, "*1704")
        lblDesBOM2Excel.Text = ReadFromLanguageFile(Me.Name, "*1705")
        lblDesPosQty.Text = ReadFromLanguageFile(Me.Name, "*1706")
        lblDesIsDrawn.Text = ReadFromLanguageFile(Me.Name, "*1707")
        ' Texts are looked up in the section named after Me.Name, so renaming the form changes
        ' which section of the language file is read. Only the update label uses the shared
        ' "General" section.
        lblHeadline.Text = ReadFromLanguageFile(Me.Name, "*1708")
        btnEnd.Text = ReadFromLanguageFile(Me.Name, "*1710")
        lblDesSurfaceFinish.Text = ReadFromLanguageFile(Me.Name, "*1711")
        lblDesWorkpieceEdges.Text = ReadFromLanguageFile(Me.Name, "*1712")
        lblDesViewManager.Text = ReadFromLanguageFile(Me.Name, "*1713")
        btnSettings.Text = ReadFromLanguageFile(Me.Name, "*1714")
        lblDesInspectionDimensions.Text = ReadFromLanguageFile(Me.Name, "*1715")

    End Sub

    Private Sub cmdWatermarks_Click(sender As Object, e As EventArgs) Handles btnWatermarks.Click
        LogMessage("Watermarks selected", "")
        Me.Hide()
        Dim rWFrm As New frmWatermark
        rWFrm.ShowDialog()
    End Sub

    Private Sub cmdOneClickPrinting_Click(sender As Object, e As EventArgs) Handles btnOneClickPrinting.Click
        LogMessage("1-Click-Printing selected", "")
        Me.Hide()
        Dim rFrmPrint As New frmOneClickPrinting
        rFrmPrint.ShowDialog()
    End Sub

    Private Sub frmDrawing_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        ' ResizeEnd also fires when the user finishes dragging the form, so every move re-fits the
        ' active document view. This needs an active document as well.
        swModelDoc = CType(swApp.ActiveDoc, ModelDoc2)
        swModelDoc.ViewZoomtofit()
    End Sub

    Private Sub cmdDRWSaveAs_Click(sender As Object, e As EventArgs) Handles btnDRWSaveAs.Click
        LogMessage("DrawingSaveAs selected", "")
        Me.Hide()
        Dim drwSaveAsFrm As New frmDRWSaveAs
        drwSaveAsFrm.ShowDialog()
    End Sub

    Private Sub btnPosQty_Click(sender As Object, e As EventArgs) Handles btnPosQty.Click
        LogMessage("Pos|Qty selected", "")
        'Nur weiter wenn BOM-Tabelle gefunden wurde
        If Not (BOMTablesExist()) Then
            LogMessage("Cant find a BOM-Table", "")
            MessageBox.Show(ReadFromLanguageFile("General", "*1005"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Hide()
        Dim rFrmPosQty As New frmPosQty
        rFrmPosQty.ShowDialog()
    End Sub

    Private Sub btnSurfaceFinish_Click(sender As Object, e As EventArgs) Handles btnSurfaceFinish.Click
        LogMessage("SurfaceFinish selected", "")
        Me.Hide()
        Dim rSFFrm As New frmSurfaceFinish
        rSFFrm.ShowDialog()
    End Sub

    Private Sub btnBOM2Excel_Click(sender As Object, e As EventArgs) Handles btnBOM2Excel.Click
        LogMessage("BOM2Excel selected", "")
        'Nur weiter wenn BOM-Tabelle gefunden wurde
        If Not (BOMTablesExist()) Then
            LogMessage("Cant find a BOM-Table", "")
            MessageBox.Show(ReadFromLanguageFile("General", "*1005"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Hide()
        Dim rBOM2ExcelFrm As New frmBOM2Excel
        rBOM2ExcelFrm.ShowDialog()
    End Sub

    Private Sub btnBOMCrypt_Click(sender As Object, e As EventArgs) Handles btnBOMCrypt.Click
        LogMessage("BOMCrypt selected", "")
        'Nur weiter wenn BOM-Tabelle gefunden wurde
        If Not (BOMTablesExist()) Then
            LogMessage("Cant find a BOM-Table", "")
            MessageBox.Show(ReadFromLanguageFile("General", "*1005"), "SWXHelper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Hide()
        Dim rBOMCryptFrm As New frmBOMCrypt
        rBOMCryptFrm.ShowDialog()
    End Sub

    Private Sub btnCheckForUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckForUpdate.Click
        LogMessage("Update selected", "")
        UpdateFunction()
    End Sub

    Private Sub btnWorkpieceEdges_Click(sender As Object, e As EventArgs) Handles btnWorkpieceEdges.Click
        LogMessage("WorkpieceEdges selected", "")
        Me.Hide()
        Dim rWorkPieceEdgesFrm As New frmWorkpieceEdges
        rWorkPieceEdgesFrm.ShowDialog()
    End Sub

    Private Sub btnViewManager_Click(sender As Object, e As EventArgs) Handles btnViewManager.Click
        LogMessage("ViewManager selected", "")
        Me.Hide()
        Dim rViewManagerFrm As New frmViewManager
        rViewManagerFrm.ShowDialog()
    End Sub

    Private Sub btnIsDrawn_Click(sender As Object, e As EventArgs) Handles btnIsDrawn.Click
        LogMessage("IsDrawn selected", "")
        Me.Hide()
        Dim rIsDrawnFrm As New frmIsDrawn
        rIsDrawnFrm.ShowDialog()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        LogMessage("Settings selected", "")
        Me.Hide()
        ' Recorded before the settings form is created, so the value is in place when that form
        ' opens.
        LastUsedForm = eUsedForm.DrawingForm
        Dim rSettingsFrm As New frmSettings
        rSettingsFrm.ShowDialog()
    End Sub

    Private Sub btnInspectionDimensions_Click(sender As Object, e As EventArgs) Handles btnInspectionDimensions.Click
        LogMessage("InspectionDimensions selected", "")
        Me.Hide()
        Dim rFrm As New frmInspectionDimensions
        rFrm.ShowDialog()
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user runs the close routine here. Closing by code or by Windows
        ' skips it. The cancel button calls it directly.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub

End Class
