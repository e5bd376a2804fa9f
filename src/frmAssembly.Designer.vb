<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssembly
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssembly))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblUpdateVerfuegbar = New System.Windows.Forms.Label()
        Me.lblCurrVer = New System.Windows.Forms.Label()
        Me.btnCheckForUpdate = New System.Windows.Forms.Button()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.lblDesASMCostings = New System.Windows.Forms.Label()
        Me.btnASMCostings = New System.Windows.Forms.Button()
        Me.lblDesEasyProperties = New System.Windows.Forms.Label()
        Me.btnEasyProperties = New System.Windows.Forms.Button()
        Me.lblDesASMSaveAs = New System.Windows.Forms.Label()
        Me.lblDesRemoveToolboxFlag = New System.Windows.Forms.Label()
        Me.btnASMSaveAs = New System.Windows.Forms.Button()
        Me.btnRemoveToolboxFlag = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblFilepathText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFilepath = New System.Windows.Forms.ToolStripStatusLabel()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(800, 70)
        Me.pnlTopPanel.TabIndex = 2
        '
        'lblUpdateVerfuegbar
        '
        Me.lblUpdateVerfuegbar.AutoSize = True
        Me.lblUpdateVerfuegbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateVerfuegbar.ForeColor = System.Drawing.Color.White
        Me.lblUpdateVerfuegbar.Location = New System.Drawing.Point(655, 4)
        Me.lblUpdateVerfuegbar.Name = "lblUpdateVerfuegbar"
        Me.lblUpdateVerfuegbar.Size = New System.Drawing.Size(106, 13)
        Me.lblUpdateVerfuegbar.TabIndex = 35
        Me.lblUpdateVerfuegbar.Text = "Update verfügbar"
        Me.lblUpdateVerfuegbar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUpdateVerfuegbar.Visible = False
        '
        'lblCurrVer
        '
        Me.lblCurrVer.AutoSize = True
        Me.lblCurrVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrVer.ForeColor = System.Drawing.Color.White
        Me.lblCurrVer.Location = New System.Drawing.Point(690, 53)
        Me.lblCurrVer.Name = "lblCurrVer"
        Me.lblCurrVer.Size = New System.Drawing.Size(44, 13)
        Me.lblCurrVer.TabIndex = 34
        Me.lblCurrVer.Text = "1.x.x.x"
        Me.lblCurrVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCheckForUpdate
        '
        Me.btnCheckForUpdate.FlatAppearance.BorderSize = 0
        Me.btnCheckForUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckForUpdate.Image = My.Resources.Resources.Update
        Me.btnCheckForUpdate.Location = New System.Drawing.Point(694, 23)
        Me.btnCheckForUpdate.Name = "btnCheckForUpdate"
        Me.btnCheckForUpdate.Size = New System.Drawing.Size(36, 26)
        Me.btnCheckForUpdate.TabIndex = 33
        Me.btnCheckForUpdate.UseVisualStyleBackColor = False
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(736, 23)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(49, 26)
        Me.cmbLanguage.TabIndex = 31
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(211, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Baugruppe"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(9, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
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
        Me.pnlMenu.Controls.Add(Me.lblDesASMCostings)
        Me.pnlMenu.Controls.Add(Me.btnASMCostings)
        Me.pnlMenu.Controls.Add(Me.lblDesEasyProperties)
        Me.pnlMenu.Controls.Add(Me.btnEasyProperties)
        Me.pnlMenu.Controls.Add(Me.lblDesASMSaveAs)
        Me.pnlMenu.Controls.Add(Me.lblDesRemoveToolboxFlag)
        Me.pnlMenu.Controls.Add(Me.btnASMSaveAs)
        Me.pnlMenu.Controls.Add(Me.btnRemoveToolboxFlag)
        Me.pnlMenu.Location = New System.Drawing.Point(10, 76)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(780, 367)
        Me.pnlMenu.TabIndex = 3
        '
        'lblDesASMCostings
        '
        Me.lblDesASMCostings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesASMCostings.Location = New System.Drawing.Point(129, 127)
        Me.lblDesASMCostings.Name = "lblDesASMCostings"
        Me.lblDesASMCostings.Size = New System.Drawing.Size(620, 34)
        Me.lblDesASMCostings.TabIndex = 72
        Me.lblDesASMCostings.Text = "Verwaltung und Anzeige von Kosten innerhalb der aktuellen Baugruppe"
        Me.lblDesASMCostings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnASMCostings
        '
        Me.btnASMCostings.Location = New System.Drawing.Point(4, 126)
        Me.btnASMCostings.Name = "btnASMCostings"
        Me.btnASMCostings.Size = New System.Drawing.Size(120, 35)
        Me.btnASMCostings.TabIndex = 71
        Me.btnASMCostings.Text = "AssemblyCostings"
        Me.btnASMCostings.UseVisualStyleBackColor = True
        '
        'lblDesEasyProperties
        '
        Me.lblDesEasyProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesEasyProperties.Location = New System.Drawing.Point(129, 86)
        Me.lblDesEasyProperties.Name = "lblDesEasyProperties"
        Me.lblDesEasyProperties.Size = New System.Drawing.Size(620, 34)
        Me.lblDesEasyProperties.TabIndex = 70
        Me.lblDesEasyProperties.Text = "Vereinfacht das Verwalten der Eigenschaften aller Teile und Baugruppen innerhalb " & _
    "der aktuellen Baugruppe"
        Me.lblDesEasyProperties.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEasyProperties
        '
        Me.btnEasyProperties.Location = New System.Drawing.Point(4, 85)
        Me.btnEasyProperties.Name = "btnEasyProperties"
        Me.btnEasyProperties.Size = New System.Drawing.Size(120, 35)
        Me.btnEasyProperties.TabIndex = 69
        Me.btnEasyProperties.Text = "EasyProperties"
        Me.btnEasyProperties.UseVisualStyleBackColor = True
        '
        'lblDesASMSaveAs
        '
        Me.lblDesASMSaveAs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesASMSaveAs.Location = New System.Drawing.Point(130, 45)
        Me.lblDesASMSaveAs.Name = "lblDesASMSaveAs"
        Me.lblDesASMSaveAs.Size = New System.Drawing.Size(620, 34)
        Me.lblDesASMSaveAs.TabIndex = 68
        Me.lblDesASMSaveAs.Text = "Speichert die geöffnete Baugruppe in den gewünschten Formaten"
        Me.lblDesASMSaveAs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesRemoveToolboxFlag
        '
        Me.lblDesRemoveToolboxFlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesRemoveToolboxFlag.Location = New System.Drawing.Point(130, 4)
        Me.lblDesRemoveToolboxFlag.Name = "lblDesRemoveToolboxFlag"
        Me.lblDesRemoveToolboxFlag.Size = New System.Drawing.Size(619, 34)
        Me.lblDesRemoveToolboxFlag.TabIndex = 67
        Me.lblDesRemoveToolboxFlag.Text = "Löst alle verbauen Toolbox-Komponenten und speichert sie in ihrer aktuellen Konfi" & _
    "guration"
        Me.lblDesRemoveToolboxFlag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnASMSaveAs
        '
        Me.btnASMSaveAs.Location = New System.Drawing.Point(4, 44)
        Me.btnASMSaveAs.Name = "btnASMSaveAs"
        Me.btnASMSaveAs.Size = New System.Drawing.Size(120, 35)
        Me.btnASMSaveAs.TabIndex = 58
        Me.btnASMSaveAs.Text = "AssemblySaveAs"
        Me.btnASMSaveAs.UseVisualStyleBackColor = True
        '
        'btnRemoveToolboxFlag
        '
        Me.btnRemoveToolboxFlag.Location = New System.Drawing.Point(3, 3)
        Me.btnRemoveToolboxFlag.Name = "btnRemoveToolboxFlag"
        Me.btnRemoveToolboxFlag.Size = New System.Drawing.Size(120, 35)
        Me.btnRemoveToolboxFlag.TabIndex = 0
        Me.btnRemoveToolboxFlag.Text = "RemoveToolboxFlag"
        Me.btnRemoveToolboxFlag.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(690, 449)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 35)
        Me.btnEnd.TabIndex = 66
        Me.btnEnd.Text = "Abbrechen"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilepathText, Me.lblFilepath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 489)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 67
        '
        'lblFilepathText
        '
        Me.lblFilepathText.Name = "lblFilepathText"
        Me.lblFilepathText.Size = New System.Drawing.Size(68, 17)
        Me.lblFilepathText.Text = "CurrentFile:"
        '
        'lblFilepath
        '
        Me.lblFilepath.Name = "lblFilepath"
        Me.lblFilepath.Size = New System.Drawing.Size(120, 17)
        Me.lblFilepath.Text = "ToolStripStatusLabel2"
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(10, 449)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(173, 30)
        Me.btnSettings.TabIndex = 69
        Me.btnSettings.Text = "Einstellungen"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'frmAssembly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(800, 511)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAssembly"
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
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents btnRemoveToolboxFlag As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilepathText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFilepath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDesRemoveToolboxFlag As System.Windows.Forms.Label
    Friend WithEvents lblDesASMSaveAs As System.Windows.Forms.Label
    Friend WithEvents btnCheckForUpdate As System.Windows.Forms.Button
    Friend WithEvents btnASMSaveAs As System.Windows.Forms.Button
    Friend WithEvents btnEasyProperties As System.Windows.Forms.Button
    Friend WithEvents lblDesEasyProperties As System.Windows.Forms.Label
    Friend WithEvents lblCurrVer As System.Windows.Forms.Label
    Friend WithEvents lblUpdateVerfuegbar As System.Windows.Forms.Label
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents lblDesASMCostings As Label
    Friend WithEvents btnASMCostings As Button
End Class
