<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurfaceFinish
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
        Me.cmdSetSurfaceSymbols = New Button()
        Me.cmdEnd = New Button()
        Me.pnlTopPanel = New Panel()
        Me.lblHeadline = New Label()
        Me.picSWXHelper = New PictureBox()
        Me.PictureBox2 = New PictureBox()
        Me.stdSFSMet = New TextBox()
        Me.gbGeneralFinish = New GroupBox()
        Me.txtMaterialRemovalAllowance = New TextBox()
        Me.txtRoughnessSpacing = New TextBox()
        Me.txtMaxRoughness = New TextBox()
        Me.txtMinRoughness = New TextBox()
        Me.obGrundlegend = New RadioButton()
        Me.obSpanend = New RadioButton()
        Me.obRoh = New RadioButton()
        Me.cmdRType = New ComboBox()
        Me.txtRoughness = New TextBox()
        Me.cmdDeleteSurfaceFinish = New Button()
        Me.gbPosition = New GroupBox()
        Me.lblAHoch = New Label()
        Me.lblAQuer = New Label()
        Me.Label25 = New Label()
        Me.Label27 = New Label()
        Me.Label37 = New Label()
        Me.txtXPos0 = New NumericUpDown()
        Me.txtYPos1 = New NumericUpDown()
        Me.Label38 = New Label()
        Me.Label39 = New Label()
        Me.txtXPos1 = New NumericUpDown()
        Me.txtYPos0 = New NumericUpDown()
        Me.Label40 = New Label()
        Me.lblB = New Label()
        Me.lblC = New Label()
        Me.Label23 = New Label()
        Me.Label24 = New Label()
        Me.lblD = New Label()
        Me.Label26 = New Label()
        Me.lblE = New Label()
        Me.Label28 = New Label()
        Me.Label29 = New Label()
        Me.txtYPos5 = New NumericUpDown()
        Me.Label30 = New Label()
        Me.txtYPos4 = New NumericUpDown()
        Me.Label31 = New Label()
        Me.txtXPos2 = New NumericUpDown()
        Me.txtYPos3 = New NumericUpDown()
        Me.Label32 = New Label()
        Me.Label33 = New Label()
        Me.txtXPos3 = New NumericUpDown()
        Me.txtYPos2 = New NumericUpDown()
        Me.Label34 = New Label()
        Me.txtXPos4 = New NumericUpDown()
        Me.Label35 = New Label()
        Me.txtXPos5 = New NumericUpDown()
        Me.Label36 = New Label()
        Me.Label20 = New Label()
        Me.Label19 = New Label()
        Me.txtYPos12 = New NumericUpDown()
        Me.Label18 = New Label()
        Me.txtXPos12 = New NumericUpDown()
        Me.lblUserDefined = New Label()
        Me.lblA4Quer = New Label()
        Me.lblA4Hoch = New Label()
        Me.Label = New Label()
        Me.Label17 = New Label()
        Me.Label1 = New Label()
        Me.lblA3 = New Label()
        Me.txtYPos11 = New NumericUpDown()
        Me.Label16 = New Label()
        Me.Label2 = New Label()
        Me.lblA2 = New Label()
        Me.txtYPos10 = New NumericUpDown()
        Me.Label15 = New Label()
        Me.Label3 = New Label()
        Me.lblA1 = New Label()
        Me.txtYPos9 = New NumericUpDown()
        Me.Label14 = New Label()
        Me.Label4 = New Label()
        Me.lblA0 = New Label()
        Me.txtYPos8 = New NumericUpDown()
        Me.Label13 = New Label()
        Me.Label5 = New Label()
        Me.txtXPos6 = New NumericUpDown()
        Me.txtYPos7 = New NumericUpDown()
        Me.Label12 = New Label()
        Me.Label6 = New Label()
        Me.txtXPos7 = New NumericUpDown()
        Me.txtYPos6 = New NumericUpDown()
        Me.Label11 = New Label()
        Me.Label7 = New Label()
        Me.txtXPos8 = New NumericUpDown()
        Me.txtXPos11 = New NumericUpDown()
        Me.Label10 = New Label()
        Me.Label8 = New Label()
        Me.txtXPos9 = New NumericUpDown()
        Me.txtXPos10 = New NumericUpDown()
        Me.Label9 = New Label()
        Me.lblXPosition = New Label()
        Me.lblYPosition = New Label()
        Me.pnlBottomFrame = New Panel()
        Me.btnBackToMenu = New Button()
        Me.gbFont = New GroupBox()
        Me.lblPTS = New Label()
        Me.NumFontSize = New NumericUpDown()
        Me.lblFontsize = New Label()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGeneralFinish.SuspendLayout()
        Me.gbPosition.SuspendLayout()
        CType(Me.txtXPos0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYPos6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXPos10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.gbFont.SuspendLayout()
        CType(Me.NumFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSetSurfaceSymbols
        '
        Me.cmdSetSurfaceSymbols.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSetSurfaceSymbols.Location = New System.Drawing.Point(512, 12)
        Me.cmdSetSurfaceSymbols.Name = "cmdSetSurfaceSymbols"
        Me.cmdSetSurfaceSymbols.Size = New System.Drawing.Size(200, 30)
        Me.cmdSetSurfaceSymbols.TabIndex = 3
        Me.cmdSetSurfaceSymbols.Text = "Oberflächenangaben setzen"
        Me.cmdSetSurfaceSymbols.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.Location = New System.Drawing.Point(718, 12)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 4
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(832, 70)
        Me.pnlTopPanel.TabIndex = 82
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(262, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "SurfaceFinish"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 11)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 49)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox2.Location = New System.Drawing.Point(143, 124)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(201, 79)
        Me.PictureBox2.TabIndex = 83
        Me.PictureBox2.TabStop = False
        '
        'stdSFSMet
        '
        Me.stdSFSMet.Location = New System.Drawing.Point(227, 99)
        Me.stdSFSMet.Name = "stdSFSMet"
        Me.stdSFSMet.Size = New System.Drawing.Size(116, 20)
        Me.stdSFSMet.TabIndex = 84
        '
        'gbGeneralFinish
        '
        Me.gbGeneralFinish.Controls.Add(Me.txtMaterialRemovalAllowance)
        Me.gbGeneralFinish.Controls.Add(Me.txtRoughnessSpacing)
        Me.gbGeneralFinish.Controls.Add(Me.txtMaxRoughness)
        Me.gbGeneralFinish.Controls.Add(Me.txtMinRoughness)
        Me.gbGeneralFinish.Controls.Add(Me.obGrundlegend)
        Me.gbGeneralFinish.Controls.Add(Me.obSpanend)
        Me.gbGeneralFinish.Controls.Add(Me.obRoh)
        Me.gbGeneralFinish.Controls.Add(Me.cmdRType)
        Me.gbGeneralFinish.Controls.Add(Me.txtRoughness)
        Me.gbGeneralFinish.Controls.Add(Me.PictureBox2)
        Me.gbGeneralFinish.Controls.Add(Me.stdSFSMet)
        Me.gbGeneralFinish.Location = New System.Drawing.Point(12, 95)
        Me.gbGeneralFinish.Name = "gbGeneralFinish"
        Me.gbGeneralFinish.Size = New System.Drawing.Size(366, 253)
        Me.gbGeneralFinish.TabIndex = 85
        Me.gbGeneralFinish.TabStop = False
        Me.gbGeneralFinish.Text = "Allgemeines Oberflächensymbol"
        '
        'txtMaterialRemovalAllowance
        '
        Me.txtMaterialRemovalAllowance.Location = New System.Drawing.Point(115, 179)
        Me.txtMaterialRemovalAllowance.Name = "txtMaterialRemovalAllowance"
        Me.txtMaterialRemovalAllowance.Size = New System.Drawing.Size(40, 20)
        Me.txtMaterialRemovalAllowance.TabIndex = 89
        '
        'txtRoughnessSpacing
        '
        Me.txtRoughnessSpacing.Location = New System.Drawing.Point(227, 163)
        Me.txtRoughnessSpacing.Name = "txtRoughnessSpacing"
        Me.txtRoughnessSpacing.Size = New System.Drawing.Size(116, 20)
        Me.txtRoughnessSpacing.TabIndex = 91
        '
        'txtMaxRoughness
        '
        Me.txtMaxRoughness.Location = New System.Drawing.Point(164, 112)
        Me.txtMaxRoughness.Name = "txtMaxRoughness"
        Me.txtMaxRoughness.Size = New System.Drawing.Size(37, 20)
        Me.txtMaxRoughness.TabIndex = 90
        '
        'txtMinRoughness
        '
        Me.txtMinRoughness.Location = New System.Drawing.Point(164, 135)
        Me.txtMinRoughness.Name = "txtMinRoughness"
        Me.txtMinRoughness.Size = New System.Drawing.Size(37, 20)
        Me.txtMinRoughness.TabIndex = 89
        '
        'obGrundlegend
        '
        Me.obGrundlegend.AutoSize = True
        Me.obGrundlegend.Location = New System.Drawing.Point(24, 90)
        Me.obGrundlegend.Name = "obGrundlegend"
        Me.obGrundlegend.Size = New System.Drawing.Size(86, 17)
        Me.obGrundlegend.TabIndex = 88
        Me.obGrundlegend.Text = "Grundlegend"
        Me.obGrundlegend.UseVisualStyleBackColor = True
        '
        'obSpanend
        '
        Me.obSpanend.AutoSize = True
        Me.obSpanend.Checked = True
        Me.obSpanend.Location = New System.Drawing.Point(24, 67)
        Me.obSpanend.Name = "obSpanend"
        Me.obSpanend.Size = New System.Drawing.Size(137, 17)
        Me.obSpanend.TabIndex = 87
        Me.obSpanend.TabStop = True
        Me.obSpanend.Text = "Bearbeitung erforderlich"
        Me.obSpanend.UseVisualStyleBackColor = True
        '
        'obRoh
        '
        Me.obRoh.AutoSize = True
        Me.obRoh.Location = New System.Drawing.Point(24, 43)
        Me.obRoh.Name = "obRoh"
        Me.obRoh.Size = New System.Drawing.Size(129, 17)
        Me.obRoh.TabIndex = 86
        Me.obRoh.Text = "Bearbeitung untersagt"
        Me.obRoh.UseVisualStyleBackColor = True
        '
        'cmdRType
        '
        Me.cmdRType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdRType.FormattingEnabled = True
        Me.cmdRType.Location = New System.Drawing.Point(227, 135)
        Me.cmdRType.Name = "cmdRType"
        Me.cmdRType.Size = New System.Drawing.Size(53, 21)
        Me.cmdRType.TabIndex = 86
        '
        'txtRoughness
        '
        Me.txtRoughness.Location = New System.Drawing.Point(285, 135)
        Me.txtRoughness.Name = "txtRoughness"
        Me.txtRoughness.Size = New System.Drawing.Size(58, 20)
        Me.txtRoughness.TabIndex = 86
        '
        'cmdDeleteSurfaceFinish
        '
        Me.cmdDeleteSurfaceFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteSurfaceFinish.Location = New System.Drawing.Point(306, 12)
        Me.cmdDeleteSurfaceFinish.Name = "cmdDeleteSurfaceFinish"
        Me.cmdDeleteSurfaceFinish.Size = New System.Drawing.Size(200, 30)
        Me.cmdDeleteSurfaceFinish.TabIndex = 86
        Me.cmdDeleteSurfaceFinish.Text = "Oberflächenangaben löschen"
        Me.cmdDeleteSurfaceFinish.UseVisualStyleBackColor = True
        '
        'gbPosition
        '
        Me.gbPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPosition.Controls.Add(Me.lblAHoch)
        Me.gbPosition.Controls.Add(Me.lblAQuer)
        Me.gbPosition.Controls.Add(Me.Label25)
        Me.gbPosition.Controls.Add(Me.Label27)
        Me.gbPosition.Controls.Add(Me.Label37)
        Me.gbPosition.Controls.Add(Me.txtXPos0)
        Me.gbPosition.Controls.Add(Me.txtYPos1)
        Me.gbPosition.Controls.Add(Me.Label38)
        Me.gbPosition.Controls.Add(Me.Label39)
        Me.gbPosition.Controls.Add(Me.txtXPos1)
        Me.gbPosition.Controls.Add(Me.txtYPos0)
        Me.gbPosition.Controls.Add(Me.Label40)
        Me.gbPosition.Controls.Add(Me.lblB)
        Me.gbPosition.Controls.Add(Me.lblC)
        Me.gbPosition.Controls.Add(Me.Label23)
        Me.gbPosition.Controls.Add(Me.Label24)
        Me.gbPosition.Controls.Add(Me.lblD)
        Me.gbPosition.Controls.Add(Me.Label26)
        Me.gbPosition.Controls.Add(Me.lblE)
        Me.gbPosition.Controls.Add(Me.Label28)
        Me.gbPosition.Controls.Add(Me.Label29)
        Me.gbPosition.Controls.Add(Me.txtYPos5)
        Me.gbPosition.Controls.Add(Me.Label30)
        Me.gbPosition.Controls.Add(Me.txtYPos4)
        Me.gbPosition.Controls.Add(Me.Label31)
        Me.gbPosition.Controls.Add(Me.txtXPos2)
        Me.gbPosition.Controls.Add(Me.txtYPos3)
        Me.gbPosition.Controls.Add(Me.Label32)
        Me.gbPosition.Controls.Add(Me.Label33)
        Me.gbPosition.Controls.Add(Me.txtXPos3)
        Me.gbPosition.Controls.Add(Me.txtYPos2)
        Me.gbPosition.Controls.Add(Me.Label34)
        Me.gbPosition.Controls.Add(Me.txtXPos4)
        Me.gbPosition.Controls.Add(Me.Label35)
        Me.gbPosition.Controls.Add(Me.txtXPos5)
        Me.gbPosition.Controls.Add(Me.Label36)
        Me.gbPosition.Controls.Add(Me.Label20)
        Me.gbPosition.Controls.Add(Me.Label19)
        Me.gbPosition.Controls.Add(Me.txtYPos12)
        Me.gbPosition.Controls.Add(Me.Label18)
        Me.gbPosition.Controls.Add(Me.txtXPos12)
        Me.gbPosition.Controls.Add(Me.lblUserDefined)
        Me.gbPosition.Controls.Add(Me.lblA4Quer)
        Me.gbPosition.Controls.Add(Me.lblA4Hoch)
        Me.gbPosition.Controls.Add(Me.Label)
        Me.gbPosition.Controls.Add(Me.Label17)
        Me.gbPosition.Controls.Add(Me.Label1)
        Me.gbPosition.Controls.Add(Me.lblA3)
        Me.gbPosition.Controls.Add(Me.txtYPos11)
        Me.gbPosition.Controls.Add(Me.Label16)
        Me.gbPosition.Controls.Add(Me.Label2)
        Me.gbPosition.Controls.Add(Me.lblA2)
        Me.gbPosition.Controls.Add(Me.txtYPos10)
        Me.gbPosition.Controls.Add(Me.Label15)
        Me.gbPosition.Controls.Add(Me.Label3)
        Me.gbPosition.Controls.Add(Me.lblA1)
        Me.gbPosition.Controls.Add(Me.txtYPos9)
        Me.gbPosition.Controls.Add(Me.Label14)
        Me.gbPosition.Controls.Add(Me.Label4)
        Me.gbPosition.Controls.Add(Me.lblA0)
        Me.gbPosition.Controls.Add(Me.txtYPos8)
        Me.gbPosition.Controls.Add(Me.Label13)
        Me.gbPosition.Controls.Add(Me.Label5)
        Me.gbPosition.Controls.Add(Me.txtXPos6)
        Me.gbPosition.Controls.Add(Me.txtYPos7)
        Me.gbPosition.Controls.Add(Me.Label12)
        Me.gbPosition.Controls.Add(Me.Label6)
        Me.gbPosition.Controls.Add(Me.txtXPos7)
        Me.gbPosition.Controls.Add(Me.txtYPos6)
        Me.gbPosition.Controls.Add(Me.Label11)
        Me.gbPosition.Controls.Add(Me.Label7)
        Me.gbPosition.Controls.Add(Me.txtXPos8)
        Me.gbPosition.Controls.Add(Me.txtXPos11)
        Me.gbPosition.Controls.Add(Me.Label10)
        Me.gbPosition.Controls.Add(Me.Label8)
        Me.gbPosition.Controls.Add(Me.txtXPos9)
        Me.gbPosition.Controls.Add(Me.txtXPos10)
        Me.gbPosition.Controls.Add(Me.Label9)
        Me.gbPosition.Controls.Add(Me.lblXPosition)
        Me.gbPosition.Controls.Add(Me.lblYPosition)
        Me.gbPosition.Location = New System.Drawing.Point(389, 95)
        Me.gbPosition.Name = "gbPosition"
        Me.gbPosition.Size = New System.Drawing.Size(431, 393)
        Me.gbPosition.TabIndex = 87
        Me.gbPosition.TabStop = False
        Me.gbPosition.Text = "Position"
        '
        'lblAHoch
        '
        Me.lblAHoch.AutoSize = True
        Me.lblAHoch.Location = New System.Drawing.Point(23, 63)
        Me.lblAHoch.Name = "lblAHoch"
        Me.lblAHoch.Size = New System.Drawing.Size(49, 13)
        Me.lblAHoch.TabIndex = 153
        Me.lblAHoch.Text = "A - Hoch"
        Me.lblAHoch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAQuer
        '
        Me.lblAQuer.AutoSize = True
        Me.lblAQuer.Location = New System.Drawing.Point(24, 37)
        Me.lblAQuer.Name = "lblAQuer"
        Me.lblAQuer.Size = New System.Drawing.Size(46, 13)
        Me.lblAQuer.TabIndex = 151
        Me.lblAQuer.Text = "A - Quer"
        Me.lblAQuer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(347, 37)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 157
        Me.Label25.Text = "(279 x 216)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(347, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 158
        Me.Label27.Text = "(216 x 279)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(293, 63)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 13)
        Me.Label37.TabIndex = 162
        Me.Label37.Text = "mm"
        '
        'txtXPos0
        '
        Me.txtXPos0.Location = New System.Drawing.Point(116, 33)
        Me.txtXPos0.Maximum = New Decimal(New Integer() {279, 0, 0, 0})
        Me.txtXPos0.Name = "txtXPos0"
        Me.txtXPos0.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos0.TabIndex = 152
        '
        'txtYPos1
        '
        Me.txtYPos1.Location = New System.Drawing.Point(225, 59)
        Me.txtYPos1.Maximum = New Decimal(New Integer() {279, 0, 0, 0})
        Me.txtYPos1.Name = "txtYPos1"
        Me.txtYPos1.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos1.TabIndex = 156
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(293, 37)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(23, 13)
        Me.Label38.TabIndex = 161
        Me.Label38.Text = "mm"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(184, 37)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 159
        Me.Label39.Text = "mm"
        '
        'txtXPos1
        '
        Me.txtXPos1.Location = New System.Drawing.Point(116, 59)
        Me.txtXPos1.Maximum = New Decimal(New Integer() {216, 0, 0, 0})
        Me.txtXPos1.Name = "txtXPos1"
        Me.txtXPos1.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos1.TabIndex = 154
        '
        'txtYPos0
        '
        Me.txtYPos0.Location = New System.Drawing.Point(225, 33)
        Me.txtYPos0.Maximum = New Decimal(New Integer() {216, 0, 0, 0})
        Me.txtYPos0.Name = "txtYPos0"
        Me.txtYPos0.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos0.TabIndex = 155
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(184, 63)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 160
        Me.Label40.Text = "mm"
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.Location = New System.Drawing.Point(40, 90)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(14, 13)
        Me.lblB.TabIndex = 127
        Me.lblB.Text = "B"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblC
        '
        Me.lblC.AutoSize = True
        Me.lblC.Location = New System.Drawing.Point(40, 117)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(14, 13)
        Me.lblC.TabIndex = 128
        Me.lblC.Text = "C"
        Me.lblC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(347, 90)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 139
        Me.Label23.Text = "(432 x 297)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(347, 117)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 140
        Me.Label24.Text = "(559 x 432)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblD
        '
        Me.lblD.AutoSize = True
        Me.lblD.Location = New System.Drawing.Point(40, 143)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(15, 13)
        Me.lblD.TabIndex = 129
        Me.lblD.Text = "D"
        Me.lblD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(347, 143)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 141
        Me.Label26.Text = "(864 x 559)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblE
        '
        Me.lblE.AutoSize = True
        Me.lblE.Location = New System.Drawing.Point(40, 170)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(14, 13)
        Me.lblE.TabIndex = 130
        Me.lblE.Text = "E"
        Me.lblE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(293, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 150
        Me.Label28.Text = "mm"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(344, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 142
        Me.Label29.Text = "(1118 x 864)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos5
        '
        Me.txtYPos5.Location = New System.Drawing.Point(225, 166)
        Me.txtYPos5.Maximum = New Decimal(New Integer() {864, 0, 0, 0})
        Me.txtYPos5.Name = "txtYPos5"
        Me.txtYPos5.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos5.TabIndex = 138
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(293, 143)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 13)
        Me.Label30.TabIndex = 149
        Me.Label30.Text = "mm"
        '
        'txtYPos4
        '
        Me.txtYPos4.Location = New System.Drawing.Point(225, 139)
        Me.txtYPos4.Maximum = New Decimal(New Integer() {559, 0, 0, 0})
        Me.txtYPos4.Name = "txtYPos4"
        Me.txtYPos4.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos4.TabIndex = 137
        Me.txtYPos4.Value = New Decimal(New Integer() {297, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(293, 117)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(23, 13)
        Me.Label31.TabIndex = 148
        Me.Label31.Text = "mm"
        '
        'txtXPos2
        '
        Me.txtXPos2.Location = New System.Drawing.Point(116, 86)
        Me.txtXPos2.Maximum = New Decimal(New Integer() {432, 0, 0, 0})
        Me.txtXPos2.Name = "txtXPos2"
        Me.txtXPos2.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos2.TabIndex = 131
        '
        'txtYPos3
        '
        Me.txtYPos3.Location = New System.Drawing.Point(225, 113)
        Me.txtYPos3.Maximum = New Decimal(New Integer() {432, 0, 0, 0})
        Me.txtYPos3.Name = "txtYPos3"
        Me.txtYPos3.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos3.TabIndex = 136
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(293, 90)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(23, 13)
        Me.Label32.TabIndex = 147
        Me.Label32.Text = "mm"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(184, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 13)
        Me.Label33.TabIndex = 143
        Me.Label33.Text = "mm"
        '
        'txtXPos3
        '
        Me.txtXPos3.Location = New System.Drawing.Point(116, 113)
        Me.txtXPos3.Maximum = New Decimal(New Integer() {559, 0, 0, 0})
        Me.txtXPos3.Name = "txtXPos3"
        Me.txtXPos3.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos3.TabIndex = 132
        '
        'txtYPos2
        '
        Me.txtYPos2.Location = New System.Drawing.Point(225, 86)
        Me.txtYPos2.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos2.Name = "txtYPos2"
        Me.txtYPos2.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos2.TabIndex = 135
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(184, 117)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 13)
        Me.Label34.TabIndex = 144
        Me.Label34.Text = "mm"
        '
        'txtXPos4
        '
        Me.txtXPos4.Location = New System.Drawing.Point(116, 139)
        Me.txtXPos4.Maximum = New Decimal(New Integer() {864, 0, 0, 0})
        Me.txtXPos4.Name = "txtXPos4"
        Me.txtXPos4.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos4.TabIndex = 133
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(184, 143)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 13)
        Me.Label35.TabIndex = 145
        Me.Label35.Text = "mm"
        '
        'txtXPos5
        '
        Me.txtXPos5.Location = New System.Drawing.Point(116, 166)
        Me.txtXPos5.Maximum = New Decimal(New Integer() {1118, 0, 0, 0})
        Me.txtXPos5.Name = "txtXPos5"
        Me.txtXPos5.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos5.TabIndex = 134
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(184, 170)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 13)
        Me.Label36.TabIndex = 146
        Me.Label36.Text = "mm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(344, 357)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 126
        Me.Label20.Text = "(???? x ???)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(293, 357)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 125
        Me.Label19.Text = "mm"
        '
        'txtYPos12
        '
        Me.txtYPos12.Location = New System.Drawing.Point(225, 353)
        Me.txtYPos12.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.txtYPos12.Name = "txtYPos12"
        Me.txtYPos12.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos12.TabIndex = 124
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(184, 357)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 13)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = "mm"
        '
        'txtXPos12
        '
        Me.txtXPos12.Location = New System.Drawing.Point(116, 353)
        Me.txtXPos12.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.txtXPos12.Name = "txtXPos12"
        Me.txtXPos12.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos12.TabIndex = 122
        '
        'lblUserDefined
        '
        Me.lblUserDefined.AutoSize = True
        Me.lblUserDefined.Location = New System.Drawing.Point(3, 357)
        Me.lblUserDefined.Name = "lblUserDefined"
        Me.lblUserDefined.Size = New System.Drawing.Size(86, 13)
        Me.lblUserDefined.TabIndex = 121
        Me.lblUserDefined.Text = "Benutzerdefiniert"
        Me.lblUserDefined.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA4Quer
        '
        Me.lblA4Quer.AutoSize = True
        Me.lblA4Quer.Location = New System.Drawing.Point(21, 195)
        Me.lblA4Quer.Name = "lblA4Quer"
        Me.lblA4Quer.Size = New System.Drawing.Size(52, 13)
        Me.lblA4Quer.TabIndex = 85
        Me.lblA4Quer.Text = "A4 - Quer"
        Me.lblA4Quer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA4Hoch
        '
        Me.lblA4Hoch.AutoSize = True
        Me.lblA4Hoch.Location = New System.Drawing.Point(20, 223)
        Me.lblA4Hoch.Name = "lblA4Hoch"
        Me.lblA4Hoch.Size = New System.Drawing.Size(55, 13)
        Me.lblA4Hoch.TabIndex = 86
        Me.lblA4Hoch.Text = "A4 - Hoch"
        Me.lblA4Hoch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(347, 195)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(60, 13)
        Me.Label.TabIndex = 103
        Me.Label.Text = "(297 x 210)"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(293, 330)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 120
        Me.Label17.Text = "mm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(347, 223)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "(210 x 297)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Location = New System.Drawing.Point(37, 250)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(20, 13)
        Me.lblA3.TabIndex = 87
        Me.lblA3.Text = "A3"
        Me.lblA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos11
        '
        Me.txtYPos11.Location = New System.Drawing.Point(225, 326)
        Me.txtYPos11.Maximum = New Decimal(New Integer() {841, 0, 0, 0})
        Me.txtYPos11.Name = "txtYPos11"
        Me.txtYPos11.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos11.TabIndex = 102
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(293, 303)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 119
        Me.Label16.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(347, 250)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "(420 x 297)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Location = New System.Drawing.Point(37, 277)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(20, 13)
        Me.lblA2.TabIndex = 88
        Me.lblA2.Text = "A2"
        Me.lblA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos10
        '
        Me.txtYPos10.Location = New System.Drawing.Point(225, 299)
        Me.txtYPos10.Maximum = New Decimal(New Integer() {594, 0, 0, 0})
        Me.txtYPos10.Name = "txtYPos10"
        Me.txtYPos10.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos10.TabIndex = 101
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(293, 277)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 118
        Me.Label15.Text = "mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(347, 277)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "(594 x 420)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA1
        '
        Me.lblA1.AutoSize = True
        Me.lblA1.Location = New System.Drawing.Point(37, 303)
        Me.lblA1.Name = "lblA1"
        Me.lblA1.Size = New System.Drawing.Size(20, 13)
        Me.lblA1.TabIndex = 89
        Me.lblA1.Text = "A1"
        Me.lblA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos9
        '
        Me.txtYPos9.Location = New System.Drawing.Point(225, 273)
        Me.txtYPos9.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.txtYPos9.Name = "txtYPos9"
        Me.txtYPos9.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos9.TabIndex = 100
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(293, 250)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 117
        Me.Label14.Text = "mm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(347, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "(841 x 594)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA0
        '
        Me.lblA0.AutoSize = True
        Me.lblA0.Location = New System.Drawing.Point(37, 330)
        Me.lblA0.Name = "lblA0"
        Me.lblA0.Size = New System.Drawing.Size(20, 13)
        Me.lblA0.TabIndex = 90
        Me.lblA0.Text = "A0"
        Me.lblA0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos8
        '
        Me.txtYPos8.Location = New System.Drawing.Point(225, 246)
        Me.txtYPos8.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos8.Name = "txtYPos8"
        Me.txtYPos8.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos8.TabIndex = 99
        Me.txtYPos8.Value = New Decimal(New Integer() {297, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(293, 223)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "mm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(344, 330)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "(1189 x 841)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtXPos6
        '
        Me.txtXPos6.Location = New System.Drawing.Point(116, 193)
        Me.txtXPos6.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtXPos6.Name = "txtXPos6"
        Me.txtXPos6.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos6.TabIndex = 91
        '
        'txtYPos7
        '
        Me.txtYPos7.Location = New System.Drawing.Point(225, 219)
        Me.txtYPos7.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos7.Name = "txtYPos7"
        Me.txtYPos7.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos7.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(293, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "mm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(184, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "mm"
        '
        'txtXPos7
        '
        Me.txtXPos7.Location = New System.Drawing.Point(116, 219)
        Me.txtXPos7.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.txtXPos7.Name = "txtXPos7"
        Me.txtXPos7.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos7.TabIndex = 92
        '
        'txtYPos6
        '
        Me.txtYPos6.Location = New System.Drawing.Point(225, 193)
        Me.txtYPos6.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.txtYPos6.Name = "txtYPos6"
        Me.txtYPos6.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos6.TabIndex = 97
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(184, 330)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(184, 223)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "mm"
        '
        'txtXPos8
        '
        Me.txtXPos8.Location = New System.Drawing.Point(116, 246)
        Me.txtXPos8.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.txtXPos8.Name = "txtXPos8"
        Me.txtXPos8.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos8.TabIndex = 93
        '
        'txtXPos11
        '
        Me.txtXPos11.Location = New System.Drawing.Point(116, 326)
        Me.txtXPos11.Maximum = New Decimal(New Integer() {1189, 0, 0, 0})
        Me.txtXPos11.Name = "txtXPos11"
        Me.txtXPos11.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos11.TabIndex = 96
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(184, 303)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 13)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(184, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "mm"
        '
        'txtXPos9
        '
        Me.txtXPos9.Location = New System.Drawing.Point(116, 273)
        Me.txtXPos9.Maximum = New Decimal(New Integer() {594, 0, 0, 0})
        Me.txtXPos9.Name = "txtXPos9"
        Me.txtXPos9.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos9.TabIndex = 94
        '
        'txtXPos10
        '
        Me.txtXPos10.Location = New System.Drawing.Point(116, 299)
        Me.txtXPos10.Maximum = New Decimal(New Integer() {841, 0, 0, 0})
        Me.txtXPos10.Name = "txtXPos10"
        Me.txtXPos10.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos10.TabIndex = 95
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(184, 277)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "mm"
        '
        'lblXPosition
        '
        Me.lblXPosition.AutoSize = True
        Me.lblXPosition.Location = New System.Drawing.Point(118, 12)
        Me.lblXPosition.Name = "lblXPosition"
        Me.lblXPosition.Size = New System.Drawing.Size(54, 13)
        Me.lblXPosition.TabIndex = 23
        Me.lblXPosition.Text = "X-Position"
        '
        'lblYPosition
        '
        Me.lblYPosition.AutoSize = True
        Me.lblYPosition.Location = New System.Drawing.Point(228, 12)
        Me.lblYPosition.Name = "lblYPosition"
        Me.lblYPosition.Size = New System.Drawing.Size(54, 13)
        Me.lblYPosition.TabIndex = 24
        Me.lblYPosition.Text = "Y-Position"
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdSetSurfaceSymbols)
        Me.pnlBottomFrame.Controls.Add(Me.cmdDeleteSurfaceFinish)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 496)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(832, 55)
        Me.pnlBottomFrame.TabIndex = 88
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 12)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 89
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'gbFont
        '
        Me.gbFont.Controls.Add(Me.lblPTS)
        Me.gbFont.Controls.Add(Me.NumFontSize)
        Me.gbFont.Controls.Add(Me.lblFontsize)
        Me.gbFont.Location = New System.Drawing.Point(12, 354)
        Me.gbFont.Name = "gbFont"
        Me.gbFont.Size = New System.Drawing.Size(366, 61)
        Me.gbFont.TabIndex = 89
        Me.gbFont.TabStop = False
        Me.gbFont.Text = "Schriftgröße"
        '
        'lblPTS
        '
        Me.lblPTS.AutoSize = True
        Me.lblPTS.Location = New System.Drawing.Point(243, 30)
        Me.lblPTS.Name = "lblPTS"
        Me.lblPTS.Size = New System.Drawing.Size(22, 13)
        Me.lblPTS.TabIndex = 2
        Me.lblPTS.Text = "Pts"
        '
        'NumFontSize
        '
        Me.NumFontSize.Location = New System.Drawing.Point(164, 28)
        Me.NumFontSize.Maximum = New Decimal(New Integer() {78, 0, 0, 0})
        Me.NumFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumFontSize.Name = "NumFontSize"
        Me.NumFontSize.Size = New System.Drawing.Size(73, 20)
        Me.NumFontSize.TabIndex = 1
        Me.NumFontSize.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblFontsize
        '
        Me.lblFontsize.AutoSize = True
        Me.lblFontsize.Location = New System.Drawing.Point(21, 30)
        Me.lblFontsize.Name = "lblFontsize"
        Me.lblFontsize.Size = New System.Drawing.Size(131, 13)
        Me.lblFontsize.TabIndex = 0
        Me.lblFontsize.Text = "Schriftgröße der Klammern"
        '
        'frmSurfaceFinish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(832, 551)
        Me.Controls.Add(Me.gbFont)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbPosition)
        Me.Controls.Add(Me.gbGeneralFinish)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSurfaceFinish"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGeneralFinish.ResumeLayout(False)
        Me.gbGeneralFinish.PerformLayout()
        Me.gbPosition.ResumeLayout(False)
        Me.gbPosition.PerformLayout()
        CType(Me.txtXPos0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYPos6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXPos10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.gbFont.ResumeLayout(False)
        Me.gbFont.PerformLayout()
        CType(Me.NumFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSetSurfaceSymbols As Button
    Friend WithEvents cmdEnd As Button
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents stdSFSMet As TextBox
    Friend WithEvents gbGeneralFinish As GroupBox
    Friend WithEvents txtRoughness As TextBox
    Friend WithEvents cmdRType As ComboBox
    Friend WithEvents obGrundlegend As RadioButton
    Friend WithEvents obSpanend As RadioButton
    Friend WithEvents obRoh As RadioButton
    Friend WithEvents cmdDeleteSurfaceFinish As Button
    Friend WithEvents gbPosition As GroupBox
    Friend WithEvents lblAHoch As Label
    Friend WithEvents lblAQuer As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txtXPos0 As NumericUpDown
    Friend WithEvents txtYPos1 As NumericUpDown
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents txtXPos1 As NumericUpDown
    Friend WithEvents txtYPos0 As NumericUpDown
    Friend WithEvents Label40 As Label
    Friend WithEvents lblB As Label
    Friend WithEvents lblC As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lblD As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents lblE As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents txtYPos5 As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents txtYPos4 As NumericUpDown
    Friend WithEvents Label31 As Label
    Friend WithEvents txtXPos2 As NumericUpDown
    Friend WithEvents txtYPos3 As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents txtXPos3 As NumericUpDown
    Friend WithEvents txtYPos2 As NumericUpDown
    Friend WithEvents Label34 As Label
    Friend WithEvents txtXPos4 As NumericUpDown
    Friend WithEvents Label35 As Label
    Friend WithEvents txtXPos5 As NumericUpDown
    Friend WithEvents Label36 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtYPos12 As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents txtXPos12 As NumericUpDown
    Friend WithEvents lblUserDefined As Label
    Friend WithEvents lblA4Quer As Label
    Friend WithEvents lblA4Hoch As Label
    Friend WithEvents Label As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblA3 As Label
    Friend WithEvents txtYPos11 As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblA2 As Label
    Friend WithEvents txtYPos10 As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblA1 As Label
    Friend WithEvents txtYPos9 As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblA0 As Label
    Friend WithEvents txtYPos8 As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtXPos6 As NumericUpDown
    Friend WithEvents txtYPos7 As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtXPos7 As NumericUpDown
    Friend WithEvents txtYPos6 As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtXPos8 As NumericUpDown
    Friend WithEvents txtXPos11 As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtXPos9 As NumericUpDown
    Friend WithEvents txtXPos10 As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents lblXPosition As Label
    Friend WithEvents lblYPosition As Label
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents txtRoughnessSpacing As TextBox
    Friend WithEvents txtMaxRoughness As TextBox
    Friend WithEvents txtMinRoughness As TextBox
    Friend WithEvents txtMaterialRemovalAllowance As TextBox
    Friend WithEvents gbFont As GroupBox
    Friend WithEvents lblPTS As Label
    Friend WithEvents NumFontSize As NumericUpDown
    Friend WithEvents lblFontsize As Label
End Class
