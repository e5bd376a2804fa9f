<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartCostings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartCostings))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.gbPricingOptions = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnGenerateEquation = New System.Windows.Forms.Button()
        Me.txtSelectedDimension = New System.Windows.Forms.TextBox()
        Me.cbWeightUnit = New System.Windows.Forms.ComboBox()
        Me.lblXPerWeigth = New System.Windows.Forms.Label()
        Me.cbLengthUnit = New System.Windows.Forms.ComboBox()
        Me.lblXPerLength = New System.Windows.Forms.Label()
        Me.lblXPerUnit = New System.Windows.Forms.Label()
        Me.NumPricePerWeight = New System.Windows.Forms.NumericUpDown()
        Me.NumPricePerLength = New System.Windows.Forms.NumericUpDown()
        Me.numPricePerUnit = New System.Windows.Forms.NumericUpDown()
        Me.rbPricePerWeigth = New System.Windows.Forms.RadioButton()
        Me.rbPricePerLength = New System.Windows.Forms.RadioButton()
        Me.rbPricePerUnit = New System.Windows.Forms.RadioButton()
        Me.rbAddThisConfiguration = New System.Windows.Forms.RadioButton()
        Me.rbAddAllConfigurations = New System.Windows.Forms.RadioButton()
        Me.gbProperties = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblCreateProp = New System.Windows.Forms.Label()
        Me.btnSetProperties = New System.Windows.Forms.Button()
        Me.gbRemovePricingInfo = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbDelFromThisConfiguration = New System.Windows.Forms.RadioButton()
        Me.rbDelFromAllConfigurations = New System.Windows.Forms.RadioButton()
        Me.btnDelPriceInfo = New System.Windows.Forms.Button()
        Me.chkDelEquAndProp = New System.Windows.Forms.CheckBox()
        Me.chkDelProp = New System.Windows.Forms.CheckBox()
        Me.gbCurrencySettings = New System.Windows.Forms.GroupBox()
        Me.tglCurrencyUnitLock = New System.Windows.Forms.CheckBox()
        Me.txtCurrencyUnit = New System.Windows.Forms.TextBox()
        Me.lblCurrencySettings = New System.Windows.Forms.Label()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.gbPricingOptions.SuspendLayout()
        CType(Me.NumPricePerWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumPricePerLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPricePerUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProperties.SuspendLayout()
        Me.gbRemovePricingInfo.SuspendLayout()
        Me.gbCurrencySettings.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1143, 104)
        Me.pnlTopPanel.TabIndex = 22
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(368, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartCostings"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(14, 16)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(72, 72)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 762)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1143, 82)
        Me.pnlBottomFrame.TabIndex = 39
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(18, 20)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 39
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(975, 18)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(150, 45)
        Me.btnEnd.TabIndex = 33
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbPricingOptions
        '
        Me.gbPricingOptions.Controls.Add(Me.GroupBox2)
        Me.gbPricingOptions.Controls.Add(Me.btnGenerateEquation)
        Me.gbPricingOptions.Controls.Add(Me.txtSelectedDimension)
        Me.gbPricingOptions.Controls.Add(Me.cbWeightUnit)
        Me.gbPricingOptions.Controls.Add(Me.lblXPerWeigth)
        Me.gbPricingOptions.Controls.Add(Me.cbLengthUnit)
        Me.gbPricingOptions.Controls.Add(Me.lblXPerLength)
        Me.gbPricingOptions.Controls.Add(Me.lblXPerUnit)
        Me.gbPricingOptions.Controls.Add(Me.NumPricePerWeight)
        Me.gbPricingOptions.Controls.Add(Me.NumPricePerLength)
        Me.gbPricingOptions.Controls.Add(Me.numPricePerUnit)
        Me.gbPricingOptions.Controls.Add(Me.rbPricePerWeigth)
        Me.gbPricingOptions.Controls.Add(Me.rbPricePerLength)
        Me.gbPricingOptions.Controls.Add(Me.rbPricePerUnit)
        Me.gbPricingOptions.Location = New System.Drawing.Point(20, 194)
        Me.gbPricingOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.gbPricingOptions.Name = "gbPricingOptions"
        Me.gbPricingOptions.Padding = New System.Windows.Forms.Padding(4)
        Me.gbPricingOptions.Size = New System.Drawing.Size(1107, 210)
        Me.gbPricingOptions.TabIndex = 40
        Me.gbPricingOptions.TabStop = False
        Me.gbPricingOptions.Text = "Gleichung erstellen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(63, 150)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1012, 8)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        '
        'btnGenerateEquation
        '
        Me.btnGenerateEquation.Location = New System.Drawing.Point(834, 166)
        Me.btnGenerateEquation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerateEquation.Name = "btnGenerateEquation"
        Me.btnGenerateEquation.Size = New System.Drawing.Size(225, 34)
        Me.btnGenerateEquation.TabIndex = 12
        Me.btnGenerateEquation.Text = "Gleichung erstellen"
        Me.btnGenerateEquation.UseVisualStyleBackColor = True
        '
        'txtSelectedDimension
        '
        Me.txtSelectedDimension.BackColor = System.Drawing.SystemColors.Window
        Me.txtSelectedDimension.Location = New System.Drawing.Point(668, 75)
        Me.txtSelectedDimension.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSelectedDimension.Name = "txtSelectedDimension"
        Me.txtSelectedDimension.Size = New System.Drawing.Size(240, 26)
        Me.txtSelectedDimension.TabIndex = 11
        '
        'cbWeightUnit
        '
        Me.cbWeightUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWeightUnit.FormattingEnabled = True
        Me.cbWeightUnit.Location = New System.Drawing.Point(586, 110)
        Me.cbWeightUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbWeightUnit.Name = "cbWeightUnit"
        Me.cbWeightUnit.Size = New System.Drawing.Size(70, 28)
        Me.cbWeightUnit.TabIndex = 10
        '
        'lblXPerWeigth
        '
        Me.lblXPerWeigth.AutoSize = True
        Me.lblXPerWeigth.Location = New System.Drawing.Point(531, 116)
        Me.lblXPerWeigth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXPerWeigth.Name = "lblXPerWeigth"
        Me.lblXPerWeigth.Size = New System.Drawing.Size(42, 20)
        Me.lblXPerWeigth.TabIndex = 9
        Me.lblXPerWeigth.Text = "Eur /"
        '
        'cbLengthUnit
        '
        Me.cbLengthUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLengthUnit.FormattingEnabled = True
        Me.cbLengthUnit.Location = New System.Drawing.Point(586, 75)
        Me.cbLengthUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbLengthUnit.Name = "cbLengthUnit"
        Me.cbLengthUnit.Size = New System.Drawing.Size(70, 28)
        Me.cbLengthUnit.TabIndex = 8
        '
        'lblXPerLength
        '
        Me.lblXPerLength.AutoSize = True
        Me.lblXPerLength.Location = New System.Drawing.Point(531, 81)
        Me.lblXPerLength.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXPerLength.Name = "lblXPerLength"
        Me.lblXPerLength.Size = New System.Drawing.Size(42, 20)
        Me.lblXPerLength.TabIndex = 7
        Me.lblXPerLength.Text = "Eur /"
        '
        'lblXPerUnit
        '
        Me.lblXPerUnit.AutoSize = True
        Me.lblXPerUnit.Location = New System.Drawing.Point(531, 46)
        Me.lblXPerUnit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXPerUnit.Name = "lblXPerUnit"
        Me.lblXPerUnit.Size = New System.Drawing.Size(87, 20)
        Me.lblXPerUnit.TabIndex = 6
        Me.lblXPerUnit.Text = "Eur / Stück"
        '
        'NumPricePerWeight
        '
        Me.NumPricePerWeight.DecimalPlaces = 2
        Me.NumPricePerWeight.Location = New System.Drawing.Point(398, 110)
        Me.NumPricePerWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.NumPricePerWeight.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumPricePerWeight.Name = "NumPricePerWeight"
        Me.NumPricePerWeight.Size = New System.Drawing.Size(124, 26)
        Me.NumPricePerWeight.TabIndex = 5
        '
        'NumPricePerLength
        '
        Me.NumPricePerLength.DecimalPlaces = 2
        Me.NumPricePerLength.Location = New System.Drawing.Point(398, 75)
        Me.NumPricePerLength.Margin = New System.Windows.Forms.Padding(4)
        Me.NumPricePerLength.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumPricePerLength.Name = "NumPricePerLength"
        Me.NumPricePerLength.Size = New System.Drawing.Size(124, 26)
        Me.NumPricePerLength.TabIndex = 4
        '
        'numPricePerUnit
        '
        Me.numPricePerUnit.DecimalPlaces = 2
        Me.numPricePerUnit.Location = New System.Drawing.Point(398, 40)
        Me.numPricePerUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.numPricePerUnit.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numPricePerUnit.Name = "numPricePerUnit"
        Me.numPricePerUnit.Size = New System.Drawing.Size(124, 26)
        Me.numPricePerUnit.TabIndex = 3
        '
        'rbPricePerWeigth
        '
        Me.rbPricePerWeigth.AutoSize = True
        Me.rbPricePerWeigth.Location = New System.Drawing.Point(92, 112)
        Me.rbPricePerWeigth.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPricePerWeigth.Name = "rbPricePerWeigth"
        Me.rbPricePerWeigth.Size = New System.Drawing.Size(170, 24)
        Me.rbPricePerWeigth.TabIndex = 2
        Me.rbPricePerWeigth.Text = "Preis nach Gewicht"
        Me.rbPricePerWeigth.UseVisualStyleBackColor = True
        '
        'rbPricePerLength
        '
        Me.rbPricePerLength.AutoSize = True
        Me.rbPricePerLength.Location = New System.Drawing.Point(92, 78)
        Me.rbPricePerLength.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPricePerLength.Name = "rbPricePerLength"
        Me.rbPricePerLength.Size = New System.Drawing.Size(145, 24)
        Me.rbPricePerLength.TabIndex = 1
        Me.rbPricePerLength.Text = "Preis pro Länge"
        Me.rbPricePerLength.UseVisualStyleBackColor = True
        '
        'rbPricePerUnit
        '
        Me.rbPricePerUnit.AutoSize = True
        Me.rbPricePerUnit.Checked = True
        Me.rbPricePerUnit.Location = New System.Drawing.Point(92, 44)
        Me.rbPricePerUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPricePerUnit.Name = "rbPricePerUnit"
        Me.rbPricePerUnit.Size = New System.Drawing.Size(141, 24)
        Me.rbPricePerUnit.TabIndex = 0
        Me.rbPricePerUnit.TabStop = True
        Me.rbPricePerUnit.Text = "Preis pro Stück"
        Me.rbPricePerUnit.UseVisualStyleBackColor = True
        '
        'rbAddThisConfiguration
        '
        Me.rbAddThisConfiguration.AutoSize = True
        Me.rbAddThisConfiguration.Location = New System.Drawing.Point(668, 48)
        Me.rbAddThisConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAddThisConfiguration.Name = "rbAddThisConfiguration"
        Me.rbAddThisConfiguration.Size = New System.Drawing.Size(173, 24)
        Me.rbAddThisConfiguration.TabIndex = 1
        Me.rbAddThisConfiguration.Text = "Diese Konfiguration"
        Me.rbAddThisConfiguration.UseVisualStyleBackColor = True
        '
        'rbAddAllConfigurations
        '
        Me.rbAddAllConfigurations.AutoSize = True
        Me.rbAddAllConfigurations.Checked = True
        Me.rbAddAllConfigurations.Location = New System.Drawing.Point(432, 48)
        Me.rbAddAllConfigurations.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAddAllConfigurations.Name = "rbAddAllConfigurations"
        Me.rbAddAllConfigurations.Size = New System.Drawing.Size(176, 24)
        Me.rbAddAllConfigurations.TabIndex = 0
        Me.rbAddAllConfigurations.TabStop = True
        Me.rbAddAllConfigurations.Text = "Alle Konfigurationen"
        Me.rbAddAllConfigurations.UseVisualStyleBackColor = True
        '
        'gbProperties
        '
        Me.gbProperties.Controls.Add(Me.GroupBox3)
        Me.gbProperties.Controls.Add(Me.lblCreateProp)
        Me.gbProperties.Controls.Add(Me.btnSetProperties)
        Me.gbProperties.Controls.Add(Me.rbAddThisConfiguration)
        Me.gbProperties.Controls.Add(Me.rbAddAllConfigurations)
        Me.gbProperties.Location = New System.Drawing.Point(20, 413)
        Me.gbProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.gbProperties.Name = "gbProperties"
        Me.gbProperties.Padding = New System.Windows.Forms.Padding(4)
        Me.gbProperties.Size = New System.Drawing.Size(1107, 156)
        Me.gbProperties.TabIndex = 43
        Me.gbProperties.TabStop = False
        Me.gbProperties.Text = "Eigenschaft erstellen"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(46, 94)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(1012, 8)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        '
        'lblCreateProp
        '
        Me.lblCreateProp.AutoSize = True
        Me.lblCreateProp.Location = New System.Drawing.Point(40, 54)
        Me.lblCreateProp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCreateProp.Name = "lblCreateProp"
        Me.lblCreateProp.Size = New System.Drawing.Size(294, 20)
        Me.lblCreateProp.TabIndex = 23
        Me.lblCreateProp.Text = "Eigenschaft erstellen [SWXHelper-Price]"
        '
        'btnSetProperties
        '
        Me.btnSetProperties.Location = New System.Drawing.Point(832, 111)
        Me.btnSetProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetProperties.Name = "btnSetProperties"
        Me.btnSetProperties.Size = New System.Drawing.Size(225, 34)
        Me.btnSetProperties.TabIndex = 22
        Me.btnSetProperties.Text = "Eigenschaft erstellen"
        Me.btnSetProperties.UseVisualStyleBackColor = True
        '
        'gbRemovePricingInfo
        '
        Me.gbRemovePricingInfo.Controls.Add(Me.GroupBox1)
        Me.gbRemovePricingInfo.Controls.Add(Me.rbDelFromThisConfiguration)
        Me.gbRemovePricingInfo.Controls.Add(Me.rbDelFromAllConfigurations)
        Me.gbRemovePricingInfo.Controls.Add(Me.btnDelPriceInfo)
        Me.gbRemovePricingInfo.Controls.Add(Me.chkDelEquAndProp)
        Me.gbRemovePricingInfo.Controls.Add(Me.chkDelProp)
        Me.gbRemovePricingInfo.Location = New System.Drawing.Point(20, 578)
        Me.gbRemovePricingInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.gbRemovePricingInfo.Name = "gbRemovePricingInfo"
        Me.gbRemovePricingInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.gbRemovePricingInfo.Size = New System.Drawing.Size(1107, 171)
        Me.gbRemovePricingInfo.TabIndex = 44
        Me.gbRemovePricingInfo.TabStop = False
        Me.gbRemovePricingInfo.Text = "Entferne Preisinformationen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(46, 110)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1012, 8)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        '
        'rbDelFromThisConfiguration
        '
        Me.rbDelFromThisConfiguration.AutoSize = True
        Me.rbDelFromThisConfiguration.Location = New System.Drawing.Point(668, 40)
        Me.rbDelFromThisConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDelFromThisConfiguration.Name = "rbDelFromThisConfiguration"
        Me.rbDelFromThisConfiguration.Size = New System.Drawing.Size(173, 24)
        Me.rbDelFromThisConfiguration.TabIndex = 26
        Me.rbDelFromThisConfiguration.Text = "Diese Konfiguration"
        Me.rbDelFromThisConfiguration.UseVisualStyleBackColor = True
        '
        'rbDelFromAllConfigurations
        '
        Me.rbDelFromAllConfigurations.AutoSize = True
        Me.rbDelFromAllConfigurations.Checked = True
        Me.rbDelFromAllConfigurations.Location = New System.Drawing.Point(432, 40)
        Me.rbDelFromAllConfigurations.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDelFromAllConfigurations.Name = "rbDelFromAllConfigurations"
        Me.rbDelFromAllConfigurations.Size = New System.Drawing.Size(176, 24)
        Me.rbDelFromAllConfigurations.TabIndex = 25
        Me.rbDelFromAllConfigurations.TabStop = True
        Me.rbDelFromAllConfigurations.Text = "Alle Konfigurationen"
        Me.rbDelFromAllConfigurations.UseVisualStyleBackColor = True
        '
        'btnDelPriceInfo
        '
        Me.btnDelPriceInfo.Location = New System.Drawing.Point(832, 126)
        Me.btnDelPriceInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelPriceInfo.Name = "btnDelPriceInfo"
        Me.btnDelPriceInfo.Size = New System.Drawing.Size(225, 34)
        Me.btnDelPriceInfo.TabIndex = 24
        Me.btnDelPriceInfo.Text = "Preisinformation entfernen"
        Me.btnDelPriceInfo.UseVisualStyleBackColor = True
        '
        'chkDelEquAndProp
        '
        Me.chkDelEquAndProp.AutoSize = True
        Me.chkDelEquAndProp.Location = New System.Drawing.Point(45, 75)
        Me.chkDelEquAndProp.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDelEquAndProp.Name = "chkDelEquAndProp"
        Me.chkDelEquAndProp.Size = New System.Drawing.Size(300, 24)
        Me.chkDelEquAndProp.TabIndex = 23
        Me.chkDelEquAndProp.Text = "Gleichung und Eigenschaft entfernen"
        Me.chkDelEquAndProp.UseVisualStyleBackColor = True
        '
        'chkDelProp
        '
        Me.chkDelProp.AutoSize = True
        Me.chkDelProp.Location = New System.Drawing.Point(45, 40)
        Me.chkDelProp.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDelProp.Name = "chkDelProp"
        Me.chkDelProp.Size = New System.Drawing.Size(329, 24)
        Me.chkDelProp.TabIndex = 21
        Me.chkDelProp.Text = "Eigenschaft entfernen [SWXHelper-Price]"
        Me.chkDelProp.UseVisualStyleBackColor = True
        '
        'gbCurrencySettings
        '
        Me.gbCurrencySettings.Controls.Add(Me.tglCurrencyUnitLock)
        Me.gbCurrencySettings.Controls.Add(Me.txtCurrencyUnit)
        Me.gbCurrencySettings.Controls.Add(Me.lblCurrencySettings)
        Me.gbCurrencySettings.Location = New System.Drawing.Point(20, 111)
        Me.gbCurrencySettings.Name = "gbCurrencySettings"
        Me.gbCurrencySettings.Size = New System.Drawing.Size(1107, 76)
        Me.gbCurrencySettings.TabIndex = 45
        Me.gbCurrencySettings.TabStop = False
        Me.gbCurrencySettings.Text = "Währungseinstellung"
        '
        'tglCurrencyUnitLock
        '
        Me.tglCurrencyUnitLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.tglCurrencyUnitLock.Image = My.Resources.Resources.Lock
        Me.tglCurrencyUnitLock.Location = New System.Drawing.Point(910, 25)
        Me.tglCurrencyUnitLock.Name = "tglCurrencyUnitLock"
        Me.tglCurrencyUnitLock.Size = New System.Drawing.Size(35, 31)
        Me.tglCurrencyUnitLock.TabIndex = 2
        Me.tglCurrencyUnitLock.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tglCurrencyUnitLock.UseVisualStyleBackColor = True
        '
        'txtCurrencyUnit
        '
        Me.txtCurrencyUnit.Enabled = False
        Me.txtCurrencyUnit.Location = New System.Drawing.Point(834, 29)
        Me.txtCurrencyUnit.MaxLength = 3
        Me.txtCurrencyUnit.Name = "txtCurrencyUnit"
        Me.txtCurrencyUnit.Size = New System.Drawing.Size(70, 26)
        Me.txtCurrencyUnit.TabIndex = 1
        '
        'lblCurrencySettings
        '
        Me.lblCurrencySettings.AutoSize = True
        Me.lblCurrencySettings.Location = New System.Drawing.Point(24, 36)
        Me.lblCurrencySettings.Name = "lblCurrencySettings"
        Me.lblCurrencySettings.Size = New System.Drawing.Size(440, 20)
        Me.lblCurrencySettings.TabIndex = 0
        Me.lblCurrencySettings.Text = "Angezeigte Währungseinheit für Part- und AssemblyCostings"
        '
        'frmPartCostings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1143, 844)
        Me.Controls.Add(Me.gbCurrencySettings)
        Me.Controls.Add(Me.gbRemovePricingInfo)
        Me.Controls.Add(Me.gbProperties)
        Me.Controls.Add(Me.gbPricingOptions)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmPartCostings"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.gbPricingOptions.ResumeLayout(False)
        Me.gbPricingOptions.PerformLayout()
        CType(Me.NumPricePerWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumPricePerLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPricePerUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProperties.ResumeLayout(False)
        Me.gbProperties.PerformLayout()
        Me.gbRemovePricingInfo.ResumeLayout(False)
        Me.gbRemovePricingInfo.PerformLayout()
        Me.gbCurrencySettings.ResumeLayout(False)
        Me.gbCurrencySettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents gbPricingOptions As GroupBox
    Friend WithEvents txtSelectedDimension As TextBox
    Friend WithEvents cbWeightUnit As ComboBox
    Friend WithEvents lblXPerWeigth As Label
    Friend WithEvents cbLengthUnit As ComboBox
    Friend WithEvents lblXPerLength As Label
    Friend WithEvents lblXPerUnit As Label
    Friend WithEvents NumPricePerWeight As NumericUpDown
    Friend WithEvents NumPricePerLength As NumericUpDown
    Friend WithEvents numPricePerUnit As NumericUpDown
    Friend WithEvents rbPricePerWeigth As RadioButton
    Friend WithEvents rbPricePerLength As RadioButton
    Friend WithEvents rbPricePerUnit As RadioButton
    Friend WithEvents rbAddThisConfiguration As RadioButton
    Friend WithEvents rbAddAllConfigurations As RadioButton
    Friend WithEvents btnGenerateEquation As Button
    Friend WithEvents gbProperties As GroupBox
    Friend WithEvents btnSetProperties As Button
    Friend WithEvents gbRemovePricingInfo As GroupBox
    Friend WithEvents btnDelPriceInfo As Button
    Friend WithEvents chkDelEquAndProp As CheckBox
    Friend WithEvents chkDelProp As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbDelFromThisConfiguration As RadioButton
    Friend WithEvents rbDelFromAllConfigurations As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblCreateProp As Label
    Friend WithEvents gbCurrencySettings As GroupBox
    Friend WithEvents txtCurrencyUnit As TextBox
    Friend WithEvents lblCurrencySettings As Label
    Friend WithEvents tglCurrencyUnitLock As CheckBox
End Class
