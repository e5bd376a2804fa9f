<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBOMCrypt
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
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.lblManufacturerColumn = New System.Windows.Forms.Label()
        Me.cboManufacturer = New System.Windows.Forms.ComboBox()
        Me.lblAlternativName = New System.Windows.Forms.Label()
        Me.txtALTManufacturer = New System.Windows.Forms.TextBox()
        Me.cboBOMList = New System.Windows.Forms.ComboBox()
        Me.cboOrderNr = New System.Windows.Forms.ComboBox()
        Me.lblOrderNrColumn = New System.Windows.Forms.Label()
        Me.lblBOMName = New System.Windows.Forms.Label()
        Me.cmdDelPartCrypt = New System.Windows.Forms.Button()
        Me.cmdSetPartCrypt = New System.Windows.Forms.Button()
        Me.txtMasterCryptCode = New System.Windows.Forms.TextBox()
        Me.lblMasterCryptcode = New System.Windows.Forms.Label()
        Me.cmdGenerateCode = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lstBOMSelect = New System.Windows.Forms.ListView()
        Me.tglLockMasterCryptCode = New System.Windows.Forms.CheckBox()
        Me.obEmptyCell = New System.Windows.Forms.RadioButton()
        Me.obEncrypt = New System.Windows.Forms.RadioButton()
        Me.txtDescription = New System.Windows.Forms.Label()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1356, 104)
        Me.pnlTopPanel.TabIndex = 70
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(295, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "BOMCrypt"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(16, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(18, 441)
        Me.cmdUncheckAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(150, 50)
        Me.cmdUncheckAll.TabIndex = 72
        Me.cmdUncheckAll.Text = "Alle [   ]"
        Me.cmdUncheckAll.UseVisualStyleBackColor = True
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(180, 441)
        Me.cmdCheckAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(150, 50)
        Me.cmdCheckAll.TabIndex = 73
        Me.cmdCheckAll.Text = "Alle [ x ]"
        Me.cmdCheckAll.UseVisualStyleBackColor = True
        '
        'lblManufacturerColumn
        '
        Me.lblManufacturerColumn.AutoSize = True
        Me.lblManufacturerColumn.Location = New System.Drawing.Point(393, 441)
        Me.lblManufacturerColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManufacturerColumn.Name = "lblManufacturerColumn"
        Me.lblManufacturerColumn.Size = New System.Drawing.Size(132, 20)
        Me.lblManufacturerColumn.TabIndex = 74
        Me.lblManufacturerColumn.Text = "Hersteller-Spalte:"
        '
        'cboManufacturer
        '
        Me.cboManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManufacturer.FormattingEnabled = True
        Me.cboManufacturer.Location = New System.Drawing.Point(398, 465)
        Me.cboManufacturer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboManufacturer.Name = "cboManufacturer"
        Me.cboManufacturer.Size = New System.Drawing.Size(306, 28)
        Me.cboManufacturer.TabIndex = 75
        '
        'lblAlternativName
        '
        Me.lblAlternativName.AutoSize = True
        Me.lblAlternativName.Location = New System.Drawing.Point(393, 513)
        Me.lblAlternativName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlternativName.Name = "lblAlternativName"
        Me.lblAlternativName.Size = New System.Drawing.Size(139, 20)
        Me.lblAlternativName.TabIndex = 76
        Me.lblAlternativName.Text = "Alternativer Name:"
        '
        'txtALTManufacturer
        '
        Me.txtALTManufacturer.Location = New System.Drawing.Point(398, 537)
        Me.txtALTManufacturer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtALTManufacturer.Name = "txtALTManufacturer"
        Me.txtALTManufacturer.Size = New System.Drawing.Size(306, 26)
        Me.txtALTManufacturer.TabIndex = 77
        '
        'cboBOMList
        '
        Me.cboBOMList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBOMList.FormattingEnabled = True
        Me.cboBOMList.Location = New System.Drawing.Point(22, 537)
        Me.cboBOMList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboBOMList.Name = "cboBOMList"
        Me.cboBOMList.Size = New System.Drawing.Size(306, 28)
        Me.cboBOMList.TabIndex = 78
        '
        'cboOrderNr
        '
        Me.cboOrderNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrderNr.FormattingEnabled = True
        Me.cboOrderNr.Location = New System.Drawing.Point(768, 465)
        Me.cboOrderNr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboOrderNr.Name = "cboOrderNr"
        Me.cboOrderNr.Size = New System.Drawing.Size(306, 28)
        Me.cboOrderNr.TabIndex = 79
        '
        'lblOrderNrColumn
        '
        Me.lblOrderNrColumn.AutoSize = True
        Me.lblOrderNrColumn.Location = New System.Drawing.Point(764, 441)
        Me.lblOrderNrColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOrderNrColumn.Name = "lblOrderNrColumn"
        Me.lblOrderNrColumn.Size = New System.Drawing.Size(130, 20)
        Me.lblOrderNrColumn.TabIndex = 80
        Me.lblOrderNrColumn.Text = "Bestellnr.-Spalte:"
        '
        'lblBOMName
        '
        Me.lblBOMName.AutoSize = True
        Me.lblBOMName.Location = New System.Drawing.Point(18, 513)
        Me.lblBOMName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBOMName.Name = "lblBOMName"
        Me.lblBOMName.Size = New System.Drawing.Size(82, 20)
        Me.lblBOMName.TabIndex = 81
        Me.lblBOMName.Text = "Stückliste:"
        '
        'cmdDelPartCrypt
        '
        Me.cmdDelPartCrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelPartCrypt.Location = New System.Drawing.Point(571, 20)
        Me.cmdDelPartCrypt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdDelPartCrypt.Name = "cmdDelPartCrypt"
        Me.cmdDelPartCrypt.Size = New System.Drawing.Size(300, 45)
        Me.cmdDelPartCrypt.TabIndex = 82
        Me.cmdDelPartCrypt.Text = "BOMCrypt-Infos entfernen"
        Me.cmdDelPartCrypt.UseVisualStyleBackColor = True
        '
        'cmdSetPartCrypt
        '
        Me.cmdSetPartCrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSetPartCrypt.Location = New System.Drawing.Point(880, 20)
        Me.cmdSetPartCrypt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSetPartCrypt.Name = "cmdSetPartCrypt"
        Me.cmdSetPartCrypt.Size = New System.Drawing.Size(300, 45)
        Me.cmdSetPartCrypt.TabIndex = 83
        Me.cmdSetPartCrypt.Text = "BOMCrypt-Infos schreiben"
        Me.cmdSetPartCrypt.UseVisualStyleBackColor = True
        '
        'txtMasterCryptCode
        '
        Me.txtMasterCryptCode.Location = New System.Drawing.Point(768, 645)
        Me.txtMasterCryptCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtMasterCryptCode.Name = "txtMasterCryptCode"
        Me.txtMasterCryptCode.Size = New System.Drawing.Size(390, 26)
        Me.txtMasterCryptCode.TabIndex = 84
        '
        'lblMasterCryptcode
        '
        Me.lblMasterCryptcode.AutoSize = True
        Me.lblMasterCryptcode.Location = New System.Drawing.Point(764, 621)
        Me.lblMasterCryptcode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMasterCryptcode.Name = "lblMasterCryptcode"
        Me.lblMasterCryptcode.Size = New System.Drawing.Size(135, 20)
        Me.lblMasterCryptcode.TabIndex = 85
        Me.lblMasterCryptcode.Text = "Master-Cryptcode"
        '
        'cmdGenerateCode
        '
        Me.cmdGenerateCode.Location = New System.Drawing.Point(1226, 645)
        Me.cmdGenerateCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdGenerateCode.Name = "cmdGenerateCode"
        Me.cmdGenerateCode.Size = New System.Drawing.Size(112, 34)
        Me.cmdGenerateCode.TabIndex = 86
        Me.cmdGenerateCode.Text = "Generate"
        Me.cmdGenerateCode.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(1189, 20)
        Me.cmdEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(150, 45)
        Me.cmdEnd.TabIndex = 87
        Me.cmdEnd.Text = "Abbrechen"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lstBOMSelect
        '
        Me.lstBOMSelect.CheckBoxes = True
        Me.lstBOMSelect.HideSelection = False
        Me.lstBOMSelect.Location = New System.Drawing.Point(18, 114)
        Me.lstBOMSelect.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstBOMSelect.Name = "lstBOMSelect"
        Me.lstBOMSelect.Size = New System.Drawing.Size(1318, 316)
        Me.lstBOMSelect.TabIndex = 89
        Me.lstBOMSelect.UseCompatibleStateImageBehavior = False
        Me.lstBOMSelect.View = System.Windows.Forms.View.Details
        '
        'tglLockMasterCryptCode
        '
        Me.tglLockMasterCryptCode.Appearance = System.Windows.Forms.Appearance.Button
        Me.tglLockMasterCryptCode.Image = My.Resources.Resources.Lock
        Me.tglLockMasterCryptCode.Location = New System.Drawing.Point(1168, 645)
        Me.tglLockMasterCryptCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tglLockMasterCryptCode.Name = "tglLockMasterCryptCode"
        Me.tglLockMasterCryptCode.Size = New System.Drawing.Size(48, 34)
        Me.tglLockMasterCryptCode.TabIndex = 88
        Me.tglLockMasterCryptCode.UseVisualStyleBackColor = True
        '
        'obEmptyCell
        '
        Me.obEmptyCell.AutoSize = True
        Me.obEmptyCell.Location = New System.Drawing.Point(768, 537)
        Me.obEmptyCell.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obEmptyCell.Name = "obEmptyCell"
        Me.obEmptyCell.Size = New System.Drawing.Size(144, 24)
        Me.obEmptyCell.TabIndex = 91
        Me.obEmptyCell.Text = "Eintrag löschen"
        Me.obEmptyCell.UseVisualStyleBackColor = True
        '
        'obEncrypt
        '
        Me.obEncrypt.AutoSize = True
        Me.obEncrypt.Checked = True
        Me.obEncrypt.Location = New System.Drawing.Point(768, 576)
        Me.obEncrypt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obEncrypt.Name = "obEncrypt"
        Me.obEncrypt.Size = New System.Drawing.Size(184, 24)
        Me.obEncrypt.TabIndex = 92
        Me.obEncrypt.TabStop = True
        Me.obEncrypt.Text = "Eintrag verschlüsseln"
        Me.obEncrypt.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.AutoSize = True
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(18, 636)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(513, 32)
        Me.txtDescription.TabIndex = 93
        Me.txtDescription.Text = "Die original Spalten bleiben erhalten"
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdSetPartCrypt)
        Me.pnlBottomFrame.Controls.Add(Me.cmdDelPartCrypt)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 712)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1356, 82)
        Me.pnlBottomFrame.TabIndex = 94
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(18, 20)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 88
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmBOMCrypt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1356, 794)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.obEncrypt)
        Me.Controls.Add(Me.obEmptyCell)
        Me.Controls.Add(Me.txtALTManufacturer)
        Me.Controls.Add(Me.txtMasterCryptCode)
        Me.Controls.Add(Me.cboBOMList)
        Me.Controls.Add(Me.cboOrderNr)
        Me.Controls.Add(Me.cboManufacturer)
        Me.Controls.Add(Me.lstBOMSelect)
        Me.Controls.Add(Me.tglLockMasterCryptCode)
        Me.Controls.Add(Me.cmdGenerateCode)
        Me.Controls.Add(Me.lblMasterCryptcode)
        Me.Controls.Add(Me.lblBOMName)
        Me.Controls.Add(Me.lblOrderNrColumn)
        Me.Controls.Add(Me.lblAlternativName)
        Me.Controls.Add(Me.lblManufacturerColumn)
        Me.Controls.Add(Me.cmdCheckAll)
        Me.Controls.Add(Me.cmdUncheckAll)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmBOMCrypt"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents cmdUncheckAll As Button
    Friend WithEvents cmdCheckAll As Button
    Friend WithEvents lblManufacturerColumn As Label
    Friend WithEvents cboManufacturer As ComboBox
    Friend WithEvents lblAlternativName As Label
    Friend WithEvents txtALTManufacturer As TextBox
    Friend WithEvents cboBOMList As ComboBox
    Friend WithEvents cboOrderNr As ComboBox
    Friend WithEvents lblOrderNrColumn As Label
    Friend WithEvents lblBOMName As Label
    Friend WithEvents cmdDelPartCrypt As Button
    Friend WithEvents cmdSetPartCrypt As Button
    Friend WithEvents txtMasterCryptCode As TextBox
    Friend WithEvents lblMasterCryptcode As Label
    Friend WithEvents cmdGenerateCode As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents tglLockMasterCryptCode As CheckBox
    Friend WithEvents lstBOMSelect As ListView
    Friend WithEvents obEmptyCell As RadioButton
    Friend WithEvents obEncrypt As RadioButton
    Friend WithEvents txtDescription As Label
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
