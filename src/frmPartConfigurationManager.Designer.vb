<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPartConfigurationManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbAdvancedOptions = New System.Windows.Forms.GroupBox()
        Me.btnSetAdvancedOptions = New System.Windows.Forms.Button()
        Me.chkAddRebuildSaveMark = New System.Windows.Forms.CheckBox()
        Me.chkSuppressNewFeatures = New System.Windows.Forms.CheckBox()
        Me.gbBOMNameOptions = New System.Windows.Forms.GroupBox()
        Me.btnSetBOMOptionsONLY = New System.Windows.Forms.Button()
        Me.gbReplacementName = New System.Windows.Forms.GroupBox()
        Me.rbRepConfigurationName = New System.Windows.Forms.RadioButton()
        Me.rbRepDocumentName = New System.Windows.Forms.RadioButton()
        Me.dgvConfigurationNames = New System.Windows.Forms.DataGridView()
        Me.rbConfigurationname = New System.Windows.Forms.RadioButton()
        Me.rbUserSpecificName = New System.Windows.Forms.RadioButton()
        Me.rbDocumentname = New System.Windows.Forms.RadioButton()
        Me.btnSetBOMandAdvancedOptions = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.gbDeleteConfiguration = New System.Windows.Forms.GroupBox()
        Me.pbWarning2 = New System.Windows.Forms.PictureBox()
        Me.lblDeleteParentHint = New System.Windows.Forms.Label()
        Me.gbExceptions = New System.Windows.Forms.GroupBox()
        Me.lblDesDeleteConfigurations1 = New System.Windows.Forms.Label()
        Me.lblDesDeleteConfigurations2 = New System.Windows.Forms.Label()
        Me.btnDeleteSelectedConfigurations = New System.Windows.Forms.Button()
        Me.tbConfigOptions = New System.Windows.Forms.TabControl()
        Me.tcpOptions = New System.Windows.Forms.TabPage()
        Me.pbWarning = New System.Windows.Forms.PictureBox()
        Me.lblOptionDes = New System.Windows.Forms.Label()
        Me.tcpDeleteConfigs = New System.Windows.Forms.TabPage()
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.lstConfigNames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tcpProperties = New System.Windows.Forms.TabPage()
        Me.gbPropertyAddUpdate = New System.Windows.Forms.GroupBox()
        Me.btnGenerateOrUpdateProperties = New System.Windows.Forms.Button()
        Me.gbName = New System.Windows.Forms.GroupBox()
        Me.rbNewProperty = New System.Windows.Forms.RadioButton()
        Me.txtNewProperty = New System.Windows.Forms.TextBox()
        Me.rbExistingProperty = New System.Windows.Forms.RadioButton()
        Me.cmbProperties2 = New System.Windows.Forms.ComboBox()
        Me.gbValue = New System.Windows.Forms.GroupBox()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.cbType = New System.Windows.Forms.ComboBox()
        Me.gbDeleteProperty = New System.Windows.Forms.GroupBox()
        Me.btnDeletePropertieFromConfig = New System.Windows.Forms.Button()
        Me.cmbProperties = New System.Windows.Forms.ComboBox()
        Me.cmdUncheckAll2 = New System.Windows.Forms.Button()
        Me.cmdCheckAll2 = New System.Windows.Forms.Button()
        Me.lstConfigNames2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAdvancedOptions.SuspendLayout()
        Me.gbBOMNameOptions.SuspendLayout()
        Me.gbReplacementName.SuspendLayout()
        CType(Me.dgvConfigurationNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDeleteConfiguration.SuspendLayout()
        CType(Me.pbWarning2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbExceptions.SuspendLayout()
        Me.tbConfigOptions.SuspendLayout()
        Me.tcpOptions.SuspendLayout()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcpDeleteConfigs.SuspendLayout()
        Me.tcpProperties.SuspendLayout()
        Me.gbPropertyAddUpdate.SuspendLayout()
        Me.gbName.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbDeleteProperty.SuspendLayout()
        Me.pnlBottomFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1521, 107)
        Me.pnlTopPanel.TabIndex = 72
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 23)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(739, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartConfigurationManager"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(16, 17)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 74)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbAdvancedOptions
        '
        Me.gbAdvancedOptions.Controls.Add(Me.btnSetAdvancedOptions)
        Me.gbAdvancedOptions.Controls.Add(Me.chkAddRebuildSaveMark)
        Me.gbAdvancedOptions.Controls.Add(Me.chkSuppressNewFeatures)
        Me.gbAdvancedOptions.Location = New System.Drawing.Point(15, 423)
        Me.gbAdvancedOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbAdvancedOptions.Name = "gbAdvancedOptions"
        Me.gbAdvancedOptions.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbAdvancedOptions.Size = New System.Drawing.Size(1425, 123)
        Me.gbAdvancedOptions.TabIndex = 1
        Me.gbAdvancedOptions.TabStop = False
        Me.gbAdvancedOptions.Text = "Erweiterte Optionen"
        '
        'btnSetAdvancedOptions
        '
        Me.btnSetAdvancedOptions.Location = New System.Drawing.Point(693, 45)
        Me.btnSetAdvancedOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetAdvancedOptions.Name = "btnSetAdvancedOptions"
        Me.btnSetAdvancedOptions.Size = New System.Drawing.Size(688, 46)
        Me.btnSetAdvancedOptions.TabIndex = 15
        Me.btnSetAdvancedOptions.Text = "Erweiterte Optionen übernehmen"
        Me.btnSetAdvancedOptions.UseVisualStyleBackColor = True
        '
        'chkAddRebuildSaveMark
        '
        Me.chkAddRebuildSaveMark.AutoSize = True
        Me.chkAddRebuildSaveMark.Location = New System.Drawing.Point(34, 78)
        Me.chkAddRebuildSaveMark.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkAddRebuildSaveMark.Name = "chkAddRebuildSaveMark"
        Me.chkAddRebuildSaveMark.Size = New System.Drawing.Size(404, 24)
        Me.chkAddRebuildSaveMark.TabIndex = 1
        Me.chkAddRebuildSaveMark.Text = "Markierung für Neuaufbau bei Speichern hinzufügen"
        Me.chkAddRebuildSaveMark.UseVisualStyleBackColor = True
        '
        'chkSuppressNewFeatures
        '
        Me.chkSuppressNewFeatures.AutoSize = True
        Me.chkSuppressNewFeatures.Location = New System.Drawing.Point(34, 43)
        Me.chkSuppressNewFeatures.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkSuppressNewFeatures.Name = "chkSuppressNewFeatures"
        Me.chkSuppressNewFeatures.Size = New System.Drawing.Size(327, 24)
        Me.chkSuppressNewFeatures.TabIndex = 0
        Me.chkSuppressNewFeatures.Text = "Neu hinzugefügte Features unterdrücken"
        Me.chkSuppressNewFeatures.UseVisualStyleBackColor = True
        '
        'gbBOMNameOptions
        '
        Me.gbBOMNameOptions.Controls.Add(Me.btnSetBOMOptionsONLY)
        Me.gbBOMNameOptions.Controls.Add(Me.gbReplacementName)
        Me.gbBOMNameOptions.Controls.Add(Me.dgvConfigurationNames)
        Me.gbBOMNameOptions.Controls.Add(Me.rbConfigurationname)
        Me.gbBOMNameOptions.Controls.Add(Me.rbUserSpecificName)
        Me.gbBOMNameOptions.Controls.Add(Me.rbDocumentname)
        Me.gbBOMNameOptions.Location = New System.Drawing.Point(15, 85)
        Me.gbBOMNameOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbBOMNameOptions.Name = "gbBOMNameOptions"
        Me.gbBOMNameOptions.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbBOMNameOptions.Size = New System.Drawing.Size(1425, 329)
        Me.gbBOMNameOptions.TabIndex = 0
        Me.gbBOMNameOptions.TabStop = False
        Me.gbBOMNameOptions.Text = "Stücklistenoptionen"
        '
        'btnSetBOMOptionsONLY
        '
        Me.btnSetBOMOptionsONLY.Location = New System.Drawing.Point(693, 269)
        Me.btnSetBOMOptionsONLY.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetBOMOptionsONLY.Name = "btnSetBOMOptionsONLY"
        Me.btnSetBOMOptionsONLY.Size = New System.Drawing.Size(688, 46)
        Me.btnSetBOMOptionsONLY.TabIndex = 14
        Me.btnSetBOMOptionsONLY.Text = "Stücklistenoptionen übernehmen"
        Me.btnSetBOMOptionsONLY.UseVisualStyleBackColor = True
        '
        'gbReplacementName
        '
        Me.gbReplacementName.Controls.Add(Me.rbRepConfigurationName)
        Me.gbReplacementName.Controls.Add(Me.rbRepDocumentName)
        Me.gbReplacementName.Location = New System.Drawing.Point(34, 143)
        Me.gbReplacementName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbReplacementName.Name = "gbReplacementName"
        Me.gbReplacementName.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbReplacementName.Size = New System.Drawing.Size(628, 117)
        Me.gbReplacementName.TabIndex = 13
        Me.gbReplacementName.TabStop = False
        Me.gbReplacementName.Text = "Falls kein benutzerdefinierter Name vergeben wurde..."
        '
        'rbRepConfigurationName
        '
        Me.rbRepConfigurationName.AutoSize = True
        Me.rbRepConfigurationName.Checked = True
        Me.rbRepConfigurationName.Location = New System.Drawing.Point(36, 75)
        Me.rbRepConfigurationName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRepConfigurationName.Name = "rbRepConfigurationName"
        Me.rbRepConfigurationName.Size = New System.Drawing.Size(303, 24)
        Me.rbRepConfigurationName.TabIndex = 1
        Me.rbRepConfigurationName.TabStop = True
        Me.rbRepConfigurationName.Text = "... den Konfigurationsnamen eintragen"
        Me.rbRepConfigurationName.UseVisualStyleBackColor = True
        '
        'rbRepDocumentName
        '
        Me.rbRepDocumentName.AutoSize = True
        Me.rbRepDocumentName.Location = New System.Drawing.Point(36, 38)
        Me.rbRepDocumentName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRepDocumentName.Name = "rbRepDocumentName"
        Me.rbRepDocumentName.Size = New System.Drawing.Size(275, 24)
        Me.rbRepDocumentName.TabIndex = 0
        Me.rbRepDocumentName.Text = "... den Dokumentnamen eintragen"
        Me.rbRepDocumentName.UseVisualStyleBackColor = True
        '
        'dgvConfigurationNames
        '
        Me.dgvConfigurationNames.AllowUserToAddRows = False
        Me.dgvConfigurationNames.AllowUserToDeleteRows = False
        Me.dgvConfigurationNames.AllowUserToResizeRows = False
        Me.dgvConfigurationNames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConfigurationNames.Location = New System.Drawing.Point(693, 29)
        Me.dgvConfigurationNames.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvConfigurationNames.Name = "dgvConfigurationNames"
        Me.dgvConfigurationNames.RowHeadersWidth = 62
        Me.dgvConfigurationNames.Size = New System.Drawing.Size(688, 231)
        Me.dgvConfigurationNames.TabIndex = 12
        '
        'rbConfigurationname
        '
        Me.rbConfigurationname.AutoSize = True
        Me.rbConfigurationname.Location = New System.Drawing.Point(34, 72)
        Me.rbConfigurationname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbConfigurationname.Name = "rbConfigurationname"
        Me.rbConfigurationname.Size = New System.Drawing.Size(176, 24)
        Me.rbConfigurationname.TabIndex = 9
        Me.rbConfigurationname.Text = "Konfigurationsname"
        Me.rbConfigurationname.UseVisualStyleBackColor = True
        '
        'rbUserSpecificName
        '
        Me.rbUserSpecificName.AutoSize = True
        Me.rbUserSpecificName.Location = New System.Drawing.Point(34, 108)
        Me.rbUserSpecificName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbUserSpecificName.Name = "rbUserSpecificName"
        Me.rbUserSpecificName.Size = New System.Drawing.Size(216, 24)
        Me.rbUserSpecificName.TabIndex = 2
        Me.rbUserSpecificName.Text = "Benutzerdefinierter Name"
        Me.rbUserSpecificName.UseVisualStyleBackColor = True
        '
        'rbDocumentname
        '
        Me.rbDocumentname.AutoSize = True
        Me.rbDocumentname.Checked = True
        Me.rbDocumentname.Location = New System.Drawing.Point(34, 37)
        Me.rbDocumentname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbDocumentname.Name = "rbDocumentname"
        Me.rbDocumentname.Size = New System.Drawing.Size(148, 24)
        Me.rbDocumentname.TabIndex = 0
        Me.rbDocumentname.TabStop = True
        Me.rbDocumentname.Text = "Dokumentname"
        Me.rbDocumentname.UseVisualStyleBackColor = True
        '
        'btnSetBOMandAdvancedOptions
        '
        Me.btnSetBOMandAdvancedOptions.Location = New System.Drawing.Point(15, 555)
        Me.btnSetBOMandAdvancedOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSetBOMandAdvancedOptions.Name = "btnSetBOMandAdvancedOptions"
        Me.btnSetBOMandAdvancedOptions.Size = New System.Drawing.Size(1425, 46)
        Me.btnSetBOMandAdvancedOptions.TabIndex = 7
        Me.btnSetBOMandAdvancedOptions.Text = "Stücklisten- und Erweiterte Optionen übernehmen"
        Me.btnSetBOMandAdvancedOptions.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(1353, 20)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(150, 46)
        Me.btnEnd.TabIndex = 74
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbDeleteConfiguration
        '
        Me.gbDeleteConfiguration.Controls.Add(Me.pbWarning2)
        Me.gbDeleteConfiguration.Controls.Add(Me.lblDeleteParentHint)
        Me.gbDeleteConfiguration.Controls.Add(Me.gbExceptions)
        Me.gbDeleteConfiguration.Location = New System.Drawing.Point(420, 65)
        Me.gbDeleteConfiguration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbDeleteConfiguration.Name = "gbDeleteConfiguration"
        Me.gbDeleteConfiguration.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbDeleteConfiguration.Size = New System.Drawing.Size(1020, 406)
        Me.gbDeleteConfiguration.TabIndex = 2
        Me.gbDeleteConfiguration.TabStop = False
        Me.gbDeleteConfiguration.Text = "Hinweise"
        '
        'pbWarning2
        '
        Me.pbWarning2.Image = My.Resources.Resources.Warning_24x24
        Me.pbWarning2.Location = New System.Drawing.Point(42, 182)
        Me.pbWarning2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbWarning2.Name = "pbWarning2"
        Me.pbWarning2.Size = New System.Drawing.Size(36, 37)
        Me.pbWarning2.TabIndex = 11
        Me.pbWarning2.TabStop = False
        '
        'lblDeleteParentHint
        '
        Me.lblDeleteParentHint.AutoSize = True
        Me.lblDeleteParentHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteParentHint.Location = New System.Drawing.Point(87, 194)
        Me.lblDeleteParentHint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDeleteParentHint.Name = "lblDeleteParentHint"
        Me.lblDeleteParentHint.Size = New System.Drawing.Size(709, 20)
        Me.lblDeleteParentHint.TabIndex = 10
        Me.lblDeleteParentHint.Text = "Wird eine Eltern-Konfiguration gelöscht, werden die Kind-Konfigurationen automat" &
    "isch entfernt"
        '
        'gbExceptions
        '
        Me.gbExceptions.Controls.Add(Me.lblDesDeleteConfigurations1)
        Me.gbExceptions.Controls.Add(Me.lblDesDeleteConfigurations2)
        Me.gbExceptions.Location = New System.Drawing.Point(28, 57)
        Me.gbExceptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbExceptions.Name = "gbExceptions"
        Me.gbExceptions.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbExceptions.Size = New System.Drawing.Size(960, 115)
        Me.gbExceptions.TabIndex = 1
        Me.gbExceptions.TabStop = False
        Me.gbExceptions.Text = "Ausnahmen"
        '
        'lblDesDeleteConfigurations1
        '
        Me.lblDesDeleteConfigurations1.AutoSize = True
        Me.lblDesDeleteConfigurations1.Location = New System.Drawing.Point(9, 40)
        Me.lblDesDeleteConfigurations1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesDeleteConfigurations1.Name = "lblDesDeleteConfigurations1"
        Me.lblDesDeleteConfigurations1.Size = New System.Drawing.Size(405, 20)
        Me.lblDesDeleteConfigurations1.TabIndex = 0
        Me.lblDesDeleteConfigurations1.Text = "-> Die aktive Konfiguration kann NICHT gelöscht werden"
        '
        'lblDesDeleteConfigurations2
        '
        Me.lblDesDeleteConfigurations2.AutoSize = True
        Me.lblDesDeleteConfigurations2.Location = New System.Drawing.Point(9, 66)
        Me.lblDesDeleteConfigurations2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesDeleteConfigurations2.Name = "lblDesDeleteConfigurations2"
        Me.lblDesDeleteConfigurations2.Size = New System.Drawing.Size(720, 20)
        Me.lblDesDeleteConfigurations2.TabIndex = 0
        Me.lblDesDeleteConfigurations2.Text = "-> Konfigurationen die in geöffneten Baugruppen verwendet werden können NICHT ge" &
    "löscht werden "
        '
        'btnDeleteSelectedConfigurations
        '
        Me.btnDeleteSelectedConfigurations.Location = New System.Drawing.Point(920, 480)
        Me.btnDeleteSelectedConfigurations.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDeleteSelectedConfigurations.Name = "btnDeleteSelectedConfigurations"
        Me.btnDeleteSelectedConfigurations.Size = New System.Drawing.Size(520, 46)
        Me.btnDeleteSelectedConfigurations.TabIndex = 11
        Me.btnDeleteSelectedConfigurations.Text = "Versuche ausgewählte Konfigurationen zu löschen"
        Me.btnDeleteSelectedConfigurations.UseVisualStyleBackColor = True
        '
        'tbConfigOptions
        '
        Me.tbConfigOptions.Controls.Add(Me.tcpOptions)
        Me.tbConfigOptions.Controls.Add(Me.tcpDeleteConfigs)
        Me.tbConfigOptions.Controls.Add(Me.tcpProperties)
        Me.tbConfigOptions.Location = New System.Drawing.Point(18, 138)
        Me.tbConfigOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbConfigOptions.Name = "tbConfigOptions"
        Me.tbConfigOptions.SelectedIndex = 0
        Me.tbConfigOptions.Size = New System.Drawing.Size(1485, 651)
        Me.tbConfigOptions.TabIndex = 76
        '
        'tcpOptions
        '
        Me.tcpOptions.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.tcpOptions.Controls.Add(Me.pbWarning)
        Me.tcpOptions.Controls.Add(Me.lblOptionDes)
        Me.tcpOptions.Controls.Add(Me.gbBOMNameOptions)
        Me.tcpOptions.Controls.Add(Me.gbAdvancedOptions)
        Me.tcpOptions.Controls.Add(Me.btnSetBOMandAdvancedOptions)
        Me.tcpOptions.Location = New System.Drawing.Point(4, 29)
        Me.tcpOptions.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcpOptions.Name = "tcpOptions"
        Me.tcpOptions.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcpOptions.Size = New System.Drawing.Size(1477, 618)
        Me.tcpOptions.TabIndex = 0
        Me.tcpOptions.Text = "Optionen"
        Me.tcpOptions.UseVisualStyleBackColor = True
        '
        'pbWarning
        '
        Me.pbWarning.Image = My.Resources.Resources.Warning_24x24
        Me.pbWarning.Location = New System.Drawing.Point(36, 20)
        Me.pbWarning.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbWarning.Name = "pbWarning"
        Me.pbWarning.Size = New System.Drawing.Size(36, 37)
        Me.pbWarning.TabIndex = 9
        Me.pbWarning.TabStop = False
        '
        'lblOptionDes
        '
        Me.lblOptionDes.AutoSize = True
        Me.lblOptionDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptionDes.Location = New System.Drawing.Point(80, 26)
        Me.lblOptionDes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOptionDes.Name = "lblOptionDes"
        Me.lblOptionDes.Size = New System.Drawing.Size(708, 26)
        Me.lblOptionDes.TabIndex = 8
        Me.lblOptionDes.Text = "Die eingestellten Optionen werden für alle Konfigurationen übernommen"
        '
        'tcpDeleteConfigs
        '
        Me.tcpDeleteConfigs.Controls.Add(Me.btnDeleteSelectedConfigurations)
        Me.tcpDeleteConfigs.Controls.Add(Me.cmdUncheckAll)
        Me.tcpDeleteConfigs.Controls.Add(Me.cmdCheckAll)
        Me.tcpDeleteConfigs.Controls.Add(Me.lstConfigNames)
        Me.tcpDeleteConfigs.Controls.Add(Me.gbDeleteConfiguration)
        Me.tcpDeleteConfigs.Location = New System.Drawing.Point(4, 29)
        Me.tcpDeleteConfigs.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcpDeleteConfigs.Name = "tcpDeleteConfigs"
        Me.tcpDeleteConfigs.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcpDeleteConfigs.Size = New System.Drawing.Size(1477, 618)
        Me.tcpDeleteConfigs.TabIndex = 1
        Me.tcpDeleteConfigs.Text = "Konfigurationen löschen"
        Me.tcpDeleteConfigs.UseVisualStyleBackColor = True
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(224, 480)
        Me.cmdUncheckAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(188, 46)
        Me.cmdUncheckAll.TabIndex = 61
        Me.cmdUncheckAll.Text = "Alle [  ]"
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(28, 480)
        Me.cmdCheckAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(188, 46)
        Me.cmdCheckAll.TabIndex = 60
        Me.cmdCheckAll.Text = "Alle [x]"
        '
        'lstConfigNames
        '
        Me.lstConfigNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstConfigNames.CheckBoxes = True
        Me.lstConfigNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstConfigNames.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstConfigNames.FullRowSelect = True
        Me.lstConfigNames.HideSelection = False
        Me.lstConfigNames.Location = New System.Drawing.Point(28, 65)
        Me.lstConfigNames.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lstConfigNames.Name = "lstConfigNames"
        Me.lstConfigNames.Size = New System.Drawing.Size(382, 405)
        Me.lstConfigNames.TabIndex = 59
        Me.lstConfigNames.UseCompatibleStateImageBehavior = False
        Me.lstConfigNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Konfigurationen"
        Me.ColumnHeader1.Width = 255
        '
        'tcpProperties
        '
        Me.tcpProperties.Controls.Add(Me.gbPropertyAddUpdate)
        Me.tcpProperties.Controls.Add(Me.gbDeleteProperty)
        Me.tcpProperties.Controls.Add(Me.cmdUncheckAll2)
        Me.tcpProperties.Controls.Add(Me.cmdCheckAll2)
        Me.tcpProperties.Controls.Add(Me.lstConfigNames2)
        Me.tcpProperties.Location = New System.Drawing.Point(4, 29)
        Me.tcpProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcpProperties.Name = "tcpProperties"
        Me.tcpProperties.Size = New System.Drawing.Size(1477, 618)
        Me.tcpProperties.TabIndex = 2
        Me.tcpProperties.Text = "Benutzerdefinierte Eigenschaften"
        Me.tcpProperties.UseVisualStyleBackColor = True
        '
        'gbPropertyAddUpdate
        '
        Me.gbPropertyAddUpdate.Controls.Add(Me.btnGenerateOrUpdateProperties)
        Me.gbPropertyAddUpdate.Controls.Add(Me.gbName)
        Me.gbPropertyAddUpdate.Controls.Add(Me.gbValue)
        Me.gbPropertyAddUpdate.Controls.Add(Me.gbType)
        Me.gbPropertyAddUpdate.Location = New System.Drawing.Point(438, 65)
        Me.gbPropertyAddUpdate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbPropertyAddUpdate.Name = "gbPropertyAddUpdate"
        Me.gbPropertyAddUpdate.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbPropertyAddUpdate.Size = New System.Drawing.Size(1012, 298)
        Me.gbPropertyAddUpdate.TabIndex = 66
        Me.gbPropertyAddUpdate.TabStop = False
        Me.gbPropertyAddUpdate.Text = "Eigenschaft erzeugen / aktualisieren"
        '
        'btnGenerateOrUpdateProperties
        '
        Me.btnGenerateOrUpdateProperties.Location = New System.Drawing.Point(33, 237)
        Me.btnGenerateOrUpdateProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGenerateOrUpdateProperties.Name = "btnGenerateOrUpdateProperties"
        Me.btnGenerateOrUpdateProperties.Size = New System.Drawing.Size(942, 46)
        Me.btnGenerateOrUpdateProperties.TabIndex = 17
        Me.btnGenerateOrUpdateProperties.Text = "Eigenschaft für ausgewählte Konfigurationen erzeugen / aktualisieren"
        Me.btnGenerateOrUpdateProperties.UseVisualStyleBackColor = True
        '
        'gbName
        '
        Me.gbName.Controls.Add(Me.rbNewProperty)
        Me.gbName.Controls.Add(Me.txtNewProperty)
        Me.gbName.Controls.Add(Me.rbExistingProperty)
        Me.gbName.Controls.Add(Me.cmbProperties2)
        Me.gbName.Location = New System.Drawing.Point(33, 34)
        Me.gbName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbName.Name = "gbName"
        Me.gbName.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbName.Size = New System.Drawing.Size(429, 194)
        Me.gbName.TabIndex = 6
        Me.gbName.TabStop = False
        Me.gbName.Text = "Name"
        '
        'rbNewProperty
        '
        Me.rbNewProperty.AutoSize = True
        Me.rbNewProperty.Location = New System.Drawing.Point(24, 31)
        Me.rbNewProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbNewProperty.Name = "rbNewProperty"
        Me.rbNewProperty.Size = New System.Drawing.Size(214, 24)
        Me.rbNewProperty.TabIndex = 0
        Me.rbNewProperty.TabStop = True
        Me.rbNewProperty.Text = "Neuer Eigenschaftsname"
        Me.rbNewProperty.UseVisualStyleBackColor = True
        '
        'txtNewProperty
        '
        Me.txtNewProperty.Location = New System.Drawing.Point(24, 66)
        Me.txtNewProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNewProperty.Name = "txtNewProperty"
        Me.txtNewProperty.Size = New System.Drawing.Size(373, 26)
        Me.txtNewProperty.TabIndex = 1
        '
        'rbExistingProperty
        '
        Me.rbExistingProperty.AutoSize = True
        Me.rbExistingProperty.Location = New System.Drawing.Point(24, 106)
        Me.rbExistingProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbExistingProperty.Name = "rbExistingProperty"
        Me.rbExistingProperty.Size = New System.Drawing.Size(296, 24)
        Me.rbExistingProperty.TabIndex = 2
        Me.rbExistingProperty.TabStop = True
        Me.rbExistingProperty.Text = "Namen von vorhandener Eigenschaft"
        Me.rbExistingProperty.UseVisualStyleBackColor = True
        '
        'cmbProperties2
        '
        Me.cmbProperties2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProperties2.FormattingEnabled = True
        Me.cmbProperties2.Location = New System.Drawing.Point(24, 142)
        Me.cmbProperties2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbProperties2.Name = "cmbProperties2"
        Me.cmbProperties2.Size = New System.Drawing.Size(373, 28)
        Me.cmbProperties2.TabIndex = 3
        '
        'gbValue
        '
        Me.gbValue.Location = New System.Drawing.Point(525, 120)
        Me.gbValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbValue.Name = "gbValue"
        Me.gbValue.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbValue.Size = New System.Drawing.Size(450, 108)
        Me.gbValue.TabIndex = 5
        Me.gbValue.TabStop = False
        Me.gbValue.Text = "Wert"
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.cbType)
        Me.gbType.Location = New System.Drawing.Point(525, 34)
        Me.gbType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbType.Name = "gbType"
        Me.gbType.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbType.Size = New System.Drawing.Size(450, 77)
        Me.gbType.TabIndex = 4
        Me.gbType.TabStop = False
        Me.gbType.Text = "Typ"
        '
        'cbType
        '
        Me.cbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbType.FormattingEnabled = True
        Me.cbType.Location = New System.Drawing.Point(116, 29)
        Me.cbType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbType.Name = "cbType"
        Me.cbType.Size = New System.Drawing.Size(223, 28)
        Me.cbType.TabIndex = 5
        '
        'gbDeleteProperty
        '
        Me.gbDeleteProperty.Controls.Add(Me.btnDeletePropertieFromConfig)
        Me.gbDeleteProperty.Controls.Add(Me.cmbProperties)
        Me.gbDeleteProperty.Location = New System.Drawing.Point(438, 372)
        Me.gbDeleteProperty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbDeleteProperty.Name = "gbDeleteProperty"
        Me.gbDeleteProperty.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbDeleteProperty.Size = New System.Drawing.Size(1012, 154)
        Me.gbDeleteProperty.TabIndex = 65
        Me.gbDeleteProperty.TabStop = False
        Me.gbDeleteProperty.Text = "Eigenschaft löschen"
        '
        'btnDeletePropertieFromConfig
        '
        Me.btnDeletePropertieFromConfig.Location = New System.Drawing.Point(525, 60)
        Me.btnDeletePropertieFromConfig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDeletePropertieFromConfig.Name = "btnDeletePropertieFromConfig"
        Me.btnDeletePropertieFromConfig.Size = New System.Drawing.Size(450, 46)
        Me.btnDeletePropertieFromConfig.TabIndex = 16
        Me.btnDeletePropertieFromConfig.Text = "Eigenschaft von ausgewählten Konfigurationen löschen"
        Me.btnDeletePropertieFromConfig.UseVisualStyleBackColor = True
        '
        'cmbProperties
        '
        Me.cmbProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProperties.FormattingEnabled = True
        Me.cmbProperties.Location = New System.Drawing.Point(33, 69)
        Me.cmbProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbProperties.Name = "cmbProperties"
        Me.cmbProperties.Size = New System.Drawing.Size(348, 28)
        Me.cmbProperties.TabIndex = 0
        '
        'cmdUncheckAll2
        '
        Me.cmdUncheckAll2.Location = New System.Drawing.Point(224, 480)
        Me.cmdUncheckAll2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdUncheckAll2.Name = "cmdUncheckAll2"
        Me.cmdUncheckAll2.Size = New System.Drawing.Size(188, 46)
        Me.cmdUncheckAll2.TabIndex = 64
        Me.cmdUncheckAll2.Text = "Alle [  ]"
        '
        'cmdCheckAll2
        '
        Me.cmdCheckAll2.Location = New System.Drawing.Point(28, 480)
        Me.cmdCheckAll2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdCheckAll2.Name = "cmdCheckAll2"
        Me.cmdCheckAll2.Size = New System.Drawing.Size(188, 46)
        Me.cmdCheckAll2.TabIndex = 63
        Me.cmdCheckAll2.Text = "Alle [x]"
        '
        'lstConfigNames2
        '
        Me.lstConfigNames2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstConfigNames2.CheckBoxes = True
        Me.lstConfigNames2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstConfigNames2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstConfigNames2.FullRowSelect = True
        Me.lstConfigNames2.HideSelection = False
        Me.lstConfigNames2.Location = New System.Drawing.Point(28, 65)
        Me.lstConfigNames2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lstConfigNames2.Name = "lstConfigNames2"
        Me.lstConfigNames2.Size = New System.Drawing.Size(382, 405)
        Me.lstConfigNames2.TabIndex = 62
        Me.lstConfigNames2.UseCompatibleStateImageBehavior = False
        Me.lstConfigNames2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Konfigurationen"
        Me.ColumnHeader2.Width = 255
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 802)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1521, 84)
        Me.pnlBottomFrame.TabIndex = 77
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(18, 20)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 46)
        Me.btnBackToMenu.TabIndex = 75
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmPartConfigurationManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1521, 886)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.tbConfigOptions)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "frmPartConfigurationManager"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAdvancedOptions.ResumeLayout(False)
        Me.gbAdvancedOptions.PerformLayout()
        Me.gbBOMNameOptions.ResumeLayout(False)
        Me.gbBOMNameOptions.PerformLayout()
        Me.gbReplacementName.ResumeLayout(False)
        Me.gbReplacementName.PerformLayout()
        CType(Me.dgvConfigurationNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDeleteConfiguration.ResumeLayout(False)
        Me.gbDeleteConfiguration.PerformLayout()
        CType(Me.pbWarning2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbExceptions.ResumeLayout(False)
        Me.gbExceptions.PerformLayout()
        Me.tbConfigOptions.ResumeLayout(False)
        Me.tcpOptions.ResumeLayout(False)
        Me.tcpOptions.PerformLayout()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcpDeleteConfigs.ResumeLayout(False)
        Me.tcpProperties.ResumeLayout(False)
        Me.gbPropertyAddUpdate.ResumeLayout(False)
        Me.gbName.ResumeLayout(False)
        Me.gbName.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbDeleteProperty.ResumeLayout(False)
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents btnEnd As Button
    Friend WithEvents gbAdvancedOptions As GroupBox
    Friend WithEvents gbBOMNameOptions As GroupBox
    Friend WithEvents rbUserSpecificName As RadioButton
    Friend WithEvents rbDocumentname As RadioButton
    Friend WithEvents chkAddRebuildSaveMark As CheckBox
    Friend WithEvents chkSuppressNewFeatures As CheckBox
    Friend WithEvents btnSetBOMandAdvancedOptions As Button
    Friend WithEvents gbDeleteConfiguration As GroupBox
    Friend WithEvents btnDeleteSelectedConfigurations As Button
    Friend WithEvents lblDesDeleteConfigurations1 As Label
    Friend WithEvents rbConfigurationname As RadioButton
    Friend WithEvents dgvConfigurationNames As DataGridView
    Friend WithEvents tbConfigOptions As TabControl
    Friend WithEvents tcpOptions As TabPage
    Friend WithEvents tcpDeleteConfigs As TabPage
    Friend WithEvents gbReplacementName As GroupBox
    Friend WithEvents rbRepConfigurationName As RadioButton
    Friend WithEvents rbRepDocumentName As RadioButton
    Friend WithEvents btnSetAdvancedOptions As Button
    Friend WithEvents btnSetBOMOptionsONLY As Button
    Friend WithEvents pbWarning As PictureBox
    Friend WithEvents lblOptionDes As Label
    Friend WithEvents cmdUncheckAll As Button
    Friend WithEvents cmdCheckAll As Button
    Friend WithEvents lstConfigNames As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents lblDesDeleteConfigurations2 As Label
    Friend WithEvents gbExceptions As GroupBox
    Friend WithEvents tcpProperties As TabPage
    Friend WithEvents cmdUncheckAll2 As Button
    Friend WithEvents cmdCheckAll2 As Button
    Friend WithEvents lstConfigNames2 As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents gbDeleteProperty As GroupBox
    Friend WithEvents btnDeletePropertieFromConfig As Button
    Friend WithEvents cmbProperties As ComboBox
    Friend WithEvents gbPropertyAddUpdate As GroupBox
    Friend WithEvents gbName As GroupBox
    Friend WithEvents rbNewProperty As RadioButton
    Friend WithEvents txtNewProperty As TextBox
    Friend WithEvents rbExistingProperty As RadioButton
    Friend WithEvents cmbProperties2 As ComboBox
    Friend WithEvents gbValue As GroupBox
    Friend WithEvents gbType As GroupBox
    Friend WithEvents cbType As ComboBox
    Friend WithEvents btnGenerateOrUpdateProperties As Button
    Friend WithEvents pbWarning2 As PictureBox
    Friend WithEvents lblDeleteParentHint As Label
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
