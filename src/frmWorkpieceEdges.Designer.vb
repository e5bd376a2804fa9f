<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkpieceEdges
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkpieceEdges))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbPosition = New System.Windows.Forms.GroupBox()
        Me.pnlSheetSize = New System.Windows.Forms.Panel()
        Me.lblAHoch = New System.Windows.Forms.Label()
        Me.lblAQuer = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtXPos0 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos1 = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtXPos1 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos0 = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.lblC = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblD = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtYPos5 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtYPos4 = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtXPos2 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos3 = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtXPos3 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos2 = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtXPos4 = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtXPos5 = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtYPos12 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtXPos12 = New System.Windows.Forms.NumericUpDown()
        Me.lblUserDefined = New System.Windows.Forms.Label()
        Me.lblA4Quer = New System.Windows.Forms.Label()
        Me.lblA4Hoch = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.txtYPos11 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.txtYPos10 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblA1 = New System.Windows.Forms.Label()
        Me.txtYPos9 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblA0 = New System.Windows.Forms.Label()
        Me.txtYPos8 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtXPos6 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos7 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtXPos7 = New System.Windows.Forms.NumericUpDown()
        Me.txtYPos6 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtXPos8 = New System.Windows.Forms.NumericUpDown()
        Me.txtXPos11 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtXPos9 = New System.Windows.Forms.NumericUpDown()
        Me.txtXPos10 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblXPosition = New System.Windows.Forms.Label()
        Me.lblYPosition = New System.Windows.Forms.Label()
        Me.gbDef1 = New System.Windows.Forms.GroupBox()
        Me.txtAllgemeinInnenUnten = New System.Windows.Forms.TextBox()
        Me.txtAllgemeinInnenOben = New System.Windows.Forms.TextBox()
        Me.txtAllgemeinAussenUnten = New System.Windows.Forms.TextBox()
        Me.txtAllgemeinAussenOben = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.gbAllgKanten = New System.Windows.Forms.GroupBox()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.gbSpezSymbole = New System.Windows.Forms.GroupBox()
        Me.gbDescription = New System.Windows.Forms.GroupBox()
        Me.lblGratrichtung = New System.Windows.Forms.Label()
        Me.lblReduMat = New System.Windows.Forms.Label()
        Me.lblMehrMat = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pbGrat1 = New System.Windows.Forms.PictureBox()
        Me.gbDef2 = New System.Windows.Forms.GroupBox()
        Me.rbGratBeliebig = New System.Windows.Forms.RadioButton()
        Me.rbGratVertikal = New System.Windows.Forms.RadioButton()
        Me.rbGratHorizontal = New System.Windows.Forms.RadioButton()
        Me.txtSpezHorizontal = New System.Windows.Forms.TextBox()
        Me.txtSpezVertikal = New System.Windows.Forms.TextBox()
        Me.txtSpezBeliebigUnten = New System.Windows.Forms.TextBox()
        Me.txtSpezBeliebigOben = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnGenerateSpecSign = New System.Windows.Forms.Button()
        Me.btnDeleteUnusedBlocks = New System.Windows.Forms.Button()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPosition.SuspendLayout()
        Me.pnlSheetSize.SuspendLayout()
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
        Me.gbDef1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAllgKanten.SuspendLayout()
        Me.gbSpezSymbole.SuspendLayout()
        Me.gbDescription.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGrat1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDef2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(944, 70)
        Me.pnlTopPanel.TabIndex = 70
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(312, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "WorkpieceEdges"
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
        'gbPosition
        '
        Me.gbPosition.Controls.Add(Me.pnlSheetSize)
        Me.gbPosition.Controls.Add(Me.lblXPosition)
        Me.gbPosition.Controls.Add(Me.lblYPosition)
        Me.gbPosition.Location = New System.Drawing.Point(328, 29)
        Me.gbPosition.Name = "gbPosition"
        Me.gbPosition.Size = New System.Drawing.Size(482, 218)
        Me.gbPosition.TabIndex = 82
        Me.gbPosition.TabStop = False
        Me.gbPosition.Text = "Position"
        '
        'pnlSheetSize
        '
        Me.pnlSheetSize.AutoScroll = True
        Me.pnlSheetSize.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.pnlSheetSize.Controls.Add(Me.lblAHoch)
        Me.pnlSheetSize.Controls.Add(Me.lblAQuer)
        Me.pnlSheetSize.Controls.Add(Me.Label25)
        Me.pnlSheetSize.Controls.Add(Me.Label27)
        Me.pnlSheetSize.Controls.Add(Me.Label37)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos0)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos1)
        Me.pnlSheetSize.Controls.Add(Me.Label38)
        Me.pnlSheetSize.Controls.Add(Me.Label39)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos1)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos0)
        Me.pnlSheetSize.Controls.Add(Me.Label40)
        Me.pnlSheetSize.Controls.Add(Me.lblB)
        Me.pnlSheetSize.Controls.Add(Me.lblC)
        Me.pnlSheetSize.Controls.Add(Me.Label23)
        Me.pnlSheetSize.Controls.Add(Me.Label24)
        Me.pnlSheetSize.Controls.Add(Me.lblD)
        Me.pnlSheetSize.Controls.Add(Me.Label26)
        Me.pnlSheetSize.Controls.Add(Me.lblE)
        Me.pnlSheetSize.Controls.Add(Me.Label28)
        Me.pnlSheetSize.Controls.Add(Me.Label29)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos5)
        Me.pnlSheetSize.Controls.Add(Me.Label30)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos4)
        Me.pnlSheetSize.Controls.Add(Me.Label31)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos2)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos3)
        Me.pnlSheetSize.Controls.Add(Me.Label32)
        Me.pnlSheetSize.Controls.Add(Me.Label33)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos3)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos2)
        Me.pnlSheetSize.Controls.Add(Me.Label34)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos4)
        Me.pnlSheetSize.Controls.Add(Me.Label35)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos5)
        Me.pnlSheetSize.Controls.Add(Me.Label36)
        Me.pnlSheetSize.Controls.Add(Me.Label20)
        Me.pnlSheetSize.Controls.Add(Me.Label19)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos12)
        Me.pnlSheetSize.Controls.Add(Me.Label18)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos12)
        Me.pnlSheetSize.Controls.Add(Me.lblUserDefined)
        Me.pnlSheetSize.Controls.Add(Me.lblA4Quer)
        Me.pnlSheetSize.Controls.Add(Me.lblA4Hoch)
        Me.pnlSheetSize.Controls.Add(Me.Label)
        Me.pnlSheetSize.Controls.Add(Me.Label17)
        Me.pnlSheetSize.Controls.Add(Me.Label1)
        Me.pnlSheetSize.Controls.Add(Me.lblA3)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos11)
        Me.pnlSheetSize.Controls.Add(Me.Label16)
        Me.pnlSheetSize.Controls.Add(Me.Label2)
        Me.pnlSheetSize.Controls.Add(Me.lblA2)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos10)
        Me.pnlSheetSize.Controls.Add(Me.Label15)
        Me.pnlSheetSize.Controls.Add(Me.Label3)
        Me.pnlSheetSize.Controls.Add(Me.lblA1)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos9)
        Me.pnlSheetSize.Controls.Add(Me.Label14)
        Me.pnlSheetSize.Controls.Add(Me.Label4)
        Me.pnlSheetSize.Controls.Add(Me.lblA0)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos8)
        Me.pnlSheetSize.Controls.Add(Me.Label13)
        Me.pnlSheetSize.Controls.Add(Me.Label5)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos6)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos7)
        Me.pnlSheetSize.Controls.Add(Me.Label12)
        Me.pnlSheetSize.Controls.Add(Me.Label6)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos7)
        Me.pnlSheetSize.Controls.Add(Me.txtYPos6)
        Me.pnlSheetSize.Controls.Add(Me.Label11)
        Me.pnlSheetSize.Controls.Add(Me.Label7)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos8)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos11)
        Me.pnlSheetSize.Controls.Add(Me.Label10)
        Me.pnlSheetSize.Controls.Add(Me.Label8)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos9)
        Me.pnlSheetSize.Controls.Add(Me.txtXPos10)
        Me.pnlSheetSize.Controls.Add(Me.Label9)
        Me.pnlSheetSize.Location = New System.Drawing.Point(6, 32)
        Me.pnlSheetSize.Name = "pnlSheetSize"
        Me.pnlSheetSize.Size = New System.Drawing.Size(470, 180)
        Me.pnlSheetSize.TabIndex = 63
        '
        'lblAHoch
        '
        Me.lblAHoch.AutoSize = True
        Me.lblAHoch.Location = New System.Drawing.Point(25, 38)
        Me.lblAHoch.Name = "lblAHoch"
        Me.lblAHoch.Size = New System.Drawing.Size(49, 13)
        Me.lblAHoch.TabIndex = 231
        Me.lblAHoch.Text = "A - Hoch"
        Me.lblAHoch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAQuer
        '
        Me.lblAQuer.AutoSize = True
        Me.lblAQuer.Location = New System.Drawing.Point(26, 12)
        Me.lblAQuer.Name = "lblAQuer"
        Me.lblAQuer.Size = New System.Drawing.Size(46, 13)
        Me.lblAQuer.TabIndex = 229
        Me.lblAQuer.Text = "A - Quer"
        Me.lblAQuer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(349, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 235
        Me.Label25.Text = "(279 x 216)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(349, 38)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 236
        Me.Label27.Text = "(216 x 279)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(295, 38)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 13)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "mm"
        '
        'txtXPos0
        '
        Me.txtXPos0.Location = New System.Drawing.Point(118, 8)
        Me.txtXPos0.Maximum = New Decimal(New Integer() {279, 0, 0, 0})
        Me.txtXPos0.Name = "txtXPos0"
        Me.txtXPos0.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos0.TabIndex = 230
        '
        'txtYPos1
        '
        Me.txtYPos1.Location = New System.Drawing.Point(227, 34)
        Me.txtYPos1.Maximum = New Decimal(New Integer() {279, 0, 0, 0})
        Me.txtYPos1.Name = "txtYPos1"
        Me.txtYPos1.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos1.TabIndex = 234
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(295, 12)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(23, 13)
        Me.Label38.TabIndex = 239
        Me.Label38.Text = "mm"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(186, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 237
        Me.Label39.Text = "mm"
        '
        'txtXPos1
        '
        Me.txtXPos1.Location = New System.Drawing.Point(118, 34)
        Me.txtXPos1.Maximum = New Decimal(New Integer() {216, 0, 0, 0})
        Me.txtXPos1.Name = "txtXPos1"
        Me.txtXPos1.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos1.TabIndex = 232
        '
        'txtYPos0
        '
        Me.txtYPos0.Location = New System.Drawing.Point(227, 8)
        Me.txtYPos0.Maximum = New Decimal(New Integer() {216, 0, 0, 0})
        Me.txtYPos0.Name = "txtYPos0"
        Me.txtYPos0.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos0.TabIndex = 233
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(186, 38)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 238
        Me.Label40.Text = "mm"
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.Location = New System.Drawing.Point(42, 64)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(14, 13)
        Me.lblB.TabIndex = 205
        Me.lblB.Text = "B"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblC
        '
        Me.lblC.AutoSize = True
        Me.lblC.Location = New System.Drawing.Point(42, 90)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(14, 13)
        Me.lblC.TabIndex = 206
        Me.lblC.Text = "C"
        Me.lblC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(349, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 217
        Me.Label23.Text = "(432 x 297)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(349, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 218
        Me.Label24.Text = "(559 x 432)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblD
        '
        Me.lblD.AutoSize = True
        Me.lblD.Location = New System.Drawing.Point(42, 116)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(15, 13)
        Me.lblD.TabIndex = 207
        Me.lblD.Text = "D"
        Me.lblD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(349, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 219
        Me.Label26.Text = "(864 x 559)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblE
        '
        Me.lblE.AutoSize = True
        Me.lblE.Location = New System.Drawing.Point(42, 142)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(14, 13)
        Me.lblE.TabIndex = 208
        Me.lblE.Text = "E"
        Me.lblE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(295, 142)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 228
        Me.Label28.Text = "mm"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(346, 142)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 220
        Me.Label29.Text = "(1118 x 864)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos5
        '
        Me.txtYPos5.Location = New System.Drawing.Point(227, 138)
        Me.txtYPos5.Maximum = New Decimal(New Integer() {864, 0, 0, 0})
        Me.txtYPos5.Name = "txtYPos5"
        Me.txtYPos5.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos5.TabIndex = 216
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(295, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 13)
        Me.Label30.TabIndex = 227
        Me.Label30.Text = "mm"
        '
        'txtYPos4
        '
        Me.txtYPos4.Location = New System.Drawing.Point(227, 112)
        Me.txtYPos4.Maximum = New Decimal(New Integer() {559, 0, 0, 0})
        Me.txtYPos4.Name = "txtYPos4"
        Me.txtYPos4.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos4.TabIndex = 215
        Me.txtYPos4.Value = New Decimal(New Integer() {297, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(295, 90)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(23, 13)
        Me.Label31.TabIndex = 226
        Me.Label31.Text = "mm"
        '
        'txtXPos2
        '
        Me.txtXPos2.Location = New System.Drawing.Point(118, 60)
        Me.txtXPos2.Maximum = New Decimal(New Integer() {432, 0, 0, 0})
        Me.txtXPos2.Name = "txtXPos2"
        Me.txtXPos2.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos2.TabIndex = 209
        '
        'txtYPos3
        '
        Me.txtYPos3.Location = New System.Drawing.Point(227, 86)
        Me.txtYPos3.Maximum = New Decimal(New Integer() {432, 0, 0, 0})
        Me.txtYPos3.Name = "txtYPos3"
        Me.txtYPos3.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos3.TabIndex = 214
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(295, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(23, 13)
        Me.Label32.TabIndex = 225
        Me.Label32.Text = "mm"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(186, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 13)
        Me.Label33.TabIndex = 221
        Me.Label33.Text = "mm"
        '
        'txtXPos3
        '
        Me.txtXPos3.Location = New System.Drawing.Point(118, 86)
        Me.txtXPos3.Maximum = New Decimal(New Integer() {559, 0, 0, 0})
        Me.txtXPos3.Name = "txtXPos3"
        Me.txtXPos3.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos3.TabIndex = 210
        '
        'txtYPos2
        '
        Me.txtYPos2.Location = New System.Drawing.Point(227, 60)
        Me.txtYPos2.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos2.Name = "txtYPos2"
        Me.txtYPos2.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos2.TabIndex = 213
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(186, 90)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 13)
        Me.Label34.TabIndex = 222
        Me.Label34.Text = "mm"
        '
        'txtXPos4
        '
        Me.txtXPos4.Location = New System.Drawing.Point(118, 112)
        Me.txtXPos4.Maximum = New Decimal(New Integer() {864, 0, 0, 0})
        Me.txtXPos4.Name = "txtXPos4"
        Me.txtXPos4.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos4.TabIndex = 211
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(186, 116)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 13)
        Me.Label35.TabIndex = 223
        Me.Label35.Text = "mm"
        '
        'txtXPos5
        '
        Me.txtXPos5.Location = New System.Drawing.Point(118, 138)
        Me.txtXPos5.Maximum = New Decimal(New Integer() {1118, 0, 0, 0})
        Me.txtXPos5.Name = "txtXPos5"
        Me.txtXPos5.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos5.TabIndex = 212
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(186, 142)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 13)
        Me.Label36.TabIndex = 224
        Me.Label36.Text = "mm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(346, 324)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 204
        Me.Label20.Text = "(???? x ???)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(295, 324)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 203
        Me.Label19.Text = "mm"
        '
        'txtYPos12
        '
        Me.txtYPos12.Location = New System.Drawing.Point(227, 320)
        Me.txtYPos12.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.txtYPos12.Name = "txtYPos12"
        Me.txtYPos12.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos12.TabIndex = 202
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(186, 324)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 13)
        Me.Label18.TabIndex = 201
        Me.Label18.Text = "mm"
        '
        'txtXPos12
        '
        Me.txtXPos12.Location = New System.Drawing.Point(118, 320)
        Me.txtXPos12.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.txtXPos12.Name = "txtXPos12"
        Me.txtXPos12.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos12.TabIndex = 200
        '
        'lblUserDefined
        '
        Me.lblUserDefined.Location = New System.Drawing.Point(5, 320)
        Me.lblUserDefined.Name = "lblUserDefined"
        Me.lblUserDefined.Size = New System.Drawing.Size(93, 20)
        Me.lblUserDefined.TabIndex = 199
        Me.lblUserDefined.Text = "Benutzerdefiniert"
        Me.lblUserDefined.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA4Quer
        '
        Me.lblA4Quer.AutoSize = True
        Me.lblA4Quer.Location = New System.Drawing.Point(23, 166)
        Me.lblA4Quer.Name = "lblA4Quer"
        Me.lblA4Quer.Size = New System.Drawing.Size(52, 13)
        Me.lblA4Quer.TabIndex = 163
        Me.lblA4Quer.Text = "A4 - Quer"
        Me.lblA4Quer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA4Hoch
        '
        Me.lblA4Hoch.AutoSize = True
        Me.lblA4Hoch.Location = New System.Drawing.Point(22, 194)
        Me.lblA4Hoch.Name = "lblA4Hoch"
        Me.lblA4Hoch.Size = New System.Drawing.Size(55, 13)
        Me.lblA4Hoch.TabIndex = 164
        Me.lblA4Hoch.Text = "A4 - Hoch"
        Me.lblA4Hoch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(349, 166)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(60, 13)
        Me.Label.TabIndex = 181
        Me.Label.Text = "(297 x 210)"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(295, 298)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "mm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(349, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "(210 x 297)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Location = New System.Drawing.Point(39, 220)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(20, 13)
        Me.lblA3.TabIndex = 165
        Me.lblA3.Text = "A3"
        Me.lblA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos11
        '
        Me.txtYPos11.Location = New System.Drawing.Point(227, 294)
        Me.txtYPos11.Maximum = New Decimal(New Integer() {841, 0, 0, 0})
        Me.txtYPos11.Name = "txtYPos11"
        Me.txtYPos11.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos11.TabIndex = 180
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(295, 272)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(349, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "(420 x 297)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Location = New System.Drawing.Point(39, 246)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(20, 13)
        Me.lblA2.TabIndex = 166
        Me.lblA2.Text = "A2"
        Me.lblA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos10
        '
        Me.txtYPos10.Location = New System.Drawing.Point(227, 268)
        Me.txtYPos10.Maximum = New Decimal(New Integer() {594, 0, 0, 0})
        Me.txtYPos10.Name = "txtYPos10"
        Me.txtYPos10.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos10.TabIndex = 179
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(295, 246)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 196
        Me.Label15.Text = "mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(349, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "(594 x 420)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA1
        '
        Me.lblA1.AutoSize = True
        Me.lblA1.Location = New System.Drawing.Point(39, 272)
        Me.lblA1.Name = "lblA1"
        Me.lblA1.Size = New System.Drawing.Size(20, 13)
        Me.lblA1.TabIndex = 167
        Me.lblA1.Text = "A1"
        Me.lblA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos9
        '
        Me.txtYPos9.Location = New System.Drawing.Point(227, 242)
        Me.txtYPos9.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.txtYPos9.Name = "txtYPos9"
        Me.txtYPos9.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos9.TabIndex = 178
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(295, 220)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 195
        Me.Label14.Text = "mm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(349, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 185
        Me.Label4.Text = "(841 x 594)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblA0
        '
        Me.lblA0.AutoSize = True
        Me.lblA0.Location = New System.Drawing.Point(39, 298)
        Me.lblA0.Name = "lblA0"
        Me.lblA0.Size = New System.Drawing.Size(20, 13)
        Me.lblA0.TabIndex = 168
        Me.lblA0.Text = "A0"
        Me.lblA0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYPos8
        '
        Me.txtYPos8.Location = New System.Drawing.Point(227, 216)
        Me.txtYPos8.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos8.Name = "txtYPos8"
        Me.txtYPos8.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos8.TabIndex = 177
        Me.txtYPos8.Value = New Decimal(New Integer() {297, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(295, 194)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 194
        Me.Label13.Text = "mm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(346, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "(1189 x 841)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtXPos6
        '
        Me.txtXPos6.Location = New System.Drawing.Point(118, 164)
        Me.txtXPos6.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtXPos6.Name = "txtXPos6"
        Me.txtXPos6.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos6.TabIndex = 169
        '
        'txtYPos7
        '
        Me.txtYPos7.Location = New System.Drawing.Point(227, 190)
        Me.txtYPos7.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.txtYPos7.Name = "txtYPos7"
        Me.txtYPos7.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos7.TabIndex = 176
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(295, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 193
        Me.Label12.Text = "mm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(186, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 187
        Me.Label6.Text = "mm"
        '
        'txtXPos7
        '
        Me.txtXPos7.Location = New System.Drawing.Point(118, 190)
        Me.txtXPos7.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.txtXPos7.Name = "txtXPos7"
        Me.txtXPos7.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos7.TabIndex = 170
        '
        'txtYPos6
        '
        Me.txtYPos6.Location = New System.Drawing.Point(227, 164)
        Me.txtYPos6.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.txtYPos6.Name = "txtYPos6"
        Me.txtYPos6.Size = New System.Drawing.Size(62, 20)
        Me.txtYPos6.TabIndex = 175
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(186, 298)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 192
        Me.Label11.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(186, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "mm"
        '
        'txtXPos8
        '
        Me.txtXPos8.Location = New System.Drawing.Point(118, 216)
        Me.txtXPos8.Maximum = New Decimal(New Integer() {420, 0, 0, 0})
        Me.txtXPos8.Name = "txtXPos8"
        Me.txtXPos8.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos8.TabIndex = 171
        '
        'txtXPos11
        '
        Me.txtXPos11.Location = New System.Drawing.Point(118, 294)
        Me.txtXPos11.Maximum = New Decimal(New Integer() {1189, 0, 0, 0})
        Me.txtXPos11.Name = "txtXPos11"
        Me.txtXPos11.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos11.TabIndex = 174
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(186, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 13)
        Me.Label10.TabIndex = 191
        Me.Label10.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(186, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 189
        Me.Label8.Text = "mm"
        '
        'txtXPos9
        '
        Me.txtXPos9.Location = New System.Drawing.Point(118, 242)
        Me.txtXPos9.Maximum = New Decimal(New Integer() {594, 0, 0, 0})
        Me.txtXPos9.Name = "txtXPos9"
        Me.txtXPos9.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos9.TabIndex = 172
        '
        'txtXPos10
        '
        Me.txtXPos10.Location = New System.Drawing.Point(118, 268)
        Me.txtXPos10.Maximum = New Decimal(New Integer() {841, 0, 0, 0})
        Me.txtXPos10.Name = "txtXPos10"
        Me.txtXPos10.Size = New System.Drawing.Size(62, 20)
        Me.txtXPos10.TabIndex = 173
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(186, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 190
        Me.Label9.Text = "mm"
        '
        'lblXPosition
        '
        Me.lblXPosition.AutoSize = True
        Me.lblXPosition.Location = New System.Drawing.Point(124, 16)
        Me.lblXPosition.Name = "lblXPosition"
        Me.lblXPosition.Size = New System.Drawing.Size(54, 13)
        Me.lblXPosition.TabIndex = 61
        Me.lblXPosition.Text = "X-Position"
        '
        'lblYPosition
        '
        Me.lblYPosition.AutoSize = True
        Me.lblYPosition.Location = New System.Drawing.Point(231, 16)
        Me.lblYPosition.Name = "lblYPosition"
        Me.lblYPosition.Size = New System.Drawing.Size(54, 13)
        Me.lblYPosition.TabIndex = 62
        Me.lblYPosition.Text = "Y-Position"
        '
        'gbDef1
        '
        Me.gbDef1.Controls.Add(Me.txtAllgemeinInnenUnten)
        Me.gbDef1.Controls.Add(Me.txtAllgemeinInnenOben)
        Me.gbDef1.Controls.Add(Me.txtAllgemeinAussenUnten)
        Me.gbDef1.Controls.Add(Me.txtAllgemeinAussenOben)
        Me.gbDef1.Controls.Add(Me.PictureBox2)
        Me.gbDef1.Location = New System.Drawing.Point(15, 29)
        Me.gbDef1.Name = "gbDef1"
        Me.gbDef1.Size = New System.Drawing.Size(307, 218)
        Me.gbDef1.TabIndex = 0
        Me.gbDef1.TabStop = False
        Me.gbDef1.Text = "Definition"
        '
        'txtAllgemeinInnenUnten
        '
        Me.txtAllgemeinInnenUnten.Location = New System.Drawing.Point(228, 86)
        Me.txtAllgemeinInnenUnten.Name = "txtAllgemeinInnenUnten"
        Me.txtAllgemeinInnenUnten.Size = New System.Drawing.Size(37, 20)
        Me.txtAllgemeinInnenUnten.TabIndex = 4
        Me.txtAllgemeinInnenUnten.Text = "+0,2"
        '
        'txtAllgemeinInnenOben
        '
        Me.txtAllgemeinInnenOben.Location = New System.Drawing.Point(228, 65)
        Me.txtAllgemeinInnenOben.Name = "txtAllgemeinInnenOben"
        Me.txtAllgemeinInnenOben.Size = New System.Drawing.Size(37, 20)
        Me.txtAllgemeinInnenOben.TabIndex = 3
        Me.txtAllgemeinInnenOben.Text = "+0,5"
        '
        'txtAllgemeinAussenUnten
        '
        Me.txtAllgemeinAussenUnten.Location = New System.Drawing.Point(114, 86)
        Me.txtAllgemeinAussenUnten.Name = "txtAllgemeinAussenUnten"
        Me.txtAllgemeinAussenUnten.Size = New System.Drawing.Size(37, 20)
        Me.txtAllgemeinAussenUnten.TabIndex = 2
        Me.txtAllgemeinAussenUnten.Text = "-0,1"
        '
        'txtAllgemeinAussenOben
        '
        Me.txtAllgemeinAussenOben.Location = New System.Drawing.Point(114, 65)
        Me.txtAllgemeinAussenOben.Name = "txtAllgemeinAussenOben"
        Me.txtAllgemeinAussenOben.Size = New System.Drawing.Size(37, 20)
        Me.txtAllgemeinAussenOben.TabIndex = 1
        Me.txtAllgemeinAussenOben.Text = "-0,5"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(13, 78)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(275, 104)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnd.Location = New System.Drawing.Point(832, 14)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 30)
        Me.btnEnd.TabIndex = 72
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbAllgKanten
        '
        Me.gbAllgKanten.Controls.Add(Me.btnGenerate)
        Me.gbAllgKanten.Controls.Add(Me.gbDef1)
        Me.gbAllgKanten.Controls.Add(Me.gbPosition)
        Me.gbAllgKanten.Location = New System.Drawing.Point(12, 90)
        Me.gbAllgKanten.Name = "gbAllgKanten"
        Me.gbAllgKanten.Size = New System.Drawing.Size(920, 268)
        Me.gbAllgKanten.TabIndex = 83
        Me.gbAllgKanten.TabStop = False
        Me.gbAllgKanten.Text = "Allgemeine Kantensymbole"
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(816, 35)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(94, 212)
        Me.btnGenerate.TabIndex = 83
        Me.btnGenerate.Text = "Erstellen und einfügen"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'gbSpezSymbole
        '
        Me.gbSpezSymbole.Controls.Add(Me.gbDescription)
        Me.gbSpezSymbole.Controls.Add(Me.PictureBox5)
        Me.gbSpezSymbole.Controls.Add(Me.PictureBox4)
        Me.gbSpezSymbole.Controls.Add(Me.PictureBox1)
        Me.gbSpezSymbole.Controls.Add(Me.pbGrat1)
        Me.gbSpezSymbole.Controls.Add(Me.gbDef2)
        Me.gbSpezSymbole.Controls.Add(Me.btnGenerateSpecSign)
        Me.gbSpezSymbole.Location = New System.Drawing.Point(13, 364)
        Me.gbSpezSymbole.Name = "gbSpezSymbole"
        Me.gbSpezSymbole.Size = New System.Drawing.Size(919, 226)
        Me.gbSpezSymbole.TabIndex = 84
        Me.gbSpezSymbole.TabStop = False
        Me.gbSpezSymbole.Text = "Speziefische Kantensymbole"
        '
        'gbDescription
        '
        Me.gbDescription.Controls.Add(Me.lblGratrichtung)
        Me.gbDescription.Controls.Add(Me.lblReduMat)
        Me.gbDescription.Controls.Add(Me.lblMehrMat)
        Me.gbDescription.Location = New System.Drawing.Point(372, 9)
        Me.gbDescription.Name = "gbDescription"
        Me.gbDescription.Size = New System.Drawing.Size(210, 108)
        Me.gbDescription.TabIndex = 94
        Me.gbDescription.TabStop = False
        '
        'lblGratrichtung
        '
        Me.lblGratrichtung.AutoSize = True
        Me.lblGratrichtung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGratrichtung.Location = New System.Drawing.Point(22, 16)
        Me.lblGratrichtung.Name = "lblGratrichtung"
        Me.lblGratrichtung.Size = New System.Drawing.Size(91, 16)
        Me.lblGratrichtung.TabIndex = 91
        Me.lblGratrichtung.Text = "Gratrichtung"
        '
        'lblReduMat
        '
        Me.lblReduMat.AutoSize = True
        Me.lblReduMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReduMat.Location = New System.Drawing.Point(22, 74)
        Me.lblReduMat.Name = "lblReduMat"
        Me.lblReduMat.Size = New System.Drawing.Size(132, 16)
        Me.lblReduMat.TabIndex = 93
        Me.lblReduMat.Text = "[-] Materialabtragung"
        '
        'lblMehrMat
        '
        Me.lblMehrMat.AutoSize = True
        Me.lblMehrMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMehrMat.Location = New System.Drawing.Point(22, 48)
        Me.lblMehrMat.Name = "lblMehrMat"
        Me.lblMehrMat.Size = New System.Drawing.Size(131, 16)
        Me.lblMehrMat.TabIndex = 92
        Me.lblMehrMat.Text = "[+] Materialüberhang"
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(588, 121)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(210, 100)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 90
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(588, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(210, 109)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 89
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(372, 121)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'pbGrat1
        '
        Me.pbGrat1.Image = CType(resources.GetObject("pbGrat1.Image"), System.Drawing.Image)
        Me.pbGrat1.Location = New System.Drawing.Point(637, 131)
        Me.pbGrat1.Name = "pbGrat1"
        Me.pbGrat1.Size = New System.Drawing.Size(0, 0)
        Me.pbGrat1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbGrat1.TabIndex = 87
        Me.pbGrat1.TabStop = False
        '
        'gbDef2
        '
        Me.gbDef2.Controls.Add(Me.rbGratBeliebig)
        Me.gbDef2.Controls.Add(Me.rbGratVertikal)
        Me.gbDef2.Controls.Add(Me.rbGratHorizontal)
        Me.gbDef2.Controls.Add(Me.txtSpezHorizontal)
        Me.gbDef2.Controls.Add(Me.txtSpezVertikal)
        Me.gbDef2.Controls.Add(Me.txtSpezBeliebigUnten)
        Me.gbDef2.Controls.Add(Me.txtSpezBeliebigOben)
        Me.gbDef2.Controls.Add(Me.PictureBox3)
        Me.gbDef2.Location = New System.Drawing.Point(14, 31)
        Me.gbDef2.Name = "gbDef2"
        Me.gbDef2.Size = New System.Drawing.Size(307, 177)
        Me.gbDef2.TabIndex = 86
        Me.gbDef2.TabStop = False
        Me.gbDef2.Text = "Definition"
        '
        'rbGratBeliebig
        '
        Me.rbGratBeliebig.AutoSize = True
        Me.rbGratBeliebig.Checked = True
        Me.rbGratBeliebig.Location = New System.Drawing.Point(200, 83)
        Me.rbGratBeliebig.Name = "rbGratBeliebig"
        Me.rbGratBeliebig.Size = New System.Drawing.Size(14, 13)
        Me.rbGratBeliebig.TabIndex = 92
        Me.rbGratBeliebig.TabStop = True
        Me.rbGratBeliebig.UseVisualStyleBackColor = True
        '
        'rbGratVertikal
        '
        Me.rbGratVertikal.AutoSize = True
        Me.rbGratVertikal.Location = New System.Drawing.Point(170, 37)
        Me.rbGratVertikal.Name = "rbGratVertikal"
        Me.rbGratVertikal.Size = New System.Drawing.Size(14, 13)
        Me.rbGratVertikal.TabIndex = 91
        Me.rbGratVertikal.UseVisualStyleBackColor = True
        '
        'rbGratHorizontal
        '
        Me.rbGratHorizontal.AutoSize = True
        Me.rbGratHorizontal.Location = New System.Drawing.Point(251, 111)
        Me.rbGratHorizontal.Name = "rbGratHorizontal"
        Me.rbGratHorizontal.Size = New System.Drawing.Size(14, 13)
        Me.rbGratHorizontal.TabIndex = 90
        Me.rbGratHorizontal.UseVisualStyleBackColor = True
        '
        'txtSpezHorizontal
        '
        Me.txtSpezHorizontal.Location = New System.Drawing.Point(208, 108)
        Me.txtSpezHorizontal.Name = "txtSpezHorizontal"
        Me.txtSpezHorizontal.Size = New System.Drawing.Size(37, 20)
        Me.txtSpezHorizontal.TabIndex = 89
        Me.txtSpezHorizontal.Text = "+0,2"
        '
        'txtSpezVertikal
        '
        Me.txtSpezVertikal.Location = New System.Drawing.Point(127, 34)
        Me.txtSpezVertikal.Name = "txtSpezVertikal"
        Me.txtSpezVertikal.Size = New System.Drawing.Size(37, 20)
        Me.txtSpezVertikal.TabIndex = 88
        Me.txtSpezVertikal.Text = "+0,5"
        '
        'txtSpezBeliebigUnten
        '
        Me.txtSpezBeliebigUnten.Location = New System.Drawing.Point(157, 88)
        Me.txtSpezBeliebigUnten.Name = "txtSpezBeliebigUnten"
        Me.txtSpezBeliebigUnten.Size = New System.Drawing.Size(37, 20)
        Me.txtSpezBeliebigUnten.TabIndex = 87
        Me.txtSpezBeliebigUnten.Text = "-0,2"
        '
        'txtSpezBeliebigOben
        '
        Me.txtSpezBeliebigOben.Location = New System.Drawing.Point(157, 67)
        Me.txtSpezBeliebigOben.Name = "txtSpezBeliebigOben"
        Me.txtSpezBeliebigOben.Size = New System.Drawing.Size(37, 20)
        Me.txtSpezBeliebigOben.TabIndex = 86
        Me.txtSpezBeliebigOben.Text = "-0,5"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(45, 67)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(243, 103)
        Me.PictureBox3.TabIndex = 85
        Me.PictureBox3.TabStop = False
        '
        'btnGenerateSpecSign
        '
        Me.btnGenerateSpecSign.Location = New System.Drawing.Point(819, 13)
        Me.btnGenerateSpecSign.Name = "btnGenerateSpecSign"
        Me.btnGenerateSpecSign.Size = New System.Drawing.Size(94, 207)
        Me.btnGenerateSpecSign.TabIndex = 84
        Me.btnGenerateSpecSign.Text = "Erstellen und einfügen"
        Me.btnGenerateSpecSign.UseVisualStyleBackColor = True
        '
        'btnDeleteUnusedBlocks
        '
        Me.btnDeleteUnusedBlocks.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleteUnusedBlocks.Location = New System.Drawing.Point(591, 14)
        Me.btnDeleteUnusedBlocks.Name = "btnDeleteUnusedBlocks"
        Me.btnDeleteUnusedBlocks.Size = New System.Drawing.Size(235, 30)
        Me.btnDeleteUnusedBlocks.TabIndex = 85
        Me.btnDeleteUnusedBlocks.Text = "Unbenutzte Blöcke entfernen"
        Me.btnDeleteUnusedBlocks.UseVisualStyleBackColor = True
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackToMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 14)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(120, 30)
        Me.btnBackToMenu.TabIndex = 86
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.Controls.Add(Me.btnDeleteUnusedBlocks)
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 606)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(944, 55)
        Me.pnlBottomFrame.TabIndex = 115
        '
        'frmWorkpieceEdges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(944, 661)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbSpezSymbole)
        Me.Controls.Add(Me.gbAllgKanten)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmWorkpieceEdges"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPosition.ResumeLayout(False)
        Me.gbPosition.PerformLayout()
        Me.pnlSheetSize.ResumeLayout(False)
        Me.pnlSheetSize.PerformLayout()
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
        Me.gbDef1.ResumeLayout(False)
        Me.gbDef1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAllgKanten.ResumeLayout(False)
        Me.gbSpezSymbole.ResumeLayout(False)
        Me.gbDescription.ResumeLayout(False)
        Me.gbDescription.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGrat1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDef2.ResumeLayout(False)
        Me.gbDef2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents gbDef1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbPosition As System.Windows.Forms.GroupBox
    Friend WithEvents lblXPosition As System.Windows.Forms.Label
    Friend WithEvents lblYPosition As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtAllgemeinAussenOben As System.Windows.Forms.TextBox
    Friend WithEvents txtAllgemeinAussenUnten As System.Windows.Forms.TextBox
    Friend WithEvents txtAllgemeinInnenUnten As System.Windows.Forms.TextBox
    Friend WithEvents txtAllgemeinInnenOben As System.Windows.Forms.TextBox
    Friend WithEvents gbAllgKanten As System.Windows.Forms.GroupBox
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents gbSpezSymbole As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnGenerateSpecSign As System.Windows.Forms.Button
    Friend WithEvents gbDef2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSpezHorizontal As System.Windows.Forms.TextBox
    Friend WithEvents txtSpezVertikal As System.Windows.Forms.TextBox
    Friend WithEvents txtSpezBeliebigUnten As System.Windows.Forms.TextBox
    Friend WithEvents txtSpezBeliebigOben As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteUnusedBlocks As System.Windows.Forms.Button
    Friend WithEvents rbGratBeliebig As System.Windows.Forms.RadioButton
    Friend WithEvents rbGratVertikal As System.Windows.Forms.RadioButton
    Friend WithEvents rbGratHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents pbGrat1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents gbDescription As System.Windows.Forms.GroupBox
    Friend WithEvents lblGratrichtung As System.Windows.Forms.Label
    Friend WithEvents lblReduMat As System.Windows.Forms.Label
    Friend WithEvents lblMehrMat As System.Windows.Forms.Label
    Friend WithEvents pnlSheetSize As System.Windows.Forms.Panel
    Friend WithEvents lblAHoch As System.Windows.Forms.Label
    Friend WithEvents lblAQuer As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtXPos0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtXPos1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblB As System.Windows.Forms.Label
    Friend WithEvents lblC As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblE As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtYPos5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtYPos4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtXPos2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtXPos3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtXPos4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtXPos5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtYPos12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtXPos12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUserDefined As System.Windows.Forms.Label
    Friend WithEvents lblA4Quer As System.Windows.Forms.Label
    Friend WithEvents lblA4Hoch As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblA3 As System.Windows.Forms.Label
    Friend WithEvents txtYPos11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents txtYPos10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblA1 As System.Windows.Forms.Label
    Friend WithEvents txtYPos9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblA0 As System.Windows.Forms.Label
    Friend WithEvents txtYPos8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtXPos6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtXPos7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtYPos6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtXPos8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtXPos11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtXPos9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtXPos10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
