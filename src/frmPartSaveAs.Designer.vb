<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartSaveAs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartSaveAs))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.IgesCheck = New System.Windows.Forms.CheckBox()
        Me.StepCheck203 = New System.Windows.Forms.CheckBox()
        Me.StepCheck214 = New System.Windows.Forms.CheckBox()
        Me.X_BCheck = New System.Windows.Forms.CheckBox()
        Me.X_TCheck = New System.Windows.Forms.CheckBox()
        Me.SatCheck = New System.Windows.Forms.CheckBox()
        Me.StlCheck = New System.Windows.Forms.CheckBox()
        Me.cmdSaveFiles = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lblSavePath = New System.Windows.Forms.Label()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.lstConfigNames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gbFormats = New System.Windows.Forms.GroupBox()
        Me.DDPdfCheck = New System.Windows.Forms.CheckBox()
        Me.EprtCheck = New System.Windows.Forms.CheckBox()
        Me.SldprtCheck = New System.Windows.Forms.CheckBox()
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.btnCurrentConf = New System.Windows.Forms.Button()
        Me.chkFormatFolders = New System.Windows.Forms.CheckBox()
        Me.gbPreview = New System.Windows.Forms.GroupBox()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.chkFilenameONLY = New System.Windows.Forms.CheckBox()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.cmdGetOldName = New System.Windows.Forms.Button()
        Me.cmdGetPath = New System.Windows.Forms.Button()
        Me.cmdGetOldPath = New System.Windows.Forms.Button()
        Me.gbFilenameFromProps = New System.Windows.Forms.GroupBox()
        Me.txtFilenameFromProps = New System.Windows.Forms.TextBox()
        Me.chkFilenameFromProps = New System.Windows.Forms.CheckBox()
        Me.chkManualPath = New System.Windows.Forms.CheckBox()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormats.SuspendLayout()
        Me.gbPreview.SuspendLayout()
        Me.pnlBottomFrame.SuspendLayout()
        Me.gbFilenameFromProps.SuspendLayout()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1310, 104)
        Me.pnlTopPanel.TabIndex = 20
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(332, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartSaveAs"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_12801
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(435, 161)
        Me.txtFolderPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(604, 26)
        Me.txtFolderPath.TabIndex = 21
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(435, 252)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(604, 26)
        Me.txtFileName.TabIndex = 22
        '
        'IgesCheck
        '
        Me.IgesCheck.AutoSize = True
        Me.IgesCheck.Location = New System.Drawing.Point(26, 45)
        Me.IgesCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.IgesCheck.Name = "IgesCheck"
        Me.IgesCheck.Size = New System.Drawing.Size(79, 24)
        Me.IgesCheck.TabIndex = 23
        Me.IgesCheck.Text = ".IGES"
        Me.IgesCheck.UseVisualStyleBackColor = True
        '
        'StepCheck203
        '
        Me.StepCheck203.AutoSize = True
        Me.StepCheck203.Location = New System.Drawing.Point(26, 80)
        Me.StepCheck203.Margin = New System.Windows.Forms.Padding(4)
        Me.StepCheck203.Name = "StepCheck203"
        Me.StepCheck203.Size = New System.Drawing.Size(142, 24)
        Me.StepCheck203.TabIndex = 24
        Me.StepCheck203.Text = ".STEP (AP203)"
        Me.StepCheck203.UseVisualStyleBackColor = True
        '
        'StepCheck214
        '
        Me.StepCheck214.AutoSize = True
        Me.StepCheck214.Location = New System.Drawing.Point(26, 114)
        Me.StepCheck214.Margin = New System.Windows.Forms.Padding(4)
        Me.StepCheck214.Name = "StepCheck214"
        Me.StepCheck214.Size = New System.Drawing.Size(142, 24)
        Me.StepCheck214.TabIndex = 25
        Me.StepCheck214.Text = ".STEP (AP214)"
        Me.StepCheck214.UseVisualStyleBackColor = True
        '
        'X_BCheck
        '
        Me.X_BCheck.AutoSize = True
        Me.X_BCheck.Location = New System.Drawing.Point(26, 148)
        Me.X_BCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.X_BCheck.Name = "X_BCheck"
        Me.X_BCheck.Size = New System.Drawing.Size(128, 24)
        Me.X_BCheck.TabIndex = 26
        Me.X_BCheck.Text = ".X_B (Binary)"
        Me.X_BCheck.UseVisualStyleBackColor = True
        '
        'X_TCheck
        '
        Me.X_TCheck.AutoSize = True
        Me.X_TCheck.Location = New System.Drawing.Point(375, 45)
        Me.X_TCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.X_TCheck.Name = "X_TCheck"
        Me.X_TCheck.Size = New System.Drawing.Size(112, 24)
        Me.X_TCheck.TabIndex = 27
        Me.X_TCheck.Text = ".X_T (Text)"
        Me.X_TCheck.UseVisualStyleBackColor = True
        '
        'SatCheck
        '
        Me.SatCheck.AutoSize = True
        Me.SatCheck.Location = New System.Drawing.Point(375, 80)
        Me.SatCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.SatCheck.Name = "SatCheck"
        Me.SatCheck.Size = New System.Drawing.Size(70, 24)
        Me.SatCheck.TabIndex = 28
        Me.SatCheck.Text = ".SAT"
        Me.SatCheck.UseVisualStyleBackColor = True
        '
        'StlCheck
        '
        Me.StlCheck.AutoSize = True
        Me.StlCheck.Location = New System.Drawing.Point(375, 114)
        Me.StlCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.StlCheck.Name = "StlCheck"
        Me.StlCheck.Size = New System.Drawing.Size(68, 24)
        Me.StlCheck.TabIndex = 29
        Me.StlCheck.Text = ".STL"
        Me.StlCheck.UseVisualStyleBackColor = True
        '
        'cmdSaveFiles
        '
        Me.cmdSaveFiles.Location = New System.Drawing.Point(836, 20)
        Me.cmdSaveFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveFiles.Name = "cmdSaveFiles"
        Me.cmdSaveFiles.Size = New System.Drawing.Size(300, 45)
        Me.cmdSaveFiles.TabIndex = 33
        Me.cmdSaveFiles.Text = "Dateien speichern"
        Me.cmdSaveFiles.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(1144, 20)
        Me.cmdEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(150, 45)
        Me.cmdEnd.TabIndex = 34
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lblSavePath
        '
        Me.lblSavePath.AutoSize = True
        Me.lblSavePath.Location = New System.Drawing.Point(435, 133)
        Me.lblSavePath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSavePath.Name = "lblSavePath"
        Me.lblSavePath.Size = New System.Drawing.Size(91, 20)
        Me.lblSavePath.TabIndex = 35
        Me.lblSavePath.Text = "Speicherort"
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(435, 225)
        Me.lblFilename.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(87, 20)
        Me.lblFilename.TabIndex = 36
        Me.lblFilename.Text = "Dateiname"
        '
        'lstConfigNames
        '
        Me.lstConfigNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstConfigNames.CheckBoxes = True
        Me.lstConfigNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstConfigNames.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstConfigNames.FullRowSelect = True
        Me.lstConfigNames.HideSelection = False
        Me.lstConfigNames.Location = New System.Drawing.Point(18, 130)
        Me.lstConfigNames.Margin = New System.Windows.Forms.Padding(4)
        Me.lstConfigNames.Name = "lstConfigNames"
        Me.lstConfigNames.Size = New System.Drawing.Size(382, 482)
        Me.lstConfigNames.TabIndex = 37
        Me.lstConfigNames.UseCompatibleStateImageBehavior = False
        Me.lstConfigNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Konfigurationen"
        Me.ColumnHeader1.Width = 255
        '
        'gbFormats
        '
        Me.gbFormats.Controls.Add(Me.DDPdfCheck)
        Me.gbFormats.Controls.Add(Me.EprtCheck)
        Me.gbFormats.Controls.Add(Me.SldprtCheck)
        Me.gbFormats.Controls.Add(Me.IgesCheck)
        Me.gbFormats.Controls.Add(Me.StepCheck203)
        Me.gbFormats.Controls.Add(Me.StepCheck214)
        Me.gbFormats.Controls.Add(Me.X_BCheck)
        Me.gbFormats.Controls.Add(Me.X_TCheck)
        Me.gbFormats.Controls.Add(Me.SatCheck)
        Me.gbFormats.Controls.Add(Me.StlCheck)
        Me.gbFormats.Location = New System.Drawing.Point(435, 512)
        Me.gbFormats.Margin = New System.Windows.Forms.Padding(4)
        Me.gbFormats.Name = "gbFormats"
        Me.gbFormats.Padding = New System.Windows.Forms.Padding(4)
        Me.gbFormats.Size = New System.Drawing.Size(844, 210)
        Me.gbFormats.TabIndex = 38
        Me.gbFormats.TabStop = False
        Me.gbFormats.Text = "Formate"
        '
        'DDPdfCheck
        '
        Me.DDPdfCheck.AutoSize = True
        Me.DDPdfCheck.Location = New System.Drawing.Point(647, 77)
        Me.DDPdfCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.DDPdfCheck.Name = "DDPdfCheck"
        Me.DDPdfCheck.Size = New System.Drawing.Size(92, 24)
        Me.DDPdfCheck.TabIndex = 32
        Me.DDPdfCheck.Text = "3D.PDF"
        Me.DDPdfCheck.UseVisualStyleBackColor = True
        '
        'EprtCheck
        '
        Me.EprtCheck.AutoSize = True
        Me.EprtCheck.Location = New System.Drawing.Point(647, 45)
        Me.EprtCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.EprtCheck.Name = "EprtCheck"
        Me.EprtCheck.Size = New System.Drawing.Size(81, 24)
        Me.EprtCheck.TabIndex = 31
        Me.EprtCheck.Text = ".EPRT"
        Me.EprtCheck.UseVisualStyleBackColor = True
        '
        'SldprtCheck
        '
        Me.SldprtCheck.AutoSize = True
        Me.SldprtCheck.Location = New System.Drawing.Point(375, 148)
        Me.SldprtCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.SldprtCheck.Name = "SldprtCheck"
        Me.SldprtCheck.Size = New System.Drawing.Size(102, 24)
        Me.SldprtCheck.TabIndex = 30
        Me.SldprtCheck.Text = ".SLDPRT"
        Me.SldprtCheck.UseVisualStyleBackColor = True
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(210, 622)
        Me.cmdUncheckAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(188, 45)
        Me.cmdUncheckAll.TabIndex = 53
        Me.cmdUncheckAll.Text = "Alle [  ]"
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(15, 622)
        Me.cmdCheckAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(188, 45)
        Me.cmdCheckAll.TabIndex = 52
        Me.cmdCheckAll.Text = "Alle [x]"
        '
        'btnCurrentConf
        '
        Me.btnCurrentConf.Location = New System.Drawing.Point(15, 676)
        Me.btnCurrentConf.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCurrentConf.Name = "btnCurrentConf"
        Me.btnCurrentConf.Size = New System.Drawing.Size(382, 45)
        Me.btnCurrentConf.TabIndex = 54
        Me.btnCurrentConf.Text = "Nur aktuelle Konfiguration"
        Me.btnCurrentConf.UseVisualStyleBackColor = True
        '
        'chkFormatFolders
        '
        Me.chkFormatFolders.AutoSize = True
        Me.chkFormatFolders.Location = New System.Drawing.Point(574, 32)
        Me.chkFormatFolders.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFormatFolders.Name = "chkFormatFolders"
        Me.chkFormatFolders.Size = New System.Drawing.Size(210, 24)
        Me.chkFormatFolders.TabIndex = 117
        Me.chkFormatFolders.Text = "Formate in Unterordnern"
        Me.chkFormatFolders.UseVisualStyleBackColor = True
        '
        'gbPreview
        '
        Me.gbPreview.Controls.Add(Me.lblPreview)
        Me.gbPreview.Location = New System.Drawing.Point(435, 291)
        Me.gbPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Padding = New System.Windows.Forms.Padding(4)
        Me.gbPreview.Size = New System.Drawing.Size(606, 70)
        Me.gbPreview.TabIndex = 118
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "Vorschau"
        '
        'lblPreview
        '
        Me.lblPreview.AutoSize = True
        Me.lblPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.Location = New System.Drawing.Point(22, 28)
        Me.lblPreview.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(379, 25)
        Me.lblPreview.TabIndex = 0
        Me.lblPreview.Text = "<Dateiname> - <Konfigurationsname>"
        '
        'chkFilenameONLY
        '
        Me.chkFilenameONLY.AutoSize = True
        Me.chkFilenameONLY.Location = New System.Drawing.Point(1052, 316)
        Me.chkFilenameONLY.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFilenameONLY.Name = "chkFilenameONLY"
        Me.chkFilenameONLY.Size = New System.Drawing.Size(142, 24)
        Me.chkFilenameONLY.TabIndex = 119
        Me.chkFilenameONLY.Text = "Nur Dateiname"
        Me.chkFilenameONLY.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdSaveFiles)
        Me.pnlBottomFrame.Controls.Add(Me.chkFormatFolders)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 737)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1310, 82)
        Me.pnlBottomFrame.TabIndex = 120
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(18, 20)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 35
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'cmdGetOldName
        '
        Me.cmdGetOldName.Image = CType(resources.GetObject("cmdGetOldName.Image"), System.Drawing.Image)
        Me.cmdGetOldName.Location = New System.Drawing.Point(1050, 248)
        Me.cmdGetOldName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetOldName.Name = "cmdGetOldName"
        Me.cmdGetOldName.Size = New System.Drawing.Size(112, 36)
        Me.cmdGetOldName.TabIndex = 32
        Me.cmdGetOldName.UseVisualStyleBackColor = True
        '
        'cmdGetPath
        '
        Me.cmdGetPath.Image = My.Resources.Resources.Folder_16x16
        Me.cmdGetPath.Location = New System.Drawing.Point(1172, 161)
        Me.cmdGetPath.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetPath.Name = "cmdGetPath"
        Me.cmdGetPath.Size = New System.Drawing.Size(112, 36)
        Me.cmdGetPath.TabIndex = 31
        Me.cmdGetPath.UseVisualStyleBackColor = True
        '
        'cmdGetOldPath
        '
        Me.cmdGetOldPath.Image = CType(resources.GetObject("cmdGetOldPath.Image"), System.Drawing.Image)
        Me.cmdGetOldPath.Location = New System.Drawing.Point(1050, 161)
        Me.cmdGetOldPath.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetOldPath.Name = "cmdGetOldPath"
        Me.cmdGetOldPath.Size = New System.Drawing.Size(112, 36)
        Me.cmdGetOldPath.TabIndex = 30
        Me.cmdGetOldPath.UseVisualStyleBackColor = True
        '
        'gbFilenameFromProps
        '
        Me.gbFilenameFromProps.Controls.Add(Me.txtFilenameFromProps)
        Me.gbFilenameFromProps.Controls.Add(Me.chkFilenameFromProps)
        Me.gbFilenameFromProps.Location = New System.Drawing.Point(435, 370)
        Me.gbFilenameFromProps.Margin = New System.Windows.Forms.Padding(4)
        Me.gbFilenameFromProps.Name = "gbFilenameFromProps"
        Me.gbFilenameFromProps.Padding = New System.Windows.Forms.Padding(4)
        Me.gbFilenameFromProps.Size = New System.Drawing.Size(844, 132)
        Me.gbFilenameFromProps.TabIndex = 121
        Me.gbFilenameFromProps.TabStop = False
        Me.gbFilenameFromProps.Text = "Dateinamen aus Eigenschaften erstellen"
        '
        'txtFilenameFromProps
        '
        Me.txtFilenameFromProps.Enabled = False
        Me.txtFilenameFromProps.Location = New System.Drawing.Point(27, 66)
        Me.txtFilenameFromProps.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFilenameFromProps.Name = "txtFilenameFromProps"
        Me.txtFilenameFromProps.Size = New System.Drawing.Size(788, 26)
        Me.txtFilenameFromProps.TabIndex = 1
        '
        'chkFilenameFromProps
        '
        Me.chkFilenameFromProps.AutoSize = True
        Me.chkFilenameFromProps.Location = New System.Drawing.Point(26, 30)
        Me.chkFilenameFromProps.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFilenameFromProps.Name = "chkFilenameFromProps"
        Me.chkFilenameFromProps.Size = New System.Drawing.Size(267, 24)
        Me.chkFilenameFromProps.TabIndex = 0
        Me.chkFilenameFromProps.Text = "Name aus Eigenschaft aktivieren"
        Me.chkFilenameFromProps.UseVisualStyleBackColor = True
        '
        'chkManualPath
        '
        Me.chkManualPath.AutoSize = True
        Me.chkManualPath.Location = New System.Drawing.Point(439, 195)
        Me.chkManualPath.Margin = New System.Windows.Forms.Padding(4)
        Me.chkManualPath.Name = "chkManualPath"
        Me.chkManualPath.Size = New System.Drawing.Size(193, 24)
        Me.chkManualPath.TabIndex = 122
        Me.chkManualPath.Text = "Manuelle Pfadeingabe"
        Me.chkManualPath.UseVisualStyleBackColor = True
        '
        'frmPartSaveAs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1310, 819)
        Me.Controls.Add(Me.chkManualPath)
        Me.Controls.Add(Me.gbFilenameFromProps)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.chkFilenameONLY)
        Me.Controls.Add(Me.gbPreview)
        Me.Controls.Add(Me.btnCurrentConf)
        Me.Controls.Add(Me.cmdUncheckAll)
        Me.Controls.Add(Me.cmdCheckAll)
        Me.Controls.Add(Me.gbFormats)
        Me.Controls.Add(Me.lstConfigNames)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.lblSavePath)
        Me.Controls.Add(Me.cmdGetOldName)
        Me.Controls.Add(Me.cmdGetPath)
        Me.Controls.Add(Me.cmdGetOldPath)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmPartSaveAs"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormats.ResumeLayout(False)
        Me.gbFormats.PerformLayout()
        Me.gbPreview.ResumeLayout(False)
        Me.gbPreview.PerformLayout()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.pnlBottomFrame.PerformLayout()
        Me.gbFilenameFromProps.ResumeLayout(False)
        Me.gbFilenameFromProps.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents IgesCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StepCheck203 As System.Windows.Forms.CheckBox
    Friend WithEvents StepCheck214 As System.Windows.Forms.CheckBox
    Friend WithEvents X_BCheck As System.Windows.Forms.CheckBox
    Friend WithEvents X_TCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StlCheck As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGetOldPath As System.Windows.Forms.Button
    Friend WithEvents cmdGetPath As System.Windows.Forms.Button
    Friend WithEvents cmdGetOldName As System.Windows.Forms.Button
    Friend WithEvents cmdSaveFiles As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents lblSavePath As System.Windows.Forms.Label
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lstConfigNames As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbFormats As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUncheckAll As System.Windows.Forms.Button
    Friend WithEvents cmdCheckAll As System.Windows.Forms.Button
    Friend WithEvents btnCurrentConf As System.Windows.Forms.Button
    Friend WithEvents chkFormatFolders As System.Windows.Forms.CheckBox
    Friend WithEvents gbPreview As System.Windows.Forms.GroupBox
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents chkFilenameONLY As System.Windows.Forms.CheckBox
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
    Friend WithEvents gbFilenameFromProps As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilenameFromProps As System.Windows.Forms.TextBox
    Friend WithEvents chkFilenameFromProps As System.Windows.Forms.CheckBox
    Friend WithEvents SldprtCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chkManualPath As System.Windows.Forms.CheckBox
    Friend WithEvents EprtCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DDPdfCheck As System.Windows.Forms.CheckBox
End Class
