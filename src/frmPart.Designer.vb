<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPart
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblUpdateVerfuegbar = New System.Windows.Forms.Label()
        Me.lblCurrVer = New System.Windows.Forms.Label()
        Me.btnCheckForUpdate = New System.Windows.Forms.Button()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.lblDesEasyProperties = New System.Windows.Forms.Label()
        Me.btnEasyProperties = New System.Windows.Forms.Button()
        Me.lblDesPartCostings = New System.Windows.Forms.Label()
        Me.btnPartCostings = New System.Windows.Forms.Button()
        Me.btnPart3DPrint = New System.Windows.Forms.Button()
        Me.lblDesPart3DPrint = New System.Windows.Forms.Label()
        Me.lblDesPartConfigManager = New System.Windows.Forms.Label()
        Me.btnPartConfigManager = New System.Windows.Forms.Button()
        Me.lblDesSheetBoundingBox = New System.Windows.Forms.Label()
        Me.btnSheetBoundingBox = New System.Windows.Forms.Button()
        Me.lblDesBoundingBox = New System.Windows.Forms.Label()
        Me.btnBoundingBox = New System.Windows.Forms.Button()
        Me.lblDesCAMPart = New System.Windows.Forms.Label()
        Me.btnCAMPart = New System.Windows.Forms.Button()
        Me.lblDesDeleteColors = New System.Windows.Forms.Label()
        Me.lblDesPartIsFastener = New System.Windows.Forms.Label()
        Me.lblDesDestroyPart = New System.Windows.Forms.Label()
        Me.lblDesPartSaveAs = New System.Windows.Forms.Label()
        Me.btnDeleteColors = New System.Windows.Forms.Button()
        Me.btnPartIsFastener = New System.Windows.Forms.Button()
        Me.btnDestroyPart = New System.Windows.Forms.Button()
        Me.btnPartSaveAs = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.lblFilepathText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFilepath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblUpdateVerfuegbar)
        Me.pnlTopPanel.Controls.Add(Me.lblCurrVer)
        Me.pnlTopPanel.Controls.Add(Me.btnCheckForUpdate)
        Me.pnlTopPanel.Controls.Add(Me.cmbLanguage)
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1000, 89)
        Me.pnlTopPanel.TabIndex = 2
        '
        'lblUpdateVerfuegbar
        '
        Me.lblUpdateVerfuegbar.AutoSize = True
        Me.lblUpdateVerfuegbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateVerfuegbar.ForeColor = System.Drawing.Color.White
        Me.lblUpdateVerfuegbar.Location = New System.Drawing.Point(818, 5)
        Me.lblUpdateVerfuegbar.Name = "lblUpdateVerfuegbar"
        Me.lblUpdateVerfuegbar.Size = New System.Drawing.Size(135, 17)
        Me.lblUpdateVerfuegbar.TabIndex = 69
        Me.lblUpdateVerfuegbar.Text = "Update verfügbar"
        Me.lblUpdateVerfuegbar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUpdateVerfuegbar.Visible = False
        '
        'lblCurrVer
        '
        Me.lblCurrVer.AutoSize = True
        Me.lblCurrVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrVer.ForeColor = System.Drawing.Color.White
        Me.lblCurrVer.Location = New System.Drawing.Point(862, 68)
        Me.lblCurrVer.Name = "lblCurrVer"
        Me.lblCurrVer.Size = New System.Drawing.Size(53, 17)
        Me.lblCurrVer.TabIndex = 68
        Me.lblCurrVer.Text = "1.x.x.x"
        Me.lblCurrVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCheckForUpdate
        '
        Me.btnCheckForUpdate.FlatAppearance.BorderSize = 0
        Me.btnCheckForUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckForUpdate.Image = My.Resources.Resources.Update
        Me.btnCheckForUpdate.Location = New System.Drawing.Point(867, 28)
        Me.btnCheckForUpdate.Name = "btnCheckForUpdate"
        Me.btnCheckForUpdate.Size = New System.Drawing.Size(45, 33)
        Me.btnCheckForUpdate.TabIndex = 32
        Me.btnCheckForUpdate.UseVisualStyleBackColor = False
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(920, 28)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(61, 32)
        Me.cmbLanguage.TabIndex = 31
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(82, 18)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(102, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Teil"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(12, 13)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 62)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoScroll = True
        Me.pnlMenu.AutoScrollMargin = New System.Drawing.Size(0, 6)
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMenu.Controls.Add(Me.lblDesEasyProperties)
        Me.pnlMenu.Controls.Add(Me.btnEasyProperties)
        Me.pnlMenu.Controls.Add(Me.lblDesPartCostings)
        Me.pnlMenu.Controls.Add(Me.btnPartCostings)
        Me.pnlMenu.Controls.Add(Me.btnPart3DPrint)
        Me.pnlMenu.Controls.Add(Me.lblDesPart3DPrint)
        Me.pnlMenu.Controls.Add(Me.lblDesPartConfigManager)
        Me.pnlMenu.Controls.Add(Me.btnPartConfigManager)
        Me.pnlMenu.Controls.Add(Me.lblDesSheetBoundingBox)
        Me.pnlMenu.Controls.Add(Me.btnSheetBoundingBox)
        Me.pnlMenu.Controls.Add(Me.lblDesBoundingBox)
        Me.pnlMenu.Controls.Add(Me.btnBoundingBox)
        Me.pnlMenu.Controls.Add(Me.lblDesCAMPart)
        Me.pnlMenu.Controls.Add(Me.btnCAMPart)
        Me.pnlMenu.Controls.Add(Me.lblDesDeleteColors)
        Me.pnlMenu.Controls.Add(Me.lblDesPartIsFastener)
        Me.pnlMenu.Controls.Add(Me.lblDesDestroyPart)
        Me.pnlMenu.Controls.Add(Me.lblDesPartSaveAs)
        Me.pnlMenu.Controls.Add(Me.btnDeleteColors)
        Me.pnlMenu.Controls.Add(Me.btnPartIsFastener)
        Me.pnlMenu.Controls.Add(Me.btnDestroyPart)
        Me.pnlMenu.Controls.Add(Me.btnPartSaveAs)
        Me.pnlMenu.Location = New System.Drawing.Point(12, 97)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(974, 544)
        Me.pnlMenu.TabIndex = 3
        '
        'lblDesEasyProperties
        '
        Me.lblDesEasyProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesEasyProperties.Location = New System.Drawing.Point(162, 524)
        Me.lblDesEasyProperties.Name = "lblDesEasyProperties"
        Me.lblDesEasyProperties.Size = New System.Drawing.Size(774, 44)
        Me.lblDesEasyProperties.TabIndex = 86
        Me.lblDesEasyProperties.Text = "Vereinfacht das Verwalten der Eigenschaften innerhalb des aktuellen Bauteiles"
        Me.lblDesEasyProperties.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEasyProperties
        '
        Me.btnEasyProperties.Location = New System.Drawing.Point(7, 523)
        Me.btnEasyProperties.Name = "btnEasyProperties"
        Me.btnEasyProperties.Size = New System.Drawing.Size(150, 45)
        Me.btnEasyProperties.TabIndex = 85
        Me.btnEasyProperties.Text = "EasyProperties"
        Me.btnEasyProperties.UseVisualStyleBackColor = True
        '
        'lblDesPartCostings
        '
        Me.lblDesPartCostings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPartCostings.Location = New System.Drawing.Point(162, 473)
        Me.lblDesPartCostings.Name = "lblDesPartCostings"
        Me.lblDesPartCostings.Size = New System.Drawing.Size(774, 44)
        Me.lblDesPartCostings.TabIndex = 84
        Me.lblDesPartCostings.Text = "Setzt konfigurationspezifische Kosteneigenschaften"
        Me.lblDesPartCostings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPartCostings
        '
        Me.btnPartCostings.Location = New System.Drawing.Point(7, 472)
        Me.btnPartCostings.Name = "btnPartCostings"
        Me.btnPartCostings.Size = New System.Drawing.Size(150, 45)
        Me.btnPartCostings.TabIndex = 83
        Me.btnPartCostings.Text = "PartCostings"
        Me.btnPartCostings.UseVisualStyleBackColor = True
        '
        'btnPart3DPrint
        '
        Me.btnPart3DPrint.Location = New System.Drawing.Point(7, 418)
        Me.btnPart3DPrint.Name = "btnPart3DPrint"
        Me.btnPart3DPrint.Size = New System.Drawing.Size(150, 45)
        Me.btnPart3DPrint.TabIndex = 82
        Me.btnPart3DPrint.Text = "Part3DPrint"
        Me.btnPart3DPrint.UseVisualStyleBackColor = True
        '
        'lblDesPart3DPrint
        '
        Me.lblDesPart3DPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPart3DPrint.Location = New System.Drawing.Point(162, 420)
        Me.lblDesPart3DPrint.Name = "lblDesPart3DPrint"
        Me.lblDesPart3DPrint.Size = New System.Drawing.Size(774, 44)
        Me.lblDesPart3DPrint.TabIndex = 81
        Me.lblDesPart3DPrint.Text = "Direktübertragung des aktuellen Teiles in 3D-Drucksoftware (Slicer)"
        Me.lblDesPart3DPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesPartConfigManager
        '
        Me.lblDesPartConfigManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPartConfigManager.Location = New System.Drawing.Point(162, 367)
        Me.lblDesPartConfigManager.Name = "lblDesPartConfigManager"
        Me.lblDesPartConfigManager.Size = New System.Drawing.Size(774, 44)
        Me.lblDesPartConfigManager.TabIndex = 78
        Me.lblDesPartConfigManager.Text = "Features zur Verwaltung deiner Teile-Konfiguration"
        Me.lblDesPartConfigManager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPartConfigManager
        '
        Me.btnPartConfigManager.Location = New System.Drawing.Point(7, 367)
        Me.btnPartConfigManager.Name = "btnPartConfigManager"
        Me.btnPartConfigManager.Size = New System.Drawing.Size(150, 45)
        Me.btnPartConfigManager.TabIndex = 77
        Me.btnPartConfigManager.Text = "PartConfigManager"
        Me.btnPartConfigManager.UseVisualStyleBackColor = True
        '
        'lblDesSheetBoundingBox
        '
        Me.lblDesSheetBoundingBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesSheetBoundingBox.Location = New System.Drawing.Point(162, 313)
        Me.lblDesSheetBoundingBox.Name = "lblDesSheetBoundingBox"
        Me.lblDesSheetBoundingBox.Size = New System.Drawing.Size(774, 44)
        Me.lblDesSheetBoundingBox.TabIndex = 76
        Me.lblDesSheetBoundingBox.Text = "Liest die Blechzuschnittsmaße aus einem Blechteil und erzeugt eine Eigenschaft mi" &
    "t selbst aktualisierenden Abmaßen"
        Me.lblDesSheetBoundingBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSheetBoundingBox
        '
        Me.btnSheetBoundingBox.Location = New System.Drawing.Point(7, 313)
        Me.btnSheetBoundingBox.Name = "btnSheetBoundingBox"
        Me.btnSheetBoundingBox.Size = New System.Drawing.Size(150, 45)
        Me.btnSheetBoundingBox.TabIndex = 75
        Me.btnSheetBoundingBox.Text = "SheetBoundingBox"
        Me.btnSheetBoundingBox.UseVisualStyleBackColor = True
        '
        'lblDesBoundingBox
        '
        Me.lblDesBoundingBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesBoundingBox.Location = New System.Drawing.Point(162, 262)
        Me.lblDesBoundingBox.Name = "lblDesBoundingBox"
        Me.lblDesBoundingBox.Size = New System.Drawing.Size(774, 44)
        Me.lblDesBoundingBox.TabIndex = 74
        Me.lblDesBoundingBox.Text = "Erzeugt ein Rahmen-Feature und eine Eigenschaft mit selbst aktualisierenden Abmaßen" &
    " (ab SOLIDWORKS 2018)"
        Me.lblDesBoundingBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBoundingBox
        '
        Me.btnBoundingBox.Location = New System.Drawing.Point(7, 262)
        Me.btnBoundingBox.Name = "btnBoundingBox"
        Me.btnBoundingBox.Size = New System.Drawing.Size(150, 45)
        Me.btnBoundingBox.TabIndex = 73
        Me.btnBoundingBox.Text = "PartBoundingBox"
        Me.btnBoundingBox.UseVisualStyleBackColor = True
        '
        'lblDesCAMPart
        '
        Me.lblDesCAMPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesCAMPart.Location = New System.Drawing.Point(162, 212)
        Me.lblDesCAMPart.Name = "lblDesCAMPart"
        Me.lblDesCAMPart.Size = New System.Drawing.Size(774, 44)
        Me.lblDesCAMPart.TabIndex = 72
        Me.lblDesCAMPart.Text = "Erzeugt ein abgeleitetes Bauteil für die CAM-Fertigung"
        Me.lblDesCAMPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCAMPart
        '
        Me.btnCAMPart.Location = New System.Drawing.Point(7, 212)
        Me.btnCAMPart.Name = "btnCAMPart"
        Me.btnCAMPart.Size = New System.Drawing.Size(150, 45)
        Me.btnCAMPart.TabIndex = 71
        Me.btnCAMPart.Text = "CAMPart"
        Me.btnCAMPart.UseVisualStyleBackColor = True
        '
        'lblDesDeleteColors
        '
        Me.lblDesDeleteColors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesDeleteColors.Location = New System.Drawing.Point(162, 160)
        Me.lblDesDeleteColors.Name = "lblDesDeleteColors"
        Me.lblDesDeleteColors.Size = New System.Drawing.Size(774, 44)
        Me.lblDesDeleteColors.TabIndex = 70
        Me.lblDesDeleteColors.Text = "Löscht Farben aus dem Bauteil"
        Me.lblDesDeleteColors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesPartIsFastener
        '
        Me.lblDesPartIsFastener.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPartIsFastener.Location = New System.Drawing.Point(162, 108)
        Me.lblDesPartIsFastener.Name = "lblDesPartIsFastener"
        Me.lblDesPartIsFastener.Size = New System.Drawing.Size(774, 44)
        Me.lblDesPartIsFastener.TabIndex = 69
        Me.lblDesPartIsFastener.Text = "IsFastener aktivieren/deaktivieren"
        Me.lblDesPartIsFastener.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesDestroyPart
        '
        Me.lblDesDestroyPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesDestroyPart.Location = New System.Drawing.Point(162, 57)
        Me.lblDesDestroyPart.Name = "lblDesDestroyPart"
        Me.lblDesDestroyPart.Size = New System.Drawing.Size(774, 44)
        Me.lblDesDestroyPart.TabIndex = 68
        Me.lblDesDestroyPart.Text = "Vereinfacht das geöffnete Modell um Ihr KnowHow zu schützen"
        Me.lblDesDestroyPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesPartSaveAs
        '
        Me.lblDesPartSaveAs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPartSaveAs.Location = New System.Drawing.Point(162, 7)
        Me.lblDesPartSaveAs.Name = "lblDesPartSaveAs"
        Me.lblDesPartSaveAs.Size = New System.Drawing.Size(774, 44)
        Me.lblDesPartSaveAs.TabIndex = 67
        Me.lblDesPartSaveAs.Text = "Speichert das geöffnete Teil in den gewünschten Formaten"
        Me.lblDesPartSaveAs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDeleteColors
        '
        Me.btnDeleteColors.Location = New System.Drawing.Point(7, 160)
        Me.btnDeleteColors.Name = "btnDeleteColors"
        Me.btnDeleteColors.Size = New System.Drawing.Size(150, 45)
        Me.btnDeleteColors.TabIndex = 60
        Me.btnDeleteColors.Text = "DeletePartColors"
        Me.btnDeleteColors.UseVisualStyleBackColor = True
        '
        'btnPartIsFastener
        '
        Me.btnPartIsFastener.Location = New System.Drawing.Point(7, 108)
        Me.btnPartIsFastener.Name = "btnPartIsFastener"
        Me.btnPartIsFastener.Size = New System.Drawing.Size(150, 45)
        Me.btnPartIsFastener.TabIndex = 59
        Me.btnPartIsFastener.Text = "IsFastener"
        Me.btnPartIsFastener.UseVisualStyleBackColor = True
        '
        'btnDestroyPart
        '
        Me.btnDestroyPart.Location = New System.Drawing.Point(7, 57)
        Me.btnDestroyPart.Name = "btnDestroyPart"
        Me.btnDestroyPart.Size = New System.Drawing.Size(150, 45)
        Me.btnDestroyPart.TabIndex = 58
        Me.btnDestroyPart.Text = "DestroyPart"
        Me.btnDestroyPart.UseVisualStyleBackColor = True
        '
        'btnPartSaveAs
        '
        Me.btnPartSaveAs.Location = New System.Drawing.Point(7, 7)
        Me.btnPartSaveAs.Name = "btnPartSaveAs"
        Me.btnPartSaveAs.Size = New System.Drawing.Size(150, 45)
        Me.btnPartSaveAs.TabIndex = 0
        Me.btnPartSaveAs.Text = "PartSaveAs"
        Me.btnPartSaveAs.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(862, 650)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 37)
        Me.btnEnd.TabIndex = 66
        Me.btnEnd.Text = "Abbrechen"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lblFilepathText
        '
        Me.lblFilepathText.Name = "lblFilepathText"
        Me.lblFilepathText.Size = New System.Drawing.Size(83, 20)
        Me.lblFilepathText.Text = "CurrentFile:"
        '
        'lblFilepath
        '
        Me.lblFilepath.Name = "lblFilepath"
        Me.lblFilepath.Size = New System.Drawing.Size(153, 20)
        Me.lblFilepath.Text = "ToolStripStatusLabel2"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilepathText, Me.lblFilepath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 692)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 0, 17, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 67
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(12, 650)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(187, 37)
        Me.btnSettings.TabIndex = 68
        Me.btnSettings.Text = "Einstellungen"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'frmPart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 718)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPart"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents cmbLanguage As ComboBox
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlMenu As Panel
    Friend WithEvents btnPartSaveAs As Button
    Friend WithEvents btnDeleteColors As Button
    Friend WithEvents btnPartIsFastener As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents lblDesPartSaveAs As Label
    Friend WithEvents lblDesDeleteColors As Label
    Friend WithEvents lblDesPartIsFastener As Label
    Friend WithEvents lblDesDestroyPart As Label
    Friend WithEvents btnDestroyPart As Button
    Friend WithEvents lblFilepathText As ToolStripStatusLabel
    Friend WithEvents lblFilepath As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents btnCheckForUpdate As Button
    Friend WithEvents lblDesCAMPart As Label
    Friend WithEvents btnCAMPart As Button
    Friend WithEvents lblCurrVer As Label
    Friend WithEvents lblUpdateVerfuegbar As Label
    Friend WithEvents lblDesBoundingBox As Label
    Friend WithEvents btnBoundingBox As Button
    Friend WithEvents btnSettings As Button
    Friend WithEvents lblDesSheetBoundingBox As Label
    Friend WithEvents btnSheetBoundingBox As Button
    Friend WithEvents lblDesPartConfigManager As Label
    Friend WithEvents btnPartConfigManager As Button
    Friend WithEvents btnPart3DPrint As Button
    Friend WithEvents lblDesPart3DPrint As Label
    Friend WithEvents lblDesPartCostings As Label
    Friend WithEvents btnPartCostings As Button
    Friend WithEvents lblDesEasyProperties As Label
    Friend WithEvents btnEasyProperties As Button
End Class
