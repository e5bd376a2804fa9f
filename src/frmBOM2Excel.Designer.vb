<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBOM2Excel
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtExcelFile = New System.Windows.Forms.TextBox()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.txtFirstRow = New System.Windows.Forms.NumericUpDown()
        Me.chkNewFile = New System.Windows.Forms.CheckBox()
        Me.chkSkipTitle = New System.Windows.Forms.CheckBox()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.lblInputFile = New System.Windows.Forms.Label()
        Me.lblOutputFolder = New System.Windows.Forms.Label()
        Me.cmdSaveBOM2Excel = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lblFirstRow = New System.Windows.Forms.Label()
        Me.fbdOutputFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.fbdInputFile = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofdInputFile = New System.Windows.Forms.OpenFileDialog()
        Me.btnOpenTemplate = New System.Windows.Forms.Button()
        Me.cboBOMList = New System.Windows.Forms.ComboBox()
        Me.cbProfiles = New System.Windows.Forms.ComboBox()
        Me.gbProfiles = New System.Windows.Forms.GroupBox()
        Me.btnSaveProfile = New System.Windows.Forms.Button()
        Me.btnDeleteProfile = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.gbBillOfMaterial = New System.Windows.Forms.GroupBox()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.txtBOMFilename = New System.Windows.Forms.TextBox()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.pnlTransfer = New System.Windows.Forms.Panel()
        Me.gbHiddenRows = New System.Windows.Forms.GroupBox()
        Me.chkExportHiddenRows = New System.Windows.Forms.CheckBox()
        Me.cmdGetOldName = New System.Windows.Forms.Button()
        Me.cmdGetOutputPath = New System.Windows.Forms.Button()
        Me.cmdGetExcelFile = New System.Windows.Forms.Button()
        Me.pnlRowSelection = New System.Windows.Forms.Panel()
        CType(Me.txtFirstRow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProfiles.SuspendLayout()
        Me.gbBillOfMaterial.SuspendLayout()
        Me.pnlBottomFrame.SuspendLayout()
        Me.gbHiddenRows.SuspendLayout()
        Me.pnlRowSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtExcelFile
        '
        Me.txtExcelFile.Location = New System.Drawing.Point(9, 363)
        Me.txtExcelFile.Name = "txtExcelFile"
        Me.txtExcelFile.ReadOnly = True
        Me.txtExcelFile.Size = New System.Drawing.Size(400, 20)
        Me.txtExcelFile.TabIndex = 0
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(9, 437)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.ReadOnly = True
        Me.txtOutputPath.Size = New System.Drawing.Size(400, 20)
        Me.txtOutputPath.TabIndex = 1
        '
        'txtFirstRow
        '
        Me.txtFirstRow.Location = New System.Drawing.Point(16, 13)
        Me.txtFirstRow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFirstRow.Name = "txtFirstRow"
        Me.txtFirstRow.Size = New System.Drawing.Size(64, 20)
        Me.txtFirstRow.TabIndex = 2
        Me.txtFirstRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkNewFile
        '
        Me.chkNewFile.AutoSize = True
        Me.chkNewFile.Location = New System.Drawing.Point(136, 389)
        Me.chkNewFile.Name = "chkNewFile"
        Me.chkNewFile.Size = New System.Drawing.Size(122, 17)
        Me.chkNewFile.TabIndex = 5
        Me.chkNewFile.Text = "Neue Datei erstellen"
        Me.chkNewFile.UseVisualStyleBackColor = True
        '
        'chkSkipTitle
        '
        Me.chkSkipTitle.AutoSize = True
        Me.chkSkipTitle.Location = New System.Drawing.Point(16, 43)
        Me.chkSkipTitle.Name = "chkSkipTitle"
        Me.chkSkipTitle.Size = New System.Drawing.Size(166, 17)
        Me.chkSkipTitle.TabIndex = 6
        Me.chkSkipTitle.Text = "Spaltentitel nicht übernehmen"
        Me.chkSkipTitle.UseVisualStyleBackColor = True
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(889, 70)
        Me.pnlTopPanel.TabIndex = 69
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(215, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "BOM2Excel"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'lblInputFile
        '
        Me.lblInputFile.AutoSize = True
        Me.lblInputFile.Location = New System.Drawing.Point(9, 341)
        Me.lblInputFile.Name = "lblInputFile"
        Me.lblInputFile.Size = New System.Drawing.Size(108, 13)
        Me.lblInputFile.TabIndex = 70
        Me.lblInputFile.Text = "INPUT-Excel-Vorlage"
        '
        'lblOutputFolder
        '
        Me.lblOutputFolder.AutoSize = True
        Me.lblOutputFolder.Location = New System.Drawing.Point(9, 421)
        Me.lblOutputFolder.Name = "lblOutputFolder"
        Me.lblOutputFolder.Size = New System.Drawing.Size(93, 13)
        Me.lblOutputFolder.TabIndex = 71
        Me.lblOutputFolder.Text = "OUTPUT - Ordner"
        '
        'cmdSaveBOM2Excel
        '
        Me.cmdSaveBOM2Excel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveBOM2Excel.Location = New System.Drawing.Point(570, 12)
        Me.cmdSaveBOM2Excel.Name = "cmdSaveBOM2Excel"
        Me.cmdSaveBOM2Excel.Size = New System.Drawing.Size(200, 30)
        Me.cmdSaveBOM2Excel.TabIndex = 94
        Me.cmdSaveBOM2Excel.Text = "Stückliste speichern"
        Me.cmdSaveBOM2Excel.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(775, 12)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 95
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lblFirstRow
        '
        Me.lblFirstRow.AutoSize = True
        Me.lblFirstRow.Location = New System.Drawing.Point(93, 15)
        Me.lblFirstRow.Name = "lblFirstRow"
        Me.lblFirstRow.Size = New System.Drawing.Size(57, 13)
        Me.lblFirstRow.TabIndex = 96
        Me.lblFirstRow.Text = "Erste Zeile"
        '
        'fbdOutputFolder
        '
        Me.fbdOutputFolder.ShowNewFolderButton = False
        '
        'ofdInputFile
        '
        Me.ofdInputFile.FileName = "OpenFileDialog1"
        '
        'btnOpenTemplate
        '
        Me.btnOpenTemplate.Location = New System.Drawing.Point(9, 385)
        Me.btnOpenTemplate.Name = "btnOpenTemplate"
        Me.btnOpenTemplate.Size = New System.Drawing.Size(110, 23)
        Me.btnOpenTemplate.TabIndex = 97
        Me.btnOpenTemplate.Text = "Open template"
        Me.btnOpenTemplate.UseVisualStyleBackColor = True
        '
        'cboBOMList
        '
        Me.cboBOMList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBOMList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBOMList.FormattingEnabled = True
        Me.cboBOMList.Location = New System.Drawing.Point(16, 28)
        Me.cboBOMList.Name = "cboBOMList"
        Me.cboBOMList.Size = New System.Drawing.Size(443, 21)
        Me.cboBOMList.TabIndex = 108
        '
        'cbProfiles
        '
        Me.cbProfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProfiles.FormattingEnabled = True
        Me.cbProfiles.Location = New System.Drawing.Point(16, 29)
        Me.cbProfiles.Name = "cbProfiles"
        Me.cbProfiles.Size = New System.Drawing.Size(443, 21)
        Me.cbProfiles.TabIndex = 110
        '
        'gbProfiles
        '
        Me.gbProfiles.Controls.Add(Me.btnSaveProfile)
        Me.gbProfiles.Controls.Add(Me.btnDeleteProfile)
        Me.gbProfiles.Controls.Add(Me.btnAdd)
        Me.gbProfiles.Controls.Add(Me.cbProfiles)
        Me.gbProfiles.Location = New System.Drawing.Point(9, 159)
        Me.gbProfiles.Name = "gbProfiles"
        Me.gbProfiles.Padding = New System.Windows.Forms.Padding(13)
        Me.gbProfiles.Size = New System.Drawing.Size(474, 100)
        Me.gbProfiles.TabIndex = 111
        Me.gbProfiles.TabStop = False
        Me.gbProfiles.Text = "Profile"
        '
        'btnSaveProfile
        '
        Me.btnSaveProfile.Image = My.Resources.Resources.Save1
        Me.btnSaveProfile.Location = New System.Drawing.Point(16, 53)
        Me.btnSaveProfile.Name = "btnSaveProfile"
        Me.btnSaveProfile.Size = New System.Drawing.Size(25, 25)
        Me.btnSaveProfile.TabIndex = 113
        Me.btnSaveProfile.UseVisualStyleBackColor = True
        '
        'btnDeleteProfile
        '
        Me.btnDeleteProfile.Image = My.Resources.Resources.Remove
        Me.btnDeleteProfile.Location = New System.Drawing.Point(432, 54)
        Me.btnDeleteProfile.Name = "btnDeleteProfile"
        Me.btnDeleteProfile.Size = New System.Drawing.Size(25, 25)
        Me.btnDeleteProfile.TabIndex = 112
        Me.btnDeleteProfile.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = My.Resources.Resources.Add1
        Me.btnAdd.Location = New System.Drawing.Point(401, 54)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(25, 25)
        Me.btnAdd.TabIndex = 111
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'gbBillOfMaterial
        '
        Me.gbBillOfMaterial.Controls.Add(Me.cboBOMList)
        Me.gbBillOfMaterial.Location = New System.Drawing.Point(9, 83)
        Me.gbBillOfMaterial.Name = "gbBillOfMaterial"
        Me.gbBillOfMaterial.Padding = New System.Windows.Forms.Padding(13)
        Me.gbBillOfMaterial.Size = New System.Drawing.Size(474, 71)
        Me.gbBillOfMaterial.TabIndex = 112
        Me.gbBillOfMaterial.TabStop = False
        Me.gbBillOfMaterial.Text = "Stückliste"
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(11, 12)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 113
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.cmdSaveBOM2Excel)
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 546)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(889, 55)
        Me.pnlBottomFrame.TabIndex = 114
        '
        'txtBOMFilename
        '
        Me.txtBOMFilename.Location = New System.Drawing.Point(9, 479)
        Me.txtBOMFilename.Name = "txtBOMFilename"
        Me.txtBOMFilename.Size = New System.Drawing.Size(400, 20)
        Me.txtBOMFilename.TabIndex = 115
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(9, 463)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(58, 13)
        Me.lblFilename.TabIndex = 116
        Me.lblFilename.Text = "Dateiname"
        '
        'pnlTransfer
        '
        Me.pnlTransfer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTransfer.AutoScroll = True
        Me.pnlTransfer.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.pnlTransfer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTransfer.Location = New System.Drawing.Point(16, 76)
        Me.pnlTransfer.Name = "pnlTransfer"
        Me.pnlTransfer.Size = New System.Drawing.Size(360, 347)
        Me.pnlTransfer.TabIndex = 118
        '
        'gbHiddenRows
        '
        Me.gbHiddenRows.Controls.Add(Me.chkExportHiddenRows)
        Me.gbHiddenRows.Location = New System.Drawing.Point(9, 261)
        Me.gbHiddenRows.Name = "gbHiddenRows"
        Me.gbHiddenRows.Size = New System.Drawing.Size(474, 70)
        Me.gbHiddenRows.TabIndex = 119
        Me.gbHiddenRows.TabStop = False
        Me.gbHiddenRows.Text = "Ausgeblendete Zeilen"
        '
        'chkExportHiddenRows
        '
        Me.chkExportHiddenRows.AutoSize = True
        Me.chkExportHiddenRows.Location = New System.Drawing.Point(24, 29)
        Me.chkExportHiddenRows.Name = "chkExportHiddenRows"
        Me.chkExportHiddenRows.Size = New System.Drawing.Size(184, 17)
        Me.chkExportHiddenRows.TabIndex = 0
        Me.chkExportHiddenRows.Text = "Ausgeblendete Zeilen exportieren"
        Me.chkExportHiddenRows.UseVisualStyleBackColor = True
        '
        'cmdGetOldName
        '
        Me.cmdGetOldName.Image = My.Resources.Resources.Refresh
        Me.cmdGetOldName.Location = New System.Drawing.Point(415, 479)
        Me.cmdGetOldName.Name = "cmdGetOldName"
        Me.cmdGetOldName.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetOldName.TabIndex = 117
        Me.cmdGetOldName.UseVisualStyleBackColor = True
        '
        'cmdGetOutputPath
        '
        Me.cmdGetOutputPath.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetOutputPath.Location = New System.Drawing.Point(415, 435)
        Me.cmdGetOutputPath.Name = "cmdGetOutputPath"
        Me.cmdGetOutputPath.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetOutputPath.TabIndex = 4
        Me.cmdGetOutputPath.UseVisualStyleBackColor = True
        '
        'cmdGetExcelFile
        '
        Me.cmdGetExcelFile.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetExcelFile.Location = New System.Drawing.Point(415, 360)
        Me.cmdGetExcelFile.Name = "cmdGetExcelFile"
        Me.cmdGetExcelFile.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetExcelFile.TabIndex = 3
        Me.cmdGetExcelFile.UseVisualStyleBackColor = True
        '
        'pnlRowSelection
        '
        Me.pnlRowSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRowSelection.Controls.Add(Me.txtFirstRow)
        Me.pnlRowSelection.Controls.Add(Me.chkSkipTitle)
        Me.pnlRowSelection.Controls.Add(Me.pnlTransfer)
        Me.pnlRowSelection.Controls.Add(Me.lblFirstRow)
        Me.pnlRowSelection.Location = New System.Drawing.Point(494, 83)
        Me.pnlRowSelection.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlRowSelection.Name = "pnlRowSelection"
        Me.pnlRowSelection.Padding = New System.Windows.Forms.Padding(13)
        Me.pnlRowSelection.Size = New System.Drawing.Size(391, 438)
        Me.pnlRowSelection.TabIndex = 120
        '
        'frmBOM2Excel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(889, 601)
        Me.Controls.Add(Me.pnlRowSelection)
        Me.Controls.Add(Me.gbHiddenRows)
        Me.Controls.Add(Me.cmdGetOldName)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.txtBOMFilename)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbBillOfMaterial)
        Me.Controls.Add(Me.gbProfiles)
        Me.Controls.Add(Me.btnOpenTemplate)
        Me.Controls.Add(Me.lblOutputFolder)
        Me.Controls.Add(Me.lblInputFile)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.chkNewFile)
        Me.Controls.Add(Me.cmdGetOutputPath)
        Me.Controls.Add(Me.cmdGetExcelFile)
        Me.Controls.Add(Me.txtOutputPath)
        Me.Controls.Add(Me.txtExcelFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(905, 640)
        Me.Name = "frmBOM2Excel"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        CType(Me.txtFirstRow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProfiles.ResumeLayout(False)
        Me.gbBillOfMaterial.ResumeLayout(False)
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.gbHiddenRows.ResumeLayout(False)
        Me.gbHiddenRows.PerformLayout()
        Me.pnlRowSelection.ResumeLayout(False)
        Me.pnlRowSelection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtExcelFile As TextBox
    Friend WithEvents txtOutputPath As TextBox
    Friend WithEvents txtFirstRow As NumericUpDown
    Friend WithEvents cmdGetExcelFile As Button
    Friend WithEvents cmdGetOutputPath As Button
    Friend WithEvents chkNewFile As CheckBox
    Friend WithEvents chkSkipTitle As CheckBox
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents lblInputFile As Label
    Friend WithEvents lblOutputFolder As Label
    Friend WithEvents cmdSaveBOM2Excel As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents lblFirstRow As Label
    Friend WithEvents fbdOutputFolder As FolderBrowserDialog
    Friend WithEvents fbdInputFile As FolderBrowserDialog
    Friend WithEvents ofdInputFile As OpenFileDialog
    Friend WithEvents btnOpenTemplate As Button
    Friend WithEvents cboBOMList As ComboBox
    Friend WithEvents cbProfiles As ComboBox
    Friend WithEvents gbProfiles As GroupBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnDeleteProfile As Button
    Friend WithEvents gbBillOfMaterial As GroupBox
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents txtBOMFilename As TextBox
    Friend WithEvents lblFilename As Label
    Friend WithEvents cmdGetOldName As Button
    Friend WithEvents btnSaveProfile As Button
    Friend WithEvents pnlTransfer As Panel
    Friend WithEvents gbHiddenRows As GroupBox
    Friend WithEvents chkExportHiddenRows As CheckBox
    Friend WithEvents pnlRowSelection As Panel
End Class
