<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDRWSaveAs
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDRWSaveAs))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.lstSheetnames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.lblViewStatus = New System.Windows.Forms.Label()
        Me.cmdSetup = New System.Windows.Forms.Button()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.cmdGetPath = New System.Windows.Forms.Button()
        Me.chkPrefix = New System.Windows.Forms.CheckBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.chkSuffix = New System.Windows.Forms.CheckBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.lblPreviewText = New System.Windows.Forms.Label()
        Me.chkDXF = New System.Windows.Forms.CheckBox()
        Me.chkDWG = New System.Windows.Forms.CheckBox()
        Me.chkPDF = New System.Windows.Forms.CheckBox()
        Me.chkTIF = New System.Windows.Forms.CheckBox()
        Me.chkPSD = New System.Windows.Forms.CheckBox()
        Me.chkJPG = New System.Windows.Forms.CheckBox()
        Me.chkPNG = New System.Windows.Forms.CheckBox()
        Me.cboDXFVersion = New System.Windows.Forms.ComboBox()
        Me.cboDWGVersion = New System.Windows.Forms.ComboBox()
        Me.obDXFAutoCADFont = New System.Windows.Forms.RadioButton()
        Me.obDXFTrueTypeFont = New System.Windows.Forms.RadioButton()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.obDWGTrueTypeFont = New System.Windows.Forms.RadioButton()
        Me.obDWGAutoCADFont = New System.Windows.Forms.RadioButton()
        Me.obDXFAutoCADLineStyle = New System.Windows.Forms.RadioButton()
        Me.obDXFSolidworksLineStyle = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.obDWGAutoCADLineStyle = New System.Windows.Forms.RadioButton()
        Me.obDWGSolidworksLineStyle = New System.Windows.Forms.RadioButton()
        Me.obDXFSpline = New System.Windows.Forms.RadioButton()
        Me.obDXFPolylines = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.obDWGSpline = New System.Windows.Forms.RadioButton()
        Me.obDWGPolylines = New System.Windows.Forms.RadioButton()
        Me.obPDFSW = New System.Windows.Forms.RadioButton()
        Me.obPDFFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.obTIFSW = New System.Windows.Forms.RadioButton()
        Me.obTIFFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.obPSDSW = New System.Windows.Forms.RadioButton()
        Me.obPSDFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.obJPGSW = New System.Windows.Forms.RadioButton()
        Me.obJPGFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.obPNGSW = New System.Windows.Forms.RadioButton()
        Me.obPNGFarbe = New System.Windows.Forms.RadioButton()
        Me.cmdAllSW = New System.Windows.Forms.Button()
        Me.cmdAllFarb = New System.Windows.Forms.Button()
        Me.cboPDFdpi = New System.Windows.Forms.ComboBox()
        Me.cboTIFdpi = New System.Windows.Forms.ComboBox()
        Me.cboPSDdpi = New System.Windows.Forms.ComboBox()
        Me.cboJPGdpi = New System.Windows.Forms.ComboBox()
        Me.cboPNGdpi = New System.Windows.Forms.ComboBox()
        Me.cboTIFCompress = New System.Windows.Forms.ComboBox()
        Me.txtJPGCompression = New System.Windows.Forms.NumericUpDown()
        Me.chkFormatFolders = New System.Windows.Forms.CheckBox()
        Me.cmdSaveFiles = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.bgwSaveFiles = New System.ComponentModel.BackgroundWorker()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblFontType = New System.Windows.Forms.Label()
        Me.lblLineType = New System.Windows.Forms.Label()
        Me.lblSplineExportOption = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.chkManualPath = New System.Windows.Forms.CheckBox()
        Me.btnCurrentSheet = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.txtJPGCompression, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1105, 87)
        Me.pnlTopPanel.TabIndex = 68
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(81, 19)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(373, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "DrawingSaveAs"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 61)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'lstSheetnames
        '
        Me.lstSheetnames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstSheetnames.CheckBoxes = True
        Me.lstSheetnames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstSheetnames.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstSheetnames.FullRowSelect = True
        Me.lstSheetnames.HideSelection = False
        Me.lstSheetnames.Location = New System.Drawing.Point(15, 119)
        Me.lstSheetnames.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstSheetnames.Name = "lstSheetnames"
        Me.lstSheetnames.Size = New System.Drawing.Size(293, 451)
        Me.lstSheetnames.TabIndex = 69
        Me.lstSheetnames.UseCompatibleStateImageBehavior = False
        Me.lstSheetnames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Blattnamen"
        Me.ColumnHeader1.Width = 235
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(165, 579)
        Me.cmdUncheckAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(144, 39)
        Me.cmdUncheckAll.TabIndex = 71
        Me.cmdUncheckAll.Text = "Alle [  ]"
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(15, 579)
        Me.cmdCheckAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(144, 39)
        Me.cmdCheckAll.TabIndex = 70
        Me.cmdCheckAll.Text = "Alle [x]"
        '
        'lblViewStatus
        '
        Me.lblViewStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblViewStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewStatus.Location = New System.Drawing.Point(328, 119)
        Me.lblViewStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblViewStatus.Name = "lblViewStatus"
        Me.lblViewStatus.Size = New System.Drawing.Size(624, 38)
        Me.lblViewStatus.TabIndex = 72
        Me.lblViewStatus.Text = "DrawingSaveAs ist für die Nutzung bereit"
        Me.lblViewStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSetup
        '
        Me.cmdSetup.Location = New System.Drawing.Point(965, 119)
        Me.cmdSetup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(125, 39)
        Me.cmdSetup.TabIndex = 73
        Me.cmdSetup.Text = "Einrichten"
        Me.cmdSetup.UseVisualStyleBackColor = True
        '
        'txtFolderPath
        '
        Me.txtFolderPath.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolderPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderPath.Location = New System.Drawing.Point(328, 170)
        Me.txtFolderPath.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(624, 26)
        Me.txtFolderPath.TabIndex = 74
        '
        'cmdGetPath
        '
        Me.cmdGetPath.Image = CType(resources.GetObject("cmdGetPath.Image"), System.Drawing.Image)
        Me.cmdGetPath.Location = New System.Drawing.Point(965, 168)
        Me.cmdGetPath.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdGetPath.Name = "cmdGetPath"
        Me.cmdGetPath.Size = New System.Drawing.Size(125, 31)
        Me.cmdGetPath.TabIndex = 75
        Me.cmdGetPath.UseVisualStyleBackColor = True
        '
        'chkPrefix
        '
        Me.chkPrefix.AutoSize = True
        Me.chkPrefix.Location = New System.Drawing.Point(328, 232)
        Me.chkPrefix.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkPrefix.Name = "chkPrefix"
        Me.chkPrefix.Size = New System.Drawing.Size(65, 21)
        Me.chkPrefix.TabIndex = 76
        Me.chkPrefix.Text = "Prefix"
        Me.chkPrefix.UseVisualStyleBackColor = True
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(400, 229)
        Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(224, 22)
        Me.txtPrefix.TabIndex = 77
        '
        'chkSuffix
        '
        Me.chkSuffix.AutoSize = True
        Me.chkSuffix.Location = New System.Drawing.Point(655, 232)
        Me.chkSuffix.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSuffix.Name = "chkSuffix"
        Me.chkSuffix.Size = New System.Drawing.Size(64, 21)
        Me.chkSuffix.TabIndex = 78
        Me.chkSuffix.Text = "Suffix"
        Me.chkSuffix.UseVisualStyleBackColor = True
        '
        'txtSuffix
        '
        Me.txtSuffix.Location = New System.Drawing.Point(728, 230)
        Me.txtSuffix.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(224, 22)
        Me.txtSuffix.TabIndex = 79
        '
        'lblPreview
        '
        Me.lblPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPreview.Location = New System.Drawing.Point(400, 270)
        Me.lblPreview.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(552, 40)
        Me.lblPreview.TabIndex = 80
        Me.lblPreview.Text = "Beispiel"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPreviewText
        '
        Me.lblPreviewText.AutoSize = True
        Me.lblPreviewText.Location = New System.Drawing.Point(322, 281)
        Me.lblPreviewText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreviewText.Name = "lblPreviewText"
        Me.lblPreviewText.Size = New System.Drawing.Size(68, 17)
        Me.lblPreviewText.TabIndex = 81
        Me.lblPreviewText.Text = "Vorschau"
        '
        'chkDXF
        '
        Me.chkDXF.AutoSize = True
        Me.chkDXF.Location = New System.Drawing.Point(328, 345)
        Me.chkDXF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkDXF.Name = "chkDXF"
        Me.chkDXF.Size = New System.Drawing.Size(57, 21)
        Me.chkDXF.TabIndex = 82
        Me.chkDXF.Text = "DXF"
        Me.chkDXF.UseVisualStyleBackColor = True
        '
        'chkDWG
        '
        Me.chkDWG.AutoSize = True
        Me.chkDWG.Location = New System.Drawing.Point(328, 382)
        Me.chkDWG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkDWG.Name = "chkDWG"
        Me.chkDWG.Size = New System.Drawing.Size(64, 21)
        Me.chkDWG.TabIndex = 83
        Me.chkDWG.Text = "DWG"
        Me.chkDWG.UseVisualStyleBackColor = True
        '
        'chkPDF
        '
        Me.chkPDF.AutoSize = True
        Me.chkPDF.Location = New System.Drawing.Point(328, 425)
        Me.chkPDF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkPDF.Name = "chkPDF"
        Me.chkPDF.Size = New System.Drawing.Size(57, 21)
        Me.chkPDF.TabIndex = 84
        Me.chkPDF.Text = "PDF"
        Me.chkPDF.UseVisualStyleBackColor = True
        '
        'chkTIF
        '
        Me.chkTIF.AutoSize = True
        Me.chkTIF.Location = New System.Drawing.Point(328, 459)
        Me.chkTIF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkTIF.Name = "chkTIF"
        Me.chkTIF.Size = New System.Drawing.Size(50, 21)
        Me.chkTIF.TabIndex = 85
        Me.chkTIF.Text = "TIF"
        Me.chkTIF.UseVisualStyleBackColor = True
        '
        'chkPSD
        '
        Me.chkPSD.AutoSize = True
        Me.chkPSD.Location = New System.Drawing.Point(328, 495)
        Me.chkPSD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkPSD.Name = "chkPSD"
        Me.chkPSD.Size = New System.Drawing.Size(58, 21)
        Me.chkPSD.TabIndex = 86
        Me.chkPSD.Text = "PSD"
        Me.chkPSD.UseVisualStyleBackColor = True
        '
        'chkJPG
        '
        Me.chkJPG.AutoSize = True
        Me.chkJPG.Location = New System.Drawing.Point(328, 528)
        Me.chkJPG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkJPG.Name = "chkJPG"
        Me.chkJPG.Size = New System.Drawing.Size(57, 21)
        Me.chkJPG.TabIndex = 87
        Me.chkJPG.Text = "JPG"
        Me.chkJPG.UseVisualStyleBackColor = True
        '
        'chkPNG
        '
        Me.chkPNG.AutoSize = True
        Me.chkPNG.Location = New System.Drawing.Point(328, 561)
        Me.chkPNG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkPNG.Name = "chkPNG"
        Me.chkPNG.Size = New System.Drawing.Size(60, 21)
        Me.chkPNG.TabIndex = 88
        Me.chkPNG.Text = "PNG"
        Me.chkPNG.UseVisualStyleBackColor = True
        '
        'cboDXFVersion
        '
        Me.cboDXFVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDXFVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDXFVersion.FormattingEnabled = True
        Me.cboDXFVersion.Location = New System.Drawing.Point(400, 342)
        Me.cboDXFVersion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboDXFVersion.Name = "cboDXFVersion"
        Me.cboDXFVersion.Size = New System.Drawing.Size(150, 25)
        Me.cboDXFVersion.TabIndex = 89
        '
        'cboDWGVersion
        '
        Me.cboDWGVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDWGVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDWGVersion.FormattingEnabled = True
        Me.cboDWGVersion.Location = New System.Drawing.Point(400, 379)
        Me.cboDWGVersion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboDWGVersion.Name = "cboDWGVersion"
        Me.cboDWGVersion.Size = New System.Drawing.Size(150, 25)
        Me.cboDWGVersion.TabIndex = 90
        '
        'obDXFAutoCADFont
        '
        Me.obDXFAutoCADFont.AutoSize = True
        Me.obDXFAutoCADFont.Location = New System.Drawing.Point(8, 4)
        Me.obDXFAutoCADFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDXFAutoCADFont.Name = "obDXFAutoCADFont"
        Me.obDXFAutoCADFont.Size = New System.Drawing.Size(47, 21)
        Me.obDXFAutoCADFont.TabIndex = 0
        Me.obDXFAutoCADFont.TabStop = True
        Me.obDXFAutoCADFont.Tag = ""
        Me.obDXFAutoCADFont.Text = "AC"
        Me.ToolTip1.SetToolTip(Me.obDXFAutoCADFont, "AutoCAD")
        Me.obDXFAutoCADFont.UseVisualStyleBackColor = True
        '
        'obDXFTrueTypeFont
        '
        Me.obDXFTrueTypeFont.AutoSize = True
        Me.obDXFTrueTypeFont.Location = New System.Drawing.Point(64, 4)
        Me.obDXFTrueTypeFont.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.obDXFTrueTypeFont.Name = "obDXFTrueTypeFont"
        Me.obDXFTrueTypeFont.Size = New System.Drawing.Size(47, 21)
        Me.obDXFTrueTypeFont.TabIndex = 1
        Me.obDXFTrueTypeFont.TabStop = True
        Me.obDXFTrueTypeFont.Text = "TT"
        Me.ToolTip1.SetToolTip(Me.obDXFTrueTypeFont, "TrueType")
        Me.obDXFTrueTypeFont.UseVisualStyleBackColor = True
        '
        'Panel
        '
        Me.Panel.AutoSize = True
        Me.Panel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel.Controls.Add(Me.obDXFTrueTypeFont)
        Me.Panel.Controls.Add(Me.obDXFAutoCADFont)
        Me.Panel.Location = New System.Drawing.Point(559, 342)
        Me.Panel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(115, 29)
        Me.Panel.TabIndex = 92
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.obDWGTrueTypeFont)
        Me.Panel1.Controls.Add(Me.obDWGAutoCADFont)
        Me.Panel1.Location = New System.Drawing.Point(559, 379)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(115, 29)
        Me.Panel1.TabIndex = 93
        '
        'obDWGTrueTypeFont
        '
        Me.obDWGTrueTypeFont.AutoSize = True
        Me.obDWGTrueTypeFont.Location = New System.Drawing.Point(64, 4)
        Me.obDWGTrueTypeFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGTrueTypeFont.Name = "obDWGTrueTypeFont"
        Me.obDWGTrueTypeFont.Size = New System.Drawing.Size(47, 21)
        Me.obDWGTrueTypeFont.TabIndex = 1
        Me.obDWGTrueTypeFont.TabStop = True
        Me.obDWGTrueTypeFont.Text = "TT"
        Me.ToolTip1.SetToolTip(Me.obDWGTrueTypeFont, "TrueType")
        Me.obDWGTrueTypeFont.UseVisualStyleBackColor = True
        '
        'obDWGAutoCADFont
        '
        Me.obDWGAutoCADFont.AutoSize = True
        Me.obDWGAutoCADFont.Location = New System.Drawing.Point(8, 4)
        Me.obDWGAutoCADFont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGAutoCADFont.Name = "obDWGAutoCADFont"
        Me.obDWGAutoCADFont.Size = New System.Drawing.Size(47, 21)
        Me.obDWGAutoCADFont.TabIndex = 0
        Me.obDWGAutoCADFont.TabStop = True
        Me.obDWGAutoCADFont.Text = "AC"
        Me.ToolTip1.SetToolTip(Me.obDWGAutoCADFont, "AutoCAD")
        Me.obDWGAutoCADFont.UseVisualStyleBackColor = True
        '
        'obDXFAutoCADLineStyle
        '
        Me.obDXFAutoCADLineStyle.AutoSize = True
        Me.obDXFAutoCADLineStyle.Location = New System.Drawing.Point(4, 4)
        Me.obDXFAutoCADLineStyle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDXFAutoCADLineStyle.Name = "obDXFAutoCADLineStyle"
        Me.obDXFAutoCADLineStyle.Size = New System.Drawing.Size(47, 21)
        Me.obDXFAutoCADLineStyle.TabIndex = 94
        Me.obDXFAutoCADLineStyle.TabStop = True
        Me.obDXFAutoCADLineStyle.Text = "AC"
        Me.ToolTip1.SetToolTip(Me.obDXFAutoCADLineStyle, "AutoCAD")
        Me.obDXFAutoCADLineStyle.UseVisualStyleBackColor = True
        '
        'obDXFSolidworksLineStyle
        '
        Me.obDXFSolidworksLineStyle.AutoSize = True
        Me.obDXFSolidworksLineStyle.Location = New System.Drawing.Point(60, 4)
        Me.obDXFSolidworksLineStyle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDXFSolidworksLineStyle.Name = "obDXFSolidworksLineStyle"
        Me.obDXFSolidworksLineStyle.Size = New System.Drawing.Size(56, 21)
        Me.obDXFSolidworksLineStyle.TabIndex = 95
        Me.obDXFSolidworksLineStyle.TabStop = True
        Me.obDXFSolidworksLineStyle.Text = "SCS"
        Me.ToolTip1.SetToolTip(Me.obDXFSolidworksLineStyle, "Solidworks LineStyle")
        Me.obDXFSolidworksLineStyle.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.obDXFAutoCADLineStyle)
        Me.Panel2.Controls.Add(Me.obDXFSolidworksLineStyle)
        Me.Panel2.Location = New System.Drawing.Point(682, 342)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(120, 29)
        Me.Panel2.TabIndex = 96
        '
        'Panel3
        '
        Me.Panel3.AutoSize = True
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.obDWGAutoCADLineStyle)
        Me.Panel3.Controls.Add(Me.obDWGSolidworksLineStyle)
        Me.Panel3.Location = New System.Drawing.Point(682, 379)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(120, 29)
        Me.Panel3.TabIndex = 97
        '
        'obDWGAutoCADLineStyle
        '
        Me.obDWGAutoCADLineStyle.AutoSize = True
        Me.obDWGAutoCADLineStyle.Location = New System.Drawing.Point(4, 4)
        Me.obDWGAutoCADLineStyle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGAutoCADLineStyle.Name = "obDWGAutoCADLineStyle"
        Me.obDWGAutoCADLineStyle.Size = New System.Drawing.Size(47, 21)
        Me.obDWGAutoCADLineStyle.TabIndex = 94
        Me.obDWGAutoCADLineStyle.TabStop = True
        Me.obDWGAutoCADLineStyle.Text = "AC"
        Me.ToolTip1.SetToolTip(Me.obDWGAutoCADLineStyle, "AutoCAD")
        Me.obDWGAutoCADLineStyle.UseVisualStyleBackColor = True
        '
        'obDWGSolidworksLineStyle
        '
        Me.obDWGSolidworksLineStyle.AutoSize = True
        Me.obDWGSolidworksLineStyle.Location = New System.Drawing.Point(60, 4)
        Me.obDWGSolidworksLineStyle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGSolidworksLineStyle.Name = "obDWGSolidworksLineStyle"
        Me.obDWGSolidworksLineStyle.Size = New System.Drawing.Size(56, 21)
        Me.obDWGSolidworksLineStyle.TabIndex = 95
        Me.obDWGSolidworksLineStyle.TabStop = True
        Me.obDWGSolidworksLineStyle.Text = "SCS"
        Me.ToolTip1.SetToolTip(Me.obDWGSolidworksLineStyle, "Solidworks LineStyle")
        Me.obDWGSolidworksLineStyle.UseVisualStyleBackColor = True
        '
        'obDXFSpline
        '
        Me.obDXFSpline.AutoSize = True
        Me.obDXFSpline.Location = New System.Drawing.Point(4, 4)
        Me.obDXFSpline.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDXFSpline.Name = "obDXFSpline"
        Me.obDXFSpline.Size = New System.Drawing.Size(68, 21)
        Me.obDXFSpline.TabIndex = 98
        Me.obDXFSpline.TabStop = True
        Me.obDXFSpline.Text = "Spline"
        Me.obDXFSpline.UseVisualStyleBackColor = True
        '
        'obDXFPolylines
        '
        Me.obDXFPolylines.AutoSize = True
        Me.obDXFPolylines.Location = New System.Drawing.Point(79, 4)
        Me.obDXFPolylines.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDXFPolylines.Name = "obDXFPolylines"
        Me.obDXFPolylines.Size = New System.Drawing.Size(56, 21)
        Me.obDXFPolylines.TabIndex = 99
        Me.obDXFPolylines.TabStop = True
        Me.obDXFPolylines.Text = "Poly"
        Me.obDXFPolylines.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Controls.Add(Me.obDXFSpline)
        Me.Panel4.Controls.Add(Me.obDXFPolylines)
        Me.Panel4.Location = New System.Drawing.Point(814, 342)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(139, 29)
        Me.Panel4.TabIndex = 100
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel5.Controls.Add(Me.obDWGSpline)
        Me.Panel5.Controls.Add(Me.obDWGPolylines)
        Me.Panel5.Location = New System.Drawing.Point(814, 376)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(139, 29)
        Me.Panel5.TabIndex = 101
        '
        'obDWGSpline
        '
        Me.obDWGSpline.AutoSize = True
        Me.obDWGSpline.Location = New System.Drawing.Point(4, 4)
        Me.obDWGSpline.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGSpline.Name = "obDWGSpline"
        Me.obDWGSpline.Size = New System.Drawing.Size(68, 21)
        Me.obDWGSpline.TabIndex = 98
        Me.obDWGSpline.TabStop = True
        Me.obDWGSpline.Text = "Spline"
        Me.obDWGSpline.UseVisualStyleBackColor = True
        '
        'obDWGPolylines
        '
        Me.obDWGPolylines.AutoSize = True
        Me.obDWGPolylines.Location = New System.Drawing.Point(79, 4)
        Me.obDWGPolylines.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obDWGPolylines.Name = "obDWGPolylines"
        Me.obDWGPolylines.Size = New System.Drawing.Size(56, 21)
        Me.obDWGPolylines.TabIndex = 99
        Me.obDWGPolylines.TabStop = True
        Me.obDWGPolylines.Text = "Poly"
        Me.obDWGPolylines.UseVisualStyleBackColor = True
        '
        'obPDFSW
        '
        Me.obPDFSW.AutoSize = True
        Me.obPDFSW.Location = New System.Drawing.Point(4, 4)
        Me.obPDFSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPDFSW.Name = "obPDFSW"
        Me.obPDFSW.Size = New System.Drawing.Size(119, 21)
        Me.obPDFSW.TabIndex = 102
        Me.obPDFSW.TabStop = True
        Me.obPDFSW.Text = "Schwarz/Weiß"
        Me.obPDFSW.UseVisualStyleBackColor = True
        '
        'obPDFFarbe
        '
        Me.obPDFFarbe.AutoSize = True
        Me.obPDFFarbe.Location = New System.Drawing.Point(131, 4)
        Me.obPDFFarbe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPDFFarbe.Name = "obPDFFarbe"
        Me.obPDFFarbe.Size = New System.Drawing.Size(66, 21)
        Me.obPDFFarbe.TabIndex = 103
        Me.obPDFFarbe.TabStop = True
        Me.obPDFFarbe.Text = "Farbe"
        Me.obPDFFarbe.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.obPDFSW)
        Me.Panel6.Controls.Add(Me.obPDFFarbe)
        Me.Panel6.Location = New System.Drawing.Point(400, 419)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(206, 29)
        Me.Panel6.TabIndex = 104
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.obTIFSW)
        Me.Panel7.Controls.Add(Me.obTIFFarbe)
        Me.Panel7.Location = New System.Drawing.Point(400, 455)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(206, 29)
        Me.Panel7.TabIndex = 105
        '
        'obTIFSW
        '
        Me.obTIFSW.AutoSize = True
        Me.obTIFSW.Location = New System.Drawing.Point(4, 4)
        Me.obTIFSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obTIFSW.Name = "obTIFSW"
        Me.obTIFSW.Size = New System.Drawing.Size(119, 21)
        Me.obTIFSW.TabIndex = 102
        Me.obTIFSW.TabStop = True
        Me.obTIFSW.Text = "Schwarz/Weiß"
        Me.obTIFSW.UseVisualStyleBackColor = True
        '
        'obTIFFarbe
        '
        Me.obTIFFarbe.AutoSize = True
        Me.obTIFFarbe.Location = New System.Drawing.Point(131, 4)
        Me.obTIFFarbe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obTIFFarbe.Name = "obTIFFarbe"
        Me.obTIFFarbe.Size = New System.Drawing.Size(66, 21)
        Me.obTIFFarbe.TabIndex = 103
        Me.obTIFFarbe.TabStop = True
        Me.obTIFFarbe.Text = "Farbe"
        Me.obTIFFarbe.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.obPSDSW)
        Me.Panel8.Controls.Add(Me.obPSDFarbe)
        Me.Panel8.Location = New System.Drawing.Point(400, 490)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(206, 29)
        Me.Panel8.TabIndex = 105
        '
        'obPSDSW
        '
        Me.obPSDSW.AutoSize = True
        Me.obPSDSW.Location = New System.Drawing.Point(4, 4)
        Me.obPSDSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPSDSW.Name = "obPSDSW"
        Me.obPSDSW.Size = New System.Drawing.Size(119, 21)
        Me.obPSDSW.TabIndex = 102
        Me.obPSDSW.TabStop = True
        Me.obPSDSW.Text = "Schwarz/Weiß"
        Me.obPSDSW.UseVisualStyleBackColor = True
        '
        'obPSDFarbe
        '
        Me.obPSDFarbe.AutoSize = True
        Me.obPSDFarbe.Location = New System.Drawing.Point(131, 4)
        Me.obPSDFarbe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPSDFarbe.Name = "obPSDFarbe"
        Me.obPSDFarbe.Size = New System.Drawing.Size(66, 21)
        Me.obPSDFarbe.TabIndex = 103
        Me.obPSDFarbe.TabStop = True
        Me.obPSDFarbe.Text = "Farbe"
        Me.obPSDFarbe.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.obJPGSW)
        Me.Panel9.Controls.Add(Me.obJPGFarbe)
        Me.Panel9.Location = New System.Drawing.Point(400, 524)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(206, 29)
        Me.Panel9.TabIndex = 105
        '
        'obJPGSW
        '
        Me.obJPGSW.AutoSize = True
        Me.obJPGSW.Location = New System.Drawing.Point(4, 4)
        Me.obJPGSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obJPGSW.Name = "obJPGSW"
        Me.obJPGSW.Size = New System.Drawing.Size(119, 21)
        Me.obJPGSW.TabIndex = 102
        Me.obJPGSW.TabStop = True
        Me.obJPGSW.Text = "Schwarz/Weiß"
        Me.obJPGSW.UseVisualStyleBackColor = True
        '
        'obJPGFarbe
        '
        Me.obJPGFarbe.AutoSize = True
        Me.obJPGFarbe.Location = New System.Drawing.Point(131, 4)
        Me.obJPGFarbe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obJPGFarbe.Name = "obJPGFarbe"
        Me.obJPGFarbe.Size = New System.Drawing.Size(66, 21)
        Me.obJPGFarbe.TabIndex = 103
        Me.obJPGFarbe.TabStop = True
        Me.obJPGFarbe.Text = "Farbe"
        Me.obJPGFarbe.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.obPNGSW)
        Me.Panel10.Controls.Add(Me.obPNGFarbe)
        Me.Panel10.Location = New System.Drawing.Point(400, 558)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(206, 29)
        Me.Panel10.TabIndex = 106
        '
        'obPNGSW
        '
        Me.obPNGSW.AutoSize = True
        Me.obPNGSW.Location = New System.Drawing.Point(4, 4)
        Me.obPNGSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPNGSW.Name = "obPNGSW"
        Me.obPNGSW.Size = New System.Drawing.Size(119, 21)
        Me.obPNGSW.TabIndex = 102
        Me.obPNGSW.TabStop = True
        Me.obPNGSW.Text = "Schwarz/Weiß"
        Me.obPNGSW.UseVisualStyleBackColor = True
        '
        'obPNGFarbe
        '
        Me.obPNGFarbe.AutoSize = True
        Me.obPNGFarbe.Location = New System.Drawing.Point(131, 4)
        Me.obPNGFarbe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.obPNGFarbe.Name = "obPNGFarbe"
        Me.obPNGFarbe.Size = New System.Drawing.Size(66, 21)
        Me.obPNGFarbe.TabIndex = 103
        Me.obPNGFarbe.TabStop = True
        Me.obPNGFarbe.Text = "Farbe"
        Me.obPNGFarbe.UseVisualStyleBackColor = True
        '
        'cmdAllSW
        '
        Me.cmdAllSW.Location = New System.Drawing.Point(400, 590)
        Me.cmdAllSW.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdAllSW.Name = "cmdAllSW"
        Me.cmdAllSW.Size = New System.Drawing.Size(94, 29)
        Me.cmdAllSW.TabIndex = 107
        Me.cmdAllSW.Text = "Alles SW"
        Me.cmdAllSW.UseVisualStyleBackColor = True
        '
        'cmdAllFarb
        '
        Me.cmdAllFarb.Location = New System.Drawing.Point(512, 590)
        Me.cmdAllFarb.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdAllFarb.Name = "cmdAllFarb"
        Me.cmdAllFarb.Size = New System.Drawing.Size(94, 29)
        Me.cmdAllFarb.TabIndex = 108
        Me.cmdAllFarb.Text = "Alles Farbe"
        Me.cmdAllFarb.UseVisualStyleBackColor = True
        '
        'cboPDFdpi
        '
        Me.cboPDFdpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPDFdpi.FormattingEnabled = True
        Me.cboPDFdpi.Location = New System.Drawing.Point(614, 419)
        Me.cboPDFdpi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboPDFdpi.Name = "cboPDFdpi"
        Me.cboPDFdpi.Size = New System.Drawing.Size(124, 24)
        Me.cboPDFdpi.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.cboPDFdpi, "DPI")
        '
        'cboTIFdpi
        '
        Me.cboTIFdpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTIFdpi.FormattingEnabled = True
        Me.cboTIFdpi.Location = New System.Drawing.Point(614, 454)
        Me.cboTIFdpi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboTIFdpi.Name = "cboTIFdpi"
        Me.cboTIFdpi.Size = New System.Drawing.Size(124, 24)
        Me.cboTIFdpi.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.cboTIFdpi, "DPI")
        '
        'cboPSDdpi
        '
        Me.cboPSDdpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPSDdpi.FormattingEnabled = True
        Me.cboPSDdpi.Location = New System.Drawing.Point(614, 488)
        Me.cboPSDdpi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboPSDdpi.Name = "cboPSDdpi"
        Me.cboPSDdpi.Size = New System.Drawing.Size(124, 24)
        Me.cboPSDdpi.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.cboPSDdpi, "DPI")
        '
        'cboJPGdpi
        '
        Me.cboJPGdpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJPGdpi.FormattingEnabled = True
        Me.cboJPGdpi.Location = New System.Drawing.Point(614, 522)
        Me.cboJPGdpi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboJPGdpi.Name = "cboJPGdpi"
        Me.cboJPGdpi.Size = New System.Drawing.Size(124, 24)
        Me.cboJPGdpi.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.cboJPGdpi, "DPI")
        '
        'cboPNGdpi
        '
        Me.cboPNGdpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPNGdpi.FormattingEnabled = True
        Me.cboPNGdpi.Location = New System.Drawing.Point(614, 558)
        Me.cboPNGdpi.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboPNGdpi.Name = "cboPNGdpi"
        Me.cboPNGdpi.Size = New System.Drawing.Size(124, 24)
        Me.cboPNGdpi.TabIndex = 113
        Me.ToolTip1.SetToolTip(Me.cboPNGdpi, "DPI")
        '
        'cboTIFCompress
        '
        Me.cboTIFCompress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTIFCompress.FormattingEnabled = True
        Me.cboTIFCompress.Location = New System.Drawing.Point(746, 454)
        Me.cboTIFCompress.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboTIFCompress.Name = "cboTIFCompress"
        Me.cboTIFCompress.Size = New System.Drawing.Size(124, 24)
        Me.cboTIFCompress.TabIndex = 114
        '
        'txtJPGCompression
        '
        Me.txtJPGCompression.Location = New System.Drawing.Point(746, 522)
        Me.txtJPGCompression.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtJPGCompression.Name = "txtJPGCompression"
        Me.txtJPGCompression.Size = New System.Drawing.Size(78, 22)
        Me.txtJPGCompression.TabIndex = 115
        Me.txtJPGCompression.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'chkFormatFolders
        '
        Me.chkFormatFolders.AutoSize = True
        Me.chkFormatFolders.Location = New System.Drawing.Point(325, 26)
        Me.chkFormatFolders.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkFormatFolders.Name = "chkFormatFolders"
        Me.chkFormatFolders.Size = New System.Drawing.Size(186, 21)
        Me.chkFormatFolders.TabIndex = 116
        Me.chkFormatFolders.Text = "Formate in Unterordnern"
        Me.chkFormatFolders.UseVisualStyleBackColor = True
        '
        'cmdSaveFiles
        '
        Me.cmdSaveFiles.Location = New System.Drawing.Point(706, 15)
        Me.cmdSaveFiles.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSaveFiles.Name = "cmdSaveFiles"
        Me.cmdSaveFiles.Size = New System.Drawing.Size(250, 38)
        Me.cmdSaveFiles.TabIndex = 117
        Me.cmdSaveFiles.Text = "Dateien speichern"
        Me.cmdSaveFiles.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(964, 15)
        Me.cmdEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(125, 38)
        Me.cmdEnd.TabIndex = 118
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'bgwSaveFiles
        '
        Me.bgwSaveFiles.WorkerReportsProgress = True
        Me.bgwSaveFiles.WorkerSupportsCancellation = True
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(402, 321)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(56, 17)
        Me.lblVersion.TabIndex = 119
        Me.lblVersion.Text = "Version"
        '
        'lblFontType
        '
        Me.lblFontType.AutoSize = True
        Me.lblFontType.Location = New System.Drawing.Point(561, 321)
        Me.lblFontType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFontType.Name = "lblFontType"
        Me.lblFontType.Size = New System.Drawing.Size(81, 17)
        Me.lblFontType.TabIndex = 120
        Me.lblFontType.Text = "Schriftarten"
        '
        'lblLineType
        '
        Me.lblLineType.AutoSize = True
        Me.lblLineType.Location = New System.Drawing.Point(682, 321)
        Me.lblLineType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLineType.Name = "lblLineType"
        Me.lblLineType.Size = New System.Drawing.Size(79, 17)
        Me.lblLineType.TabIndex = 121
        Me.lblLineType.Text = "Linienarten"
        '
        'lblSplineExportOption
        '
        Me.lblSplineExportOption.AutoSize = True
        Me.lblSplineExportOption.Location = New System.Drawing.Point(814, 321)
        Me.lblSplineExportOption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSplineExportOption.Name = "lblSplineExportOption"
        Me.lblSplineExportOption.Size = New System.Drawing.Size(155, 17)
        Me.lblSplineExportOption.TabIndex = 122
        Me.lblSplineExportOption.Text = "Spline-Export-Optionen"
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
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 677)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1105, 68)
        Me.pnlBottomFrame.TabIndex = 123
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(14, 15)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(125, 38)
        Me.btnBackToMenu.TabIndex = 119
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'chkManualPath
        '
        Me.chkManualPath.AutoSize = True
        Me.chkManualPath.Location = New System.Drawing.Point(328, 200)
        Me.chkManualPath.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkManualPath.Name = "chkManualPath"
        Me.chkManualPath.Size = New System.Drawing.Size(171, 21)
        Me.chkManualPath.TabIndex = 124
        Me.chkManualPath.Text = "Manuelle Pfadeingabe"
        Me.chkManualPath.UseVisualStyleBackColor = True
        '
        'btnCurrentSheet
        '
        Me.btnCurrentSheet.Location = New System.Drawing.Point(15, 626)
        Me.btnCurrentSheet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCurrentSheet.Name = "btnCurrentSheet"
        Me.btnCurrentSheet.Size = New System.Drawing.Size(293, 38)
        Me.btnCurrentSheet.TabIndex = 125
        Me.btnCurrentSheet.Text = "Nur aktuelles Blatt"
        Me.btnCurrentSheet.UseVisualStyleBackColor = True
        '
        'frmDRWSaveAs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1105, 745)
        Me.Controls.Add(Me.btnCurrentSheet)
        Me.Controls.Add(Me.chkManualPath)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.lblSplineExportOption)
        Me.Controls.Add(Me.lblLineType)
        Me.Controls.Add(Me.lblFontType)
        Me.Controls.Add(Me.txtJPGCompression)
        Me.Controls.Add(Me.cboTIFCompress)
        Me.Controls.Add(Me.cboPNGdpi)
        Me.Controls.Add(Me.cboJPGdpi)
        Me.Controls.Add(Me.cboPSDdpi)
        Me.Controls.Add(Me.cboTIFdpi)
        Me.Controls.Add(Me.cboPDFdpi)
        Me.Controls.Add(Me.cmdAllFarb)
        Me.Controls.Add(Me.cmdAllSW)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.cboDWGVersion)
        Me.Controls.Add(Me.cboDXFVersion)
        Me.Controls.Add(Me.chkPNG)
        Me.Controls.Add(Me.chkJPG)
        Me.Controls.Add(Me.chkPSD)
        Me.Controls.Add(Me.chkTIF)
        Me.Controls.Add(Me.chkPDF)
        Me.Controls.Add(Me.chkDWG)
        Me.Controls.Add(Me.chkDXF)
        Me.Controls.Add(Me.lblPreviewText)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.txtSuffix)
        Me.Controls.Add(Me.chkSuffix)
        Me.Controls.Add(Me.txtPrefix)
        Me.Controls.Add(Me.chkPrefix)
        Me.Controls.Add(Me.cmdGetPath)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.lblViewStatus)
        Me.Controls.Add(Me.cmdUncheckAll)
        Me.Controls.Add(Me.cmdCheckAll)
        Me.Controls.Add(Me.lstSheetnames)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmDRWSaveAs"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.txtJPGCompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.pnlBottomFrame.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents lstSheetnames As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents cmdUncheckAll As Button
    Friend WithEvents cmdCheckAll As Button
    Friend WithEvents lblViewStatus As Label
    Friend WithEvents cmdSetup As Button
    Friend WithEvents txtFolderPath As TextBox
    Friend WithEvents cmdGetPath As Button
    Friend WithEvents chkPrefix As CheckBox
    Friend WithEvents txtPrefix As TextBox
    Friend WithEvents chkSuffix As CheckBox
    Friend WithEvents txtSuffix As TextBox
    Friend WithEvents lblPreview As Label
    Friend WithEvents lblPreviewText As Label
    Friend WithEvents chkDXF As CheckBox
    Friend WithEvents chkDWG As CheckBox
    Friend WithEvents chkPDF As CheckBox
    Friend WithEvents chkTIF As CheckBox
    Friend WithEvents chkPSD As CheckBox
    Friend WithEvents chkJPG As CheckBox
    Friend WithEvents chkPNG As CheckBox
    Friend WithEvents cboDXFVersion As ComboBox
    Friend WithEvents cboDWGVersion As ComboBox
    Friend WithEvents obDXFAutoCADFont As RadioButton
    Friend WithEvents obDXFTrueTypeFont As RadioButton
    Friend WithEvents Panel As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents obDWGTrueTypeFont As RadioButton
    Friend WithEvents obDWGAutoCADFont As RadioButton
    Friend WithEvents obDXFAutoCADLineStyle As RadioButton
    Friend WithEvents obDXFSolidworksLineStyle As RadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents obDWGAutoCADLineStyle As RadioButton
    Friend WithEvents obDWGSolidworksLineStyle As RadioButton
    Friend WithEvents obDXFSpline As RadioButton
    Friend WithEvents obDXFPolylines As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents obDWGSpline As RadioButton
    Friend WithEvents obDWGPolylines As RadioButton
    Friend WithEvents obPDFSW As RadioButton
    Friend WithEvents obPDFFarbe As RadioButton
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents obTIFSW As RadioButton
    Friend WithEvents obTIFFarbe As RadioButton
    Friend WithEvents Panel8 As Panel
    Friend WithEvents obPSDSW As RadioButton
    Friend WithEvents obPSDFarbe As RadioButton
    Friend WithEvents Panel9 As Panel
    Friend WithEvents obJPGSW As RadioButton
    Friend WithEvents obJPGFarbe As RadioButton
    Friend WithEvents Panel10 As Panel
    Friend WithEvents obPNGSW As RadioButton
    Friend WithEvents obPNGFarbe As RadioButton
    Friend WithEvents cmdAllSW As Button
    Friend WithEvents cmdAllFarb As Button
    Friend WithEvents cboPDFdpi As ComboBox
    Friend WithEvents cboTIFdpi As ComboBox
    Friend WithEvents cboPSDdpi As ComboBox
    Friend WithEvents cboJPGdpi As ComboBox
    Friend WithEvents cboPNGdpi As ComboBox
    Friend WithEvents cboTIFCompress As ComboBox
    Friend WithEvents txtJPGCompression As NumericUpDown
    Friend WithEvents chkFormatFolders As CheckBox
    Friend WithEvents cmdSaveFiles As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents bgwSaveFiles As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblFontType As Label
    Friend WithEvents lblLineType As Label
    Friend WithEvents lblSplineExportOption As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents chkManualPath As CheckBox
    Friend WithEvents btnCurrentSheet As Button
End Class
