#Region "Vorlage"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartBoundingBox
	Inherits System.Windows.Forms.Form

	'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartBoundingBox))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbOrientation = New System.Windows.Forms.GroupBox()
        Me.pnlPlaneOptions = New System.Windows.Forms.Panel()
        Me.rbRightPlane = New System.Windows.Forms.RadioButton()
        Me.rbTopPlane = New System.Windows.Forms.RadioButton()
        Me.rbFrontPlane = New System.Windows.Forms.RadioButton()
        Me.rbHauptebenen = New System.Windows.Forms.RadioButton()
        Me.rbOptimal = New System.Windows.Forms.RadioButton()
        Me.btnCreateProperty = New System.Windows.Forms.Button()
        Me.gbProperty = New System.Windows.Forms.GroupBox()
        Me.gbConfigurationProp = New System.Windows.Forms.GroupBox()
        Me.chkAllConfigurationsProp = New System.Windows.Forms.CheckBox()
        Me.gbPreview = New System.Windows.Forms.GroupBox()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.txtNewProperty = New System.Windows.Forms.TextBox()
        Me.cbExistingProperty = New System.Windows.Forms.ComboBox()
        Me.gbValues = New System.Windows.Forms.GroupBox()
        Me.lblZValue = New System.Windows.Forms.Label()
        Me.lblYValue = New System.Windows.Forms.Label()
        Me.lblXValue = New System.Windows.Forms.Label()
        Me.rbNewProperty = New System.Windows.Forms.RadioButton()
        Me.gbFormat = New System.Windows.Forms.GroupBox()
        Me.rbDiameterFormat = New System.Windows.Forms.RadioButton()
        Me.lblDiameter = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbSecondValueDiameter = New System.Windows.Forms.ComboBox()
        Me.cbFirstValueDiameter = New System.Windows.Forms.ComboBox()
        Me.cbThirdValueFlat = New System.Windows.Forms.ComboBox()
        Me.cbSecondValueFlat = New System.Windows.Forms.ComboBox()
        Me.cbFirstValueFlat = New System.Windows.Forms.ComboBox()
        Me.rbFlatFormat = New System.Windows.Forms.RadioButton()
        Me.rbExistingProperty = New System.Windows.Forms.RadioButton()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.gbVisibility = New System.Windows.Forms.GroupBox()
        Me.rbHidden = New System.Windows.Forms.RadioButton()
        Me.rbShown = New System.Windows.Forms.RadioButton()
        Me.gbSettings = New System.Windows.Forms.GroupBox()
        Me.chkIncludeSurfaces = New System.Windows.Forms.CheckBox()
        Me.chkIncludeHiddenBodies = New System.Windows.Forms.CheckBox()
        Me.gbCreateBoundingBox = New System.Windows.Forms.GroupBox()
        Me.gbConfigurationFrame = New System.Windows.Forms.GroupBox()
        Me.chkAllConfigurationsFrame = New System.Windows.Forms.CheckBox()
        Me.btnCreateBoundingBox = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.chkCloseAfterApply = New System.Windows.Forms.CheckBox()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOrientation.SuspendLayout()
        Me.pnlPlaneOptions.SuspendLayout()
        Me.gbProperty.SuspendLayout()
        Me.gbConfigurationProp.SuspendLayout()
        Me.gbPreview.SuspendLayout()
        Me.gbValues.SuspendLayout()
        Me.gbFormat.SuspendLayout()
        Me.gbVisibility.SuspendLayout()
        Me.gbSettings.SuspendLayout()
        Me.gbCreateBoundingBox.SuspendLayout()
        Me.gbConfigurationFrame.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1105, 87)
        Me.pnlTopPanel.TabIndex = 23
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(78, 20)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(412, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartBoundingBox"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(12, 13)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 60)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbOrientation
        '
        Me.gbOrientation.Controls.Add(Me.pnlPlaneOptions)
        Me.gbOrientation.Controls.Add(Me.rbHauptebenen)
        Me.gbOrientation.Controls.Add(Me.rbOptimal)
        Me.gbOrientation.Location = New System.Drawing.Point(5, 37)
        Me.gbOrientation.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbOrientation.Name = "gbOrientation"
        Me.gbOrientation.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbOrientation.Size = New System.Drawing.Size(367, 190)
        Me.gbOrientation.TabIndex = 24
        Me.gbOrientation.TabStop = False
        Me.gbOrientation.Text = "Ausrichtung"
        '
        'pnlPlaneOptions
        '
        Me.pnlPlaneOptions.Controls.Add(Me.rbRightPlane)
        Me.pnlPlaneOptions.Controls.Add(Me.rbTopPlane)
        Me.pnlPlaneOptions.Controls.Add(Me.rbFrontPlane)
        Me.pnlPlaneOptions.Location = New System.Drawing.Point(52, 72)
        Me.pnlPlaneOptions.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.pnlPlaneOptions.Name = "pnlPlaneOptions"
        Me.pnlPlaneOptions.Size = New System.Drawing.Size(167, 93)
        Me.pnlPlaneOptions.TabIndex = 3
        '
        'rbRightPlane
        '
        Me.rbRightPlane.AutoSize = True
        Me.rbRightPlane.Location = New System.Drawing.Point(12, 60)
        Me.rbRightPlane.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbRightPlane.Name = "rbRightPlane"
        Me.rbRightPlane.Size = New System.Drawing.Size(102, 21)
        Me.rbRightPlane.TabIndex = 2
        Me.rbRightPlane.TabStop = True
        Me.rbRightPlane.Text = "Right Plane"
        Me.rbRightPlane.UseVisualStyleBackColor = True
        '
        'rbTopPlane
        '
        Me.rbTopPlane.AutoSize = True
        Me.rbTopPlane.Location = New System.Drawing.Point(12, 32)
        Me.rbTopPlane.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbTopPlane.Name = "rbTopPlane"
        Me.rbTopPlane.Size = New System.Drawing.Size(94, 21)
        Me.rbTopPlane.TabIndex = 1
        Me.rbTopPlane.TabStop = True
        Me.rbTopPlane.Text = "Top Plane"
        Me.rbTopPlane.UseVisualStyleBackColor = True
        '
        'rbFrontPlane
        '
        Me.rbFrontPlane.AutoSize = True
        Me.rbFrontPlane.Checked = True
        Me.rbFrontPlane.Location = New System.Drawing.Point(12, 2)
        Me.rbFrontPlane.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbFrontPlane.Name = "rbFrontPlane"
        Me.rbFrontPlane.Size = New System.Drawing.Size(102, 21)
        Me.rbFrontPlane.TabIndex = 0
        Me.rbFrontPlane.TabStop = True
        Me.rbFrontPlane.Text = "Front Plane"
        Me.rbFrontPlane.UseVisualStyleBackColor = True
        '
        'rbHauptebenen
        '
        Me.rbHauptebenen.AutoSize = True
        Me.rbHauptebenen.Checked = True
        Me.rbHauptebenen.Location = New System.Drawing.Point(17, 42)
        Me.rbHauptebenen.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbHauptebenen.Name = "rbHauptebenen"
        Me.rbHauptebenen.Size = New System.Drawing.Size(115, 21)
        Me.rbHauptebenen.TabIndex = 2
        Me.rbHauptebenen.TabStop = True
        Me.rbHauptebenen.Text = "Hauptebenen"
        Me.rbHauptebenen.UseVisualStyleBackColor = True
        '
        'rbOptimal
        '
        Me.rbOptimal.AutoSize = True
        Me.rbOptimal.Location = New System.Drawing.Point(17, 18)
        Me.rbOptimal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbOptimal.Name = "rbOptimal"
        Me.rbOptimal.Size = New System.Drawing.Size(77, 21)
        Me.rbOptimal.TabIndex = 1
        Me.rbOptimal.Text = "Optimal"
        Me.rbOptimal.UseVisualStyleBackColor = True
        '
        'btnCreateProperty
        '
        Me.btnCreateProperty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateProperty.Location = New System.Drawing.Point(5, 505)
        Me.btnCreateProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCreateProperty.Name = "btnCreateProperty"
        Me.btnCreateProperty.Size = New System.Drawing.Size(687, 50)
        Me.btnCreateProperty.TabIndex = 0
        Me.btnCreateProperty.Text = "Dateieigenschaft erstellen / aktualisieren"
        Me.btnCreateProperty.UseVisualStyleBackColor = True
        '
        'gbProperty
        '
        Me.gbProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbProperty.Controls.Add(Me.gbConfigurationProp)
        Me.gbProperty.Controls.Add(Me.gbPreview)
        Me.gbProperty.Controls.Add(Me.txtNewProperty)
        Me.gbProperty.Controls.Add(Me.cbExistingProperty)
        Me.gbProperty.Controls.Add(Me.btnCreateProperty)
        Me.gbProperty.Controls.Add(Me.gbValues)
        Me.gbProperty.Controls.Add(Me.rbNewProperty)
        Me.gbProperty.Controls.Add(Me.gbFormat)
        Me.gbProperty.Controls.Add(Me.rbExistingProperty)
        Me.gbProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbProperty.Location = New System.Drawing.Point(393, 93)
        Me.gbProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbProperty.Name = "gbProperty"
        Me.gbProperty.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbProperty.Size = New System.Drawing.Size(697, 562)
        Me.gbProperty.TabIndex = 25
        Me.gbProperty.TabStop = False
        Me.gbProperty.Text = "Dateieigenschaft"
        '
        'gbConfigurationProp
        '
        Me.gbConfigurationProp.Controls.Add(Me.chkAllConfigurationsProp)
        Me.gbConfigurationProp.Location = New System.Drawing.Point(13, 279)
        Me.gbConfigurationProp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbConfigurationProp.Name = "gbConfigurationProp"
        Me.gbConfigurationProp.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbConfigurationProp.Size = New System.Drawing.Size(677, 79)
        Me.gbConfigurationProp.TabIndex = 62
        Me.gbConfigurationProp.TabStop = False
        Me.gbConfigurationProp.Text = "Konfigurationen"
        '
        'chkAllConfigurationsProp
        '
        Me.chkAllConfigurationsProp.AutoSize = True
        Me.chkAllConfigurationsProp.Location = New System.Drawing.Point(17, 34)
        Me.chkAllConfigurationsProp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkAllConfigurationsProp.Name = "chkAllConfigurationsProp"
        Me.chkAllConfigurationsProp.Size = New System.Drawing.Size(237, 21)
        Me.chkAllConfigurationsProp.TabIndex = 0
        Me.chkAllConfigurationsProp.Text = "In alle Konfigurationen schreiben"
        Me.chkAllConfigurationsProp.UseVisualStyleBackColor = True
        '
        'gbPreview
        '
        Me.gbPreview.Controls.Add(Me.lblPreview)
        Me.gbPreview.Location = New System.Drawing.Point(13, 212)
        Me.gbPreview.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbPreview.Size = New System.Drawing.Size(677, 58)
        Me.gbPreview.TabIndex = 28
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "Vorschau"
        '
        'lblPreview
        '
        Me.lblPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPreview.Location = New System.Drawing.Point(5, 20)
        Me.lblPreview.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(667, 32)
        Me.lblPreview.TabIndex = 0
        Me.lblPreview.Text = "X x Y x Z"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNewProperty
        '
        Me.txtNewProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewProperty.Location = New System.Drawing.Point(337, 62)
        Me.txtNewProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtNewProperty.Name = "txtNewProperty"
        Me.txtNewProperty.Size = New System.Drawing.Size(336, 24)
        Me.txtNewProperty.TabIndex = 3
        '
        'cbExistingProperty
        '
        Me.cbExistingProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExistingProperty.FormattingEnabled = True
        Me.cbExistingProperty.Location = New System.Drawing.Point(13, 62)
        Me.cbExistingProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbExistingProperty.Name = "cbExistingProperty"
        Me.cbExistingProperty.Size = New System.Drawing.Size(317, 24)
        Me.cbExistingProperty.TabIndex = 2
        '
        'gbValues
        '
        Me.gbValues.Controls.Add(Me.lblZValue)
        Me.gbValues.Controls.Add(Me.lblYValue)
        Me.gbValues.Controls.Add(Me.lblXValue)
        Me.gbValues.Location = New System.Drawing.Point(527, 95)
        Me.gbValues.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbValues.Name = "gbValues"
        Me.gbValues.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbValues.Size = New System.Drawing.Size(158, 107)
        Me.gbValues.TabIndex = 27
        Me.gbValues.TabStop = False
        Me.gbValues.Text = "Werte"
        '
        'lblZValue
        '
        Me.lblZValue.AutoSize = True
        Me.lblZValue.Location = New System.Drawing.Point(22, 72)
        Me.lblZValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblZValue.Name = "lblZValue"
        Me.lblZValue.Size = New System.Drawing.Size(77, 17)
        Me.lblZValue.TabIndex = 2
        Me.lblZValue.Text = "Z = 333,33"
        '
        'lblYValue
        '
        Me.lblYValue.AutoSize = True
        Me.lblYValue.Location = New System.Drawing.Point(20, 48)
        Me.lblYValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblYValue.Name = "lblYValue"
        Me.lblYValue.Size = New System.Drawing.Size(77, 17)
        Me.lblYValue.TabIndex = 1
        Me.lblYValue.Text = "Y = 222,22"
        '
        'lblXValue
        '
        Me.lblXValue.AutoSize = True
        Me.lblXValue.Location = New System.Drawing.Point(20, 27)
        Me.lblXValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblXValue.Name = "lblXValue"
        Me.lblXValue.Size = New System.Drawing.Size(77, 17)
        Me.lblXValue.TabIndex = 0
        Me.lblXValue.Text = "X = 111,11"
        '
        'rbNewProperty
        '
        Me.rbNewProperty.AutoSize = True
        Me.rbNewProperty.Checked = True
        Me.rbNewProperty.Location = New System.Drawing.Point(337, 37)
        Me.rbNewProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbNewProperty.Name = "rbNewProperty"
        Me.rbNewProperty.Size = New System.Drawing.Size(141, 21)
        Me.rbNewProperty.TabIndex = 1
        Me.rbNewProperty.TabStop = True
        Me.rbNewProperty.Text = "Neue Eigenschaft"
        Me.rbNewProperty.UseVisualStyleBackColor = True
        '
        'gbFormat
        '
        Me.gbFormat.Controls.Add(Me.rbDiameterFormat)
        Me.gbFormat.Controls.Add(Me.lblDiameter)
        Me.gbFormat.Controls.Add(Me.Label3)
        Me.gbFormat.Controls.Add(Me.Label1)
        Me.gbFormat.Controls.Add(Me.Label2)
        Me.gbFormat.Controls.Add(Me.cbSecondValueDiameter)
        Me.gbFormat.Controls.Add(Me.cbFirstValueDiameter)
        Me.gbFormat.Controls.Add(Me.cbThirdValueFlat)
        Me.gbFormat.Controls.Add(Me.cbSecondValueFlat)
        Me.gbFormat.Controls.Add(Me.cbFirstValueFlat)
        Me.gbFormat.Controls.Add(Me.rbFlatFormat)
        Me.gbFormat.Location = New System.Drawing.Point(15, 95)
        Me.gbFormat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbFormat.Size = New System.Drawing.Size(507, 107)
        Me.gbFormat.TabIndex = 26
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Format"
        '
        'rbDiameterFormat
        '
        Me.rbDiameterFormat.AutoSize = True
        Me.rbDiameterFormat.Location = New System.Drawing.Point(35, 63)
        Me.rbDiameterFormat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbDiameterFormat.Name = "rbDiameterFormat"
        Me.rbDiameterFormat.Size = New System.Drawing.Size(17, 16)
        Me.rbDiameterFormat.TabIndex = 13
        Me.rbDiameterFormat.UseVisualStyleBackColor = True
        '
        'lblDiameter
        '
        Me.lblDiameter.AutoSize = True
        Me.lblDiameter.Location = New System.Drawing.Point(87, 63)
        Me.lblDiameter.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(18, 17)
        Me.lblDiameter.TabIndex = 12
        Me.lblDiameter.Text = "D"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(233, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "X"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(233, 27)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "X"
        '
        'cbSecondValueDiameter
        '
        Me.cbSecondValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueDiameter.FormattingEnabled = True
        Me.cbSecondValueDiameter.Location = New System.Drawing.Point(262, 57)
        Me.cbSecondValueDiameter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbSecondValueDiameter.Name = "cbSecondValueDiameter"
        Me.cbSecondValueDiameter.Size = New System.Drawing.Size(56, 24)
        Me.cbSecondValueDiameter.TabIndex = 7
        '
        'cbFirstValueDiameter
        '
        Me.cbFirstValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueDiameter.FormattingEnabled = True
        Me.cbFirstValueDiameter.Location = New System.Drawing.Point(163, 57)
        Me.cbFirstValueDiameter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbFirstValueDiameter.Name = "cbFirstValueDiameter"
        Me.cbFirstValueDiameter.Size = New System.Drawing.Size(56, 24)
        Me.cbFirstValueDiameter.TabIndex = 6
        '
        'cbThirdValueFlat
        '
        Me.cbThirdValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThirdValueFlat.FormattingEnabled = True
        Me.cbThirdValueFlat.Location = New System.Drawing.Point(262, 25)
        Me.cbThirdValueFlat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbThirdValueFlat.Name = "cbThirdValueFlat"
        Me.cbThirdValueFlat.Size = New System.Drawing.Size(56, 24)
        Me.cbThirdValueFlat.TabIndex = 5
        '
        'cbSecondValueFlat
        '
        Me.cbSecondValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueFlat.FormattingEnabled = True
        Me.cbSecondValueFlat.Location = New System.Drawing.Point(163, 25)
        Me.cbSecondValueFlat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbSecondValueFlat.Name = "cbSecondValueFlat"
        Me.cbSecondValueFlat.Size = New System.Drawing.Size(56, 24)
        Me.cbSecondValueFlat.TabIndex = 4
        '
        'cbFirstValueFlat
        '
        Me.cbFirstValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueFlat.FormattingEnabled = True
        Me.cbFirstValueFlat.Location = New System.Drawing.Point(63, 25)
        Me.cbFirstValueFlat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbFirstValueFlat.Name = "cbFirstValueFlat"
        Me.cbFirstValueFlat.Size = New System.Drawing.Size(56, 24)
        Me.cbFirstValueFlat.TabIndex = 3
        '
        'rbFlatFormat
        '
        Me.rbFlatFormat.AutoSize = True
        Me.rbFlatFormat.Checked = True
        Me.rbFlatFormat.Location = New System.Drawing.Point(35, 27)
        Me.rbFlatFormat.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbFlatFormat.Name = "rbFlatFormat"
        Me.rbFlatFormat.Size = New System.Drawing.Size(17, 16)
        Me.rbFlatFormat.TabIndex = 0
        Me.rbFlatFormat.TabStop = True
        Me.rbFlatFormat.UseVisualStyleBackColor = True
        '
        'rbExistingProperty
        '
        Me.rbExistingProperty.AutoSize = True
        Me.rbExistingProperty.Location = New System.Drawing.Point(15, 37)
        Me.rbExistingProperty.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbExistingProperty.Name = "rbExistingProperty"
        Me.rbExistingProperty.Size = New System.Drawing.Size(183, 21)
        Me.rbExistingProperty.TabIndex = 0
        Me.rbExistingProperty.Text = "Bestehende Eigenschaft"
        Me.rbExistingProperty.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(966, 17)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 37)
        Me.btnEnd.TabIndex = 28
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbVisibility
        '
        Me.gbVisibility.Controls.Add(Me.rbHidden)
        Me.gbVisibility.Controls.Add(Me.rbShown)
        Me.gbVisibility.Location = New System.Drawing.Point(5, 318)
        Me.gbVisibility.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbVisibility.Name = "gbVisibility"
        Me.gbVisibility.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbVisibility.Size = New System.Drawing.Size(367, 82)
        Me.gbVisibility.TabIndex = 29
        Me.gbVisibility.TabStop = False
        Me.gbVisibility.Text = "Sichtbarkeit - Modell"
        '
        'rbHidden
        '
        Me.rbHidden.AutoSize = True
        Me.rbHidden.Location = New System.Drawing.Point(17, 47)
        Me.rbHidden.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbHidden.Name = "rbHidden"
        Me.rbHidden.Size = New System.Drawing.Size(239, 21)
        Me.rbHidden.TabIndex = 2
        Me.rbHidden.Text = "Begrenzungsrahmen ausblenden"
        Me.rbHidden.UseVisualStyleBackColor = True
        '
        'rbShown
        '
        Me.rbShown.AutoSize = True
        Me.rbShown.Location = New System.Drawing.Point(17, 18)
        Me.rbShown.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.rbShown.Name = "rbShown"
        Me.rbShown.Size = New System.Drawing.Size(215, 21)
        Me.rbShown.TabIndex = 1
        Me.rbShown.Text = "Begrenzungsrahmen sichtbar"
        Me.rbShown.UseVisualStyleBackColor = True
        '
        'gbSettings
        '
        Me.gbSettings.Controls.Add(Me.chkIncludeSurfaces)
        Me.gbSettings.Controls.Add(Me.chkIncludeHiddenBodies)
        Me.gbSettings.Location = New System.Drawing.Point(5, 232)
        Me.gbSettings.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbSettings.Name = "gbSettings"
        Me.gbSettings.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbSettings.Size = New System.Drawing.Size(367, 82)
        Me.gbSettings.TabIndex = 59
        Me.gbSettings.TabStop = False
        Me.gbSettings.Text = "Einstellungen"
        '
        'chkIncludeSurfaces
        '
        Me.chkIncludeSurfaces.AutoSize = True
        Me.chkIncludeSurfaces.Location = New System.Drawing.Point(17, 47)
        Me.chkIncludeSurfaces.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkIncludeSurfaces.Name = "chkIncludeSurfaces"
        Me.chkIncludeSurfaces.Size = New System.Drawing.Size(192, 21)
        Me.chkIncludeSurfaces.TabIndex = 1
        Me.chkIncludeSurfaces.Text = "Oberflächen einschließen"
        Me.chkIncludeSurfaces.UseVisualStyleBackColor = True
        '
        'chkIncludeHiddenBodies
        '
        Me.chkIncludeHiddenBodies.AutoSize = True
        Me.chkIncludeHiddenBodies.Location = New System.Drawing.Point(17, 18)
        Me.chkIncludeHiddenBodies.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkIncludeHiddenBodies.Name = "chkIncludeHiddenBodies"
        Me.chkIncludeHiddenBodies.Size = New System.Drawing.Size(225, 21)
        Me.chkIncludeHiddenBodies.TabIndex = 0
        Me.chkIncludeHiddenBodies.Text = "Verdeckte Körper einschließen"
        Me.chkIncludeHiddenBodies.UseVisualStyleBackColor = True
        '
        'gbCreateBoundingBox
        '
        Me.gbCreateBoundingBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCreateBoundingBox.Controls.Add(Me.gbConfigurationFrame)
        Me.gbCreateBoundingBox.Controls.Add(Me.btnCreateBoundingBox)
        Me.gbCreateBoundingBox.Controls.Add(Me.gbOrientation)
        Me.gbCreateBoundingBox.Controls.Add(Me.gbVisibility)
        Me.gbCreateBoundingBox.Controls.Add(Me.gbSettings)
        Me.gbCreateBoundingBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCreateBoundingBox.Location = New System.Drawing.Point(12, 93)
        Me.gbCreateBoundingBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbCreateBoundingBox.Name = "gbCreateBoundingBox"
        Me.gbCreateBoundingBox.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbCreateBoundingBox.Size = New System.Drawing.Size(377, 562)
        Me.gbCreateBoundingBox.TabIndex = 60
        Me.gbCreateBoundingBox.TabStop = False
        Me.gbCreateBoundingBox.Text = "Begrenzungsrahmen erzeugen"
        '
        'gbConfigurationFrame
        '
        Me.gbConfigurationFrame.Controls.Add(Me.chkAllConfigurationsFrame)
        Me.gbConfigurationFrame.Location = New System.Drawing.Point(5, 405)
        Me.gbConfigurationFrame.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbConfigurationFrame.Name = "gbConfigurationFrame"
        Me.gbConfigurationFrame.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.gbConfigurationFrame.Size = New System.Drawing.Size(367, 79)
        Me.gbConfigurationFrame.TabIndex = 61
        Me.gbConfigurationFrame.TabStop = False
        Me.gbConfigurationFrame.Text = "Konfigurationen"
        '
        'chkAllConfigurationsFrame
        '
        Me.chkAllConfigurationsFrame.AutoSize = True
        Me.chkAllConfigurationsFrame.Location = New System.Drawing.Point(17, 34)
        Me.chkAllConfigurationsFrame.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkAllConfigurationsFrame.Name = "chkAllConfigurationsFrame"
        Me.chkAllConfigurationsFrame.Size = New System.Drawing.Size(244, 21)
        Me.chkAllConfigurationsFrame.TabIndex = 0
        Me.chkAllConfigurationsFrame.Text = "In allen Konfigurationen aktivieren"
        Me.chkAllConfigurationsFrame.UseVisualStyleBackColor = True
        '
        'btnCreateBoundingBox
        '
        Me.btnCreateBoundingBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateBoundingBox.Location = New System.Drawing.Point(5, 505)
        Me.btnCreateBoundingBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCreateBoundingBox.Name = "btnCreateBoundingBox"
        Me.btnCreateBoundingBox.Size = New System.Drawing.Size(367, 50)
        Me.btnCreateBoundingBox.TabIndex = 60
        Me.btnCreateBoundingBox.Text = "Begrenzungsrahmen erstellen / aktualisieren"
        Me.btnCreateBoundingBox.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.chkCloseAfterApply)
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 661)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1105, 69)
        Me.pnlBottomFrame.TabIndex = 61
        '
        'chkCloseAfterApply
        '
        Me.chkCloseAfterApply.AutoSize = True
        Me.chkCloseAfterApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCloseAfterApply.Location = New System.Drawing.Point(423, 24)
        Me.chkCloseAfterApply.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkCloseAfterApply.Name = "chkCloseAfterApply"
        Me.chkCloseAfterApply.Size = New System.Drawing.Size(329, 21)
        Me.chkCloseAfterApply.TabIndex = 63
        Me.chkCloseAfterApply.Text = "Nach Übernahme der Eigenschaften schließen "
        Me.chkCloseAfterApply.UseVisualStyleBackColor = True
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackToMenu.Location = New System.Drawing.Point(10, 17)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(125, 37)
        Me.btnBackToMenu.TabIndex = 62
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmPartBoundingBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1105, 730)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbCreateBoundingBox)
        Me.Controls.Add(Me.gbProperty)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.Name = "frmPartBoundingBox"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.TopMost = True
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOrientation.ResumeLayout(False)
        Me.gbOrientation.PerformLayout()
        Me.pnlPlaneOptions.ResumeLayout(False)
        Me.pnlPlaneOptions.PerformLayout()
        Me.gbProperty.ResumeLayout(False)
        Me.gbProperty.PerformLayout()
        Me.gbConfigurationProp.ResumeLayout(False)
        Me.gbConfigurationProp.PerformLayout()
        Me.gbPreview.ResumeLayout(False)
        Me.gbValues.ResumeLayout(False)
        Me.gbValues.PerformLayout()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.gbVisibility.ResumeLayout(False)
        Me.gbVisibility.PerformLayout()
        Me.gbSettings.ResumeLayout(False)
        Me.gbSettings.PerformLayout()
        Me.gbCreateBoundingBox.ResumeLayout(False)
        Me.gbConfigurationFrame.ResumeLayout(False)
        Me.gbConfigurationFrame.PerformLayout()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.pnlBottomFrame.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents gbOrientation As GroupBox
    Friend WithEvents rbHauptebenen As RadioButton
    Friend WithEvents rbOptimal As RadioButton
    Friend WithEvents btnCreateProperty As Button
    Friend WithEvents gbProperty As GroupBox
    Friend WithEvents txtNewProperty As TextBox
    Friend WithEvents cbExistingProperty As ComboBox
    Friend WithEvents rbNewProperty As RadioButton
    Friend WithEvents rbExistingProperty As RadioButton
    Friend WithEvents gbFormat As GroupBox
    Friend WithEvents gbValues As GroupBox
    Friend WithEvents lblZValue As Label
    Friend WithEvents lblYValue As Label
    Friend WithEvents lblXValue As Label
    Friend WithEvents btnEnd As Button
    Friend WithEvents gbVisibility As GroupBox
    Friend WithEvents rbHidden As RadioButton
    Friend WithEvents rbShown As RadioButton
    Friend WithEvents rbDiameterFormat As RadioButton
    Friend WithEvents lblDiameter As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cbSecondValueDiameter As ComboBox
    Friend WithEvents cbFirstValueDiameter As ComboBox
    Friend WithEvents cbThirdValueFlat As ComboBox
    Friend WithEvents cbSecondValueFlat As ComboBox
    Friend WithEvents cbFirstValueFlat As ComboBox
    Friend WithEvents rbFlatFormat As RadioButton
    Friend WithEvents gbSettings As GroupBox
    Friend WithEvents chkIncludeSurfaces As CheckBox
    Friend WithEvents chkIncludeHiddenBodies As CheckBox
    Friend WithEvents gbCreateBoundingBox As GroupBox
    Friend WithEvents btnCreateBoundingBox As Button
    Friend WithEvents gbPreview As GroupBox
    Friend WithEvents lblPreview As Label
    Friend WithEvents pnlPlaneOptions As Panel
    Friend WithEvents rbRightPlane As RadioButton
    Friend WithEvents rbTopPlane As RadioButton
    Friend WithEvents rbFrontPlane As RadioButton
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents gbConfigurationFrame As GroupBox
    Friend WithEvents chkAllConfigurationsFrame As CheckBox
    Friend WithEvents gbConfigurationProp As GroupBox
    Friend WithEvents chkAllConfigurationsProp As CheckBox
    Friend WithEvents chkCloseAfterApply As CheckBox
End Class
#End Region
