<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASMCostings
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
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.tvAssemblyTree = New System.Windows.Forms.TreeView()
        Me.pnlPartProperties = New System.Windows.Forms.Panel()
        Me.gbRemovePricingInfo = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbDelFromThisConfiguration = New System.Windows.Forms.RadioButton()
        Me.rbDelFromAllConfigurations = New System.Windows.Forms.RadioButton()
        Me.btnDelPriceInfo = New System.Windows.Forms.Button()
        Me.chkDelEquAndProp = New System.Windows.Forms.CheckBox()
        Me.chkDelProp = New System.Windows.Forms.CheckBox()
        Me.gbProperties = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblCreateProp = New System.Windows.Forms.Label()
        Me.btnSetProperties = New System.Windows.Forms.Button()
        Me.rbAddThisConfiguration = New System.Windows.Forms.RadioButton()
        Me.rbAddAllConfigurations = New System.Windows.Forms.RadioButton()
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
        Me.pnlAssemblyProperties = New System.Windows.Forms.Panel()
        Me.gbDelAssemblyProperties = New System.Windows.Forms.GroupBox()
        Me.lblDelASMPrice = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbDelFromThisConfigurationASM = New System.Windows.Forms.RadioButton()
        Me.rbDelFromAllConfigurationsASM = New System.Windows.Forms.RadioButton()
        Me.btnDelPriceInfoASM = New System.Windows.Forms.Button()
        Me.gbAddAssemblyProperties = New System.Windows.Forms.GroupBox()
        Me.rbAddThisConfigurationASM = New System.Windows.Forms.RadioButton()
        Me.rbAddAllConfigurationsASM = New System.Windows.Forms.RadioButton()
        Me.btnASMApply = New System.Windows.Forms.Button()
        Me.lblXPerUnitASM1 = New System.Windows.Forms.Label()
        Me.lblCalculatedPrice = New System.Windows.Forms.Label()
        Me.numCustomAssemblyPrice = New System.Windows.Forms.NumericUpDown()
        Me.chkOverridePrice = New System.Windows.Forms.CheckBox()
        Me.lblXPerUnitASM2 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtCalculatedPrice = New System.Windows.Forms.TextBox()
        Me.pnlCurrencySettings = New System.Windows.Forms.Panel()
        Me.gbCurrencySettings = New System.Windows.Forms.GroupBox()
        Me.tglCurrencyUnitLock = New System.Windows.Forms.CheckBox()
        Me.txtCurrencyUnit = New System.Windows.Forms.TextBox()
        Me.lblCurrencySettings = New System.Windows.Forms.Label()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.pnlPartProperties.SuspendLayout()
        Me.gbRemovePricingInfo.SuspendLayout()
        Me.gbProperties.SuspendLayout()
        Me.gbPricingOptions.SuspendLayout()
        CType(Me.NumPricePerWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumPricePerLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPricePerUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAssemblyProperties.SuspendLayout()
        Me.gbDelAssemblyProperties.SuspendLayout()
        Me.gbAddAssemblyProperties.SuspendLayout()
        CType(Me.numCustomAssemblyPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCurrencySettings.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1558, 112)
        Me.pnlTopPanel.TabIndex = 4
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(98, 22)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(471, 53)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "AssemblyCostings"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(16, 16)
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
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 1169)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1558, 82)
        Me.pnlBottomFrame.TabIndex = 15
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(16, 18)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 8
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(1389, 18)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(150, 45)
        Me.btnEnd.TabIndex = 7
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'tvAssemblyTree
        '
        Me.tvAssemblyTree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvAssemblyTree.Location = New System.Drawing.Point(6, 122)
        Me.tvAssemblyTree.Margin = New System.Windows.Forms.Padding(4)
        Me.tvAssemblyTree.Name = "tvAssemblyTree"
        Me.tvAssemblyTree.Size = New System.Drawing.Size(403, 1014)
        Me.tvAssemblyTree.TabIndex = 16
        '
        'pnlPartProperties
        '
        Me.pnlPartProperties.Controls.Add(Me.gbRemovePricingInfo)
        Me.pnlPartProperties.Controls.Add(Me.gbProperties)
        Me.pnlPartProperties.Controls.Add(Me.gbPricingOptions)
        Me.pnlPartProperties.Location = New System.Drawing.Point(420, 216)
        Me.pnlPartProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPartProperties.Name = "pnlPartProperties"
        Me.pnlPartProperties.Size = New System.Drawing.Size(1120, 568)
        Me.pnlPartProperties.TabIndex = 17
        '
        'gbRemovePricingInfo
        '
        Me.gbRemovePricingInfo.Controls.Add(Me.GroupBox1)
        Me.gbRemovePricingInfo.Controls.Add(Me.rbDelFromThisConfiguration)
        Me.gbRemovePricingInfo.Controls.Add(Me.rbDelFromAllConfigurations)
        Me.gbRemovePricingInfo.Controls.Add(Me.btnDelPriceInfo)
        Me.gbRemovePricingInfo.Controls.Add(Me.chkDelEquAndProp)
        Me.gbRemovePricingInfo.Controls.Add(Me.chkDelProp)
        Me.gbRemovePricingInfo.Location = New System.Drawing.Point(4, 388)
        Me.gbRemovePricingInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.gbRemovePricingInfo.Name = "gbRemovePricingInfo"
        Me.gbRemovePricingInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.gbRemovePricingInfo.Size = New System.Drawing.Size(1107, 176)
        Me.gbRemovePricingInfo.TabIndex = 46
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
        Me.btnDelPriceInfo.Text = "Entfernen"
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
        'gbProperties
        '
        Me.gbProperties.Controls.Add(Me.GroupBox3)
        Me.gbProperties.Controls.Add(Me.lblCreateProp)
        Me.gbProperties.Controls.Add(Me.btnSetProperties)
        Me.gbProperties.Controls.Add(Me.rbAddThisConfiguration)
        Me.gbProperties.Controls.Add(Me.rbAddAllConfigurations)
        Me.gbProperties.Location = New System.Drawing.Point(4, 224)
        Me.gbProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.gbProperties.Name = "gbProperties"
        Me.gbProperties.Padding = New System.Windows.Forms.Padding(4)
        Me.gbProperties.Size = New System.Drawing.Size(1107, 156)
        Me.gbProperties.TabIndex = 45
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
        Me.gbPricingOptions.Location = New System.Drawing.Point(4, 6)
        Me.gbPricingOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.gbPricingOptions.Name = "gbPricingOptions"
        Me.gbPricingOptions.Padding = New System.Windows.Forms.Padding(4)
        Me.gbPricingOptions.Size = New System.Drawing.Size(1107, 210)
        Me.gbPricingOptions.TabIndex = 41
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
        Me.txtSelectedDimension.Enabled = False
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
        'pnlAssemblyProperties
        '
        Me.pnlAssemblyProperties.Controls.Add(Me.gbDelAssemblyProperties)
        Me.pnlAssemblyProperties.Controls.Add(Me.gbAddAssemblyProperties)
        Me.pnlAssemblyProperties.Location = New System.Drawing.Point(420, 802)
        Me.pnlAssemblyProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAssemblyProperties.Name = "pnlAssemblyProperties"
        Me.pnlAssemblyProperties.Size = New System.Drawing.Size(1118, 334)
        Me.pnlAssemblyProperties.TabIndex = 18
        '
        'gbDelAssemblyProperties
        '
        Me.gbDelAssemblyProperties.Controls.Add(Me.lblDelASMPrice)
        Me.gbDelAssemblyProperties.Controls.Add(Me.GroupBox6)
        Me.gbDelAssemblyProperties.Controls.Add(Me.rbDelFromThisConfigurationASM)
        Me.gbDelAssemblyProperties.Controls.Add(Me.rbDelFromAllConfigurationsASM)
        Me.gbDelAssemblyProperties.Controls.Add(Me.btnDelPriceInfoASM)
        Me.gbDelAssemblyProperties.Location = New System.Drawing.Point(3, 186)
        Me.gbDelAssemblyProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.gbDelAssemblyProperties.Name = "gbDelAssemblyProperties"
        Me.gbDelAssemblyProperties.Padding = New System.Windows.Forms.Padding(4)
        Me.gbDelAssemblyProperties.Size = New System.Drawing.Size(1107, 136)
        Me.gbDelAssemblyProperties.TabIndex = 47
        Me.gbDelAssemblyProperties.TabStop = False
        Me.gbDelAssemblyProperties.Text = "Entferne Preisinformationen"
        '
        'lblDelASMPrice
        '
        Me.lblDelASMPrice.AutoSize = True
        Me.lblDelASMPrice.Location = New System.Drawing.Point(42, 46)
        Me.lblDelASMPrice.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDelASMPrice.Name = "lblDelASMPrice"
        Me.lblDelASMPrice.Size = New System.Drawing.Size(243, 20)
        Me.lblDelASMPrice.TabIndex = 28
        Me.lblDelASMPrice.Text = "Überschriebene Preise entfernen"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(45, 75)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(1012, 8)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        '
        'rbDelFromThisConfigurationASM
        '
        Me.rbDelFromThisConfigurationASM.AutoSize = True
        Me.rbDelFromThisConfigurationASM.Location = New System.Drawing.Point(668, 40)
        Me.rbDelFromThisConfigurationASM.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDelFromThisConfigurationASM.Name = "rbDelFromThisConfigurationASM"
        Me.rbDelFromThisConfigurationASM.Size = New System.Drawing.Size(173, 24)
        Me.rbDelFromThisConfigurationASM.TabIndex = 26
        Me.rbDelFromThisConfigurationASM.Text = "Diese Konfiguration"
        Me.rbDelFromThisConfigurationASM.UseVisualStyleBackColor = True
        '
        'rbDelFromAllConfigurationsASM
        '
        Me.rbDelFromAllConfigurationsASM.AutoSize = True
        Me.rbDelFromAllConfigurationsASM.Checked = True
        Me.rbDelFromAllConfigurationsASM.Location = New System.Drawing.Point(432, 40)
        Me.rbDelFromAllConfigurationsASM.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDelFromAllConfigurationsASM.Name = "rbDelFromAllConfigurationsASM"
        Me.rbDelFromAllConfigurationsASM.Size = New System.Drawing.Size(176, 24)
        Me.rbDelFromAllConfigurationsASM.TabIndex = 25
        Me.rbDelFromAllConfigurationsASM.TabStop = True
        Me.rbDelFromAllConfigurationsASM.Text = "Alle Konfigurationen"
        Me.rbDelFromAllConfigurationsASM.UseVisualStyleBackColor = True
        '
        'btnDelPriceInfoASM
        '
        Me.btnDelPriceInfoASM.Location = New System.Drawing.Point(830, 92)
        Me.btnDelPriceInfoASM.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelPriceInfoASM.Name = "btnDelPriceInfoASM"
        Me.btnDelPriceInfoASM.Size = New System.Drawing.Size(225, 34)
        Me.btnDelPriceInfoASM.TabIndex = 24
        Me.btnDelPriceInfoASM.Text = "Entfernen"
        Me.btnDelPriceInfoASM.UseVisualStyleBackColor = True
        '
        'gbAddAssemblyProperties
        '
        Me.gbAddAssemblyProperties.Controls.Add(Me.rbAddThisConfigurationASM)
        Me.gbAddAssemblyProperties.Controls.Add(Me.rbAddAllConfigurationsASM)
        Me.gbAddAssemblyProperties.Controls.Add(Me.btnASMApply)
        Me.gbAddAssemblyProperties.Controls.Add(Me.lblXPerUnitASM1)
        Me.gbAddAssemblyProperties.Controls.Add(Me.lblCalculatedPrice)
        Me.gbAddAssemblyProperties.Controls.Add(Me.numCustomAssemblyPrice)
        Me.gbAddAssemblyProperties.Controls.Add(Me.chkOverridePrice)
        Me.gbAddAssemblyProperties.Controls.Add(Me.lblXPerUnitASM2)
        Me.gbAddAssemblyProperties.Controls.Add(Me.GroupBox4)
        Me.gbAddAssemblyProperties.Controls.Add(Me.txtCalculatedPrice)
        Me.gbAddAssemblyProperties.Location = New System.Drawing.Point(3, 4)
        Me.gbAddAssemblyProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.gbAddAssemblyProperties.Name = "gbAddAssemblyProperties"
        Me.gbAddAssemblyProperties.Padding = New System.Windows.Forms.Padding(4)
        Me.gbAddAssemblyProperties.Size = New System.Drawing.Size(1106, 172)
        Me.gbAddAssemblyProperties.TabIndex = 32
        Me.gbAddAssemblyProperties.TabStop = False
        Me.gbAddAssemblyProperties.Text = "Baugruppen Preisinformation"
        '
        'rbAddThisConfigurationASM
        '
        Me.rbAddThisConfigurationASM.AutoSize = True
        Me.rbAddThisConfigurationASM.Location = New System.Drawing.Point(774, 38)
        Me.rbAddThisConfigurationASM.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAddThisConfigurationASM.Name = "rbAddThisConfigurationASM"
        Me.rbAddThisConfigurationASM.Size = New System.Drawing.Size(173, 24)
        Me.rbAddThisConfigurationASM.TabIndex = 33
        Me.rbAddThisConfigurationASM.Text = "Diese Konfiguration"
        Me.rbAddThisConfigurationASM.UseVisualStyleBackColor = True
        '
        'rbAddAllConfigurationsASM
        '
        Me.rbAddAllConfigurationsASM.AutoSize = True
        Me.rbAddAllConfigurationsASM.Checked = True
        Me.rbAddAllConfigurationsASM.Location = New System.Drawing.Point(536, 38)
        Me.rbAddAllConfigurationsASM.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAddAllConfigurationsASM.Name = "rbAddAllConfigurationsASM"
        Me.rbAddAllConfigurationsASM.Size = New System.Drawing.Size(176, 24)
        Me.rbAddAllConfigurationsASM.TabIndex = 32
        Me.rbAddAllConfigurationsASM.TabStop = True
        Me.rbAddAllConfigurationsASM.Text = "Alle Konfigurationen"
        Me.rbAddAllConfigurationsASM.UseVisualStyleBackColor = True
        '
        'btnASMApply
        '
        Me.btnASMApply.Location = New System.Drawing.Point(834, 129)
        Me.btnASMApply.Margin = New System.Windows.Forms.Padding(4)
        Me.btnASMApply.Name = "btnASMApply"
        Me.btnASMApply.Size = New System.Drawing.Size(225, 34)
        Me.btnASMApply.TabIndex = 30
        Me.btnASMApply.Text = "Übernehmen"
        Me.btnASMApply.UseVisualStyleBackColor = True
        '
        'lblXPerUnitASM1
        '
        Me.lblXPerUnitASM1.AutoSize = True
        Me.lblXPerUnitASM1.Location = New System.Drawing.Point(404, 44)
        Me.lblXPerUnitASM1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXPerUnitASM1.Name = "lblXPerUnitASM1"
        Me.lblXPerUnitASM1.Size = New System.Drawing.Size(87, 20)
        Me.lblXPerUnitASM1.TabIndex = 25
        Me.lblXPerUnitASM1.Text = "Eur / Stück"
        '
        'lblCalculatedPrice
        '
        Me.lblCalculatedPrice.AutoSize = True
        Me.lblCalculatedPrice.Location = New System.Drawing.Point(74, 80)
        Me.lblCalculatedPrice.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalculatedPrice.Name = "lblCalculatedPrice"
        Me.lblCalculatedPrice.Size = New System.Drawing.Size(136, 20)
        Me.lblCalculatedPrice.TabIndex = 26
        Me.lblCalculatedPrice.Text = "Berechneter Preis"
        '
        'numCustomAssemblyPrice
        '
        Me.numCustomAssemblyPrice.DecimalPlaces = 2
        Me.numCustomAssemblyPrice.Location = New System.Drawing.Point(270, 38)
        Me.numCustomAssemblyPrice.Margin = New System.Windows.Forms.Padding(4)
        Me.numCustomAssemblyPrice.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numCustomAssemblyPrice.Name = "numCustomAssemblyPrice"
        Me.numCustomAssemblyPrice.Size = New System.Drawing.Size(124, 26)
        Me.numCustomAssemblyPrice.TabIndex = 0
        '
        'chkOverridePrice
        '
        Me.chkOverridePrice.AutoSize = True
        Me.chkOverridePrice.Location = New System.Drawing.Point(46, 42)
        Me.chkOverridePrice.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOverridePrice.Name = "chkOverridePrice"
        Me.chkOverridePrice.Size = New System.Drawing.Size(175, 24)
        Me.chkOverridePrice.TabIndex = 24
        Me.chkOverridePrice.Text = "Preis überschreiben"
        Me.chkOverridePrice.UseVisualStyleBackColor = True
        '
        'lblXPerUnitASM2
        '
        Me.lblXPerUnitASM2.AutoSize = True
        Me.lblXPerUnitASM2.Location = New System.Drawing.Point(404, 81)
        Me.lblXPerUnitASM2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXPerUnitASM2.Name = "lblXPerUnitASM2"
        Me.lblXPerUnitASM2.Size = New System.Drawing.Size(87, 20)
        Me.lblXPerUnitASM2.TabIndex = 31
        Me.lblXPerUnitASM2.Text = "Eur / Stück"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(46, 112)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1012, 8)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        '
        'txtCalculatedPrice
        '
        Me.txtCalculatedPrice.Enabled = False
        Me.txtCalculatedPrice.Location = New System.Drawing.Point(270, 76)
        Me.txtCalculatedPrice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCalculatedPrice.Name = "txtCalculatedPrice"
        Me.txtCalculatedPrice.Size = New System.Drawing.Size(122, 26)
        Me.txtCalculatedPrice.TabIndex = 1
        '
        'pnlCurrencySettings
        '
        Me.pnlCurrencySettings.Controls.Add(Me.gbCurrencySettings)
        Me.pnlCurrencySettings.Location = New System.Drawing.Point(420, 122)
        Me.pnlCurrencySettings.Name = "pnlCurrencySettings"
        Me.pnlCurrencySettings.Size = New System.Drawing.Size(1120, 87)
        Me.pnlCurrencySettings.TabIndex = 20
        '
        'gbCurrencySettings
        '
        Me.gbCurrencySettings.Controls.Add(Me.tglCurrencyUnitLock)
        Me.gbCurrencySettings.Controls.Add(Me.txtCurrencyUnit)
        Me.gbCurrencySettings.Controls.Add(Me.lblCurrencySettings)
        Me.gbCurrencySettings.Location = New System.Drawing.Point(7, 1)
        Me.gbCurrencySettings.Name = "gbCurrencySettings"
        Me.gbCurrencySettings.Size = New System.Drawing.Size(1107, 78)
        Me.gbCurrencySettings.TabIndex = 46
        Me.gbCurrencySettings.TabStop = False
        Me.gbCurrencySettings.Text = "Währungseinstellung"
        '
        'tglCurrencyUnitLock
        '
        Me.tglCurrencyUnitLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.tglCurrencyUnitLock.Image = My.Resources.Lock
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
        'frmASMCostings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1558, 1251)
        Me.Controls.Add(Me.pnlCurrencySettings)
        Me.Controls.Add(Me.pnlPartProperties)
        Me.Controls.Add(Me.tvAssemblyTree)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.pnlAssemblyProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1568, 818)
        Me.Name = "frmASMCostings"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.pnlPartProperties.ResumeLayout(False)
        Me.gbRemovePricingInfo.ResumeLayout(False)
        Me.gbRemovePricingInfo.PerformLayout()
        Me.gbProperties.ResumeLayout(False)
        Me.gbProperties.PerformLayout()
        Me.gbPricingOptions.ResumeLayout(False)
        Me.gbPricingOptions.PerformLayout()
        CType(Me.NumPricePerWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumPricePerLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPricePerUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAssemblyProperties.ResumeLayout(False)
        Me.gbDelAssemblyProperties.ResumeLayout(False)
        Me.gbDelAssemblyProperties.PerformLayout()
        Me.gbAddAssemblyProperties.ResumeLayout(False)
        Me.gbAddAssemblyProperties.PerformLayout()
        CType(Me.numCustomAssemblyPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCurrencySettings.ResumeLayout(False)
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
    Friend WithEvents tvAssemblyTree As TreeView
    Friend WithEvents pnlPartProperties As Panel
    Friend WithEvents gbPricingOptions As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnGenerateEquation As Button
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
    Friend WithEvents gbRemovePricingInfo As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbDelFromThisConfiguration As RadioButton
    Friend WithEvents rbDelFromAllConfigurations As RadioButton
    Friend WithEvents btnDelPriceInfo As Button
    Friend WithEvents chkDelEquAndProp As CheckBox
    Friend WithEvents chkDelProp As CheckBox
    Friend WithEvents gbProperties As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblCreateProp As Label
    Friend WithEvents btnSetProperties As Button
    Friend WithEvents rbAddThisConfiguration As RadioButton
    Friend WithEvents rbAddAllConfigurations As RadioButton
    Friend WithEvents pnlAssemblyProperties As Panel
    Friend WithEvents lblXPerUnitASM2 As Label
    Friend WithEvents btnASMApply As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lblCalculatedPrice As Label
    Friend WithEvents lblXPerUnitASM1 As Label
    Friend WithEvents chkOverridePrice As CheckBox
    Friend WithEvents txtCalculatedPrice As TextBox
    Friend WithEvents numCustomAssemblyPrice As NumericUpDown
    Friend WithEvents gbAddAssemblyProperties As GroupBox
    Friend WithEvents gbDelAssemblyProperties As GroupBox
    Friend WithEvents lblDelASMPrice As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents rbDelFromThisConfigurationASM As RadioButton
    Friend WithEvents rbDelFromAllConfigurationsASM As RadioButton
    Friend WithEvents btnDelPriceInfoASM As Button
    Friend WithEvents rbAddThisConfigurationASM As RadioButton
    Friend WithEvents rbAddAllConfigurationsASM As RadioButton
    Friend WithEvents pnlCurrencySettings As Panel
    Friend WithEvents gbCurrencySettings As GroupBox
    Friend WithEvents tglCurrencyUnitLock As CheckBox
    Friend WithEvents txtCurrencyUnit As TextBox
    Friend WithEvents lblCurrencySettings As Label
End Class
