<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPartBoundingBox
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

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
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
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.chkCloseAfterApply = New System.Windows.Forms.CheckBox()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1326, 104)
        Me.pnlTopPanel.TabIndex = 23
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(94, 24)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(496, 59)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "PartBoundingBox"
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
        'gbOrientation
        '
        Me.gbOrientation.Controls.Add(Me.pnlPlaneOptions)
        Me.gbOrientation.Controls.Add(Me.rbHauptebenen)
        Me.gbOrientation.Controls.Add(Me.rbOptimal)
        Me.gbOrientation.Location = New System.Drawing.Point(6, 44)
        Me.gbOrientation.Name = "gbOrientation"
        Me.gbOrientation.Size = New System.Drawing.Size(441, 228)
        Me.gbOrientation.TabIndex = 24
        Me.gbOrientation.TabStop = False
        Me.gbOrientation.Text = "Ausrichtung"
        '
        'pnlPlaneOptions
        '
        Me.pnlPlaneOptions.Controls.Add(Me.rbRightPlane)
        Me.pnlPlaneOptions.Controls.Add(Me.rbTopPlane)
        Me.pnlPlaneOptions.Controls.Add(Me.rbFrontPlane)
        Me.pnlPlaneOptions.Location = New System.Drawing.Point(63, 86)
        Me.pnlPlaneOptions.Name = "pnlPlaneOptions"
        Me.pnlPlaneOptions.Size = New System.Drawing.Size(200, 112)
        Me.pnlPlaneOptions.TabIndex = 3
        '
        'rbRightPlane
        '
        Me.rbRightPlane.AutoSize = True
        Me.rbRightPlane.Location = New System.Drawing.Point(15, 72)
        Me.rbRightPlane.Name = "rbRightPlane"
        Me.rbRightPlane.Size = New System.Drawing.Size(116, 24)
        Me.rbRightPlane.TabIndex = 2
        Me.rbRightPlane.TabStop = True
        Me.rbRightPlane.Text = "Right Plane"
        Me.rbRightPlane.UseVisualStyleBackColor = True
        '
        'rbTopPlane
        '
        Me.rbTopPlane.AutoSize = True
        Me.rbTopPlane.Location = New System.Drawing.Point(15, 38)
        Me.rbTopPlane.Name = "rbTopPlane"
        Me.rbTopPlane.Size = New System.Drawing.Size(105, 24)
        Me.rbTopPlane.TabIndex = 1
        Me.rbTopPlane.TabStop = True
        Me.rbTopPlane.Text = "Top Plane"
        Me.rbTopPlane.UseVisualStyleBackColor = True
        '
        'rbFrontPlane
        '
        Me.rbFrontPlane.AutoSize = True
        Me.rbFrontPlane.Checked = True
        Me.rbFrontPlane.Location = New System.Drawing.Point(15, 3)
        Me.rbFrontPlane.Name = "rbFrontPlane"
        Me.rbFrontPlane.Size = New System.Drawing.Size(116, 24)
        Me.rbFrontPlane.TabIndex = 0
        Me.rbFrontPlane.TabStop = True
        Me.rbFrontPlane.Text = "Front Plane"
        Me.rbFrontPlane.UseVisualStyleBackColor = True
        '
        'rbHauptebenen
        '
        Me.rbHauptebenen.AutoSize = True
        Me.rbHauptebenen.Checked = True
        Me.rbHauptebenen.Location = New System.Drawing.Point(21, 51)
        Me.rbHauptebenen.Name = "rbHauptebenen"
        Me.rbHauptebenen.Size = New System.Drawing.Size(132, 24)
        Me.rbHauptebenen.TabIndex = 2
        Me.rbHauptebenen.TabStop = True
        Me.rbHauptebenen.Text = "Hauptebenen"
        Me.rbHauptebenen.UseVisualStyleBackColor = True
        '
        'rbOptimal
        '
        Me.rbOptimal.AutoSize = True
        Me.rbOptimal.Location = New System.Drawing.Point(21, 22)
        Me.rbOptimal.Name = "rbOptimal"
        Me.rbOptimal.Size = New System.Drawing.Size(88, 24)
        Me.rbOptimal.TabIndex = 1
        Me.rbOptimal.Text = "Optimal"
        Me.rbOptimal.UseVisualStyleBackColor = True
        '
        'btnCreateProperty
        '
        Me.btnCreateProperty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateProperty.Location = New System.Drawing.Point(6, 606)
        Me.btnCreateProperty.Name = "btnCreateProperty"
        Me.btnCreateProperty.Size = New System.Drawing.Size(825, 60)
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
        Me.gbProperty.Location = New System.Drawing.Point(472, 112)
        Me.gbProperty.Name = "gbProperty"
        Me.gbProperty.Size = New System.Drawing.Size(837, 675)
        Me.gbProperty.TabIndex = 25
        Me.gbProperty.TabStop = False
        Me.gbProperty.Text = "Dateieigenschaft"
        '
        'gbConfigurationProp
        '
        Me.gbConfigurationProp.Controls.Add(Me.chkAllConfigurationsProp)
        Me.gbConfigurationProp.Location = New System.Drawing.Point(16, 335)
        Me.gbConfigurationProp.Name = "gbConfigurationProp"
        Me.gbConfigurationProp.Size = New System.Drawing.Size(813, 95)
        Me.gbConfigurationProp.TabIndex = 62
        Me.gbConfigurationProp.TabStop = False
        Me.gbConfigurationProp.Text = "Konfigurationen"
        '
        'chkAllConfigurationsProp
        '
        Me.chkAllConfigurationsProp.AutoSize = True
        Me.chkAllConfigurationsProp.Location = New System.Drawing.Point(21, 41)
        Me.chkAllConfigurationsProp.Name = "chkAllConfigurationsProp"
        Me.chkAllConfigurationsProp.Size = New System.Drawing.Size(266, 24)
        Me.chkAllConfigurationsProp.TabIndex = 0
        Me.chkAllConfigurationsProp.Text = "In alle Konfigurationen schreiben"
        Me.chkAllConfigurationsProp.UseVisualStyleBackColor = True
        '
        'gbPreview
        '
        Me.gbPreview.Controls.Add(Me.lblPreview)
        Me.gbPreview.Location = New System.Drawing.Point(16, 254)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Size = New System.Drawing.Size(813, 70)
        Me.gbPreview.TabIndex = 28
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "Vorschau"
        '
        'lblPreview
        '
        Me.lblPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPreview.Location = New System.Drawing.Point(6, 24)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(801, 38)
        Me.lblPreview.TabIndex = 0
        Me.lblPreview.Text = "X x Y x Z"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNewProperty
        '
        Me.txtNewProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewProperty.Location = New System.Drawing.Point(405, 74)
        Me.txtNewProperty.Name = "txtNewProperty"
        Me.txtNewProperty.Size = New System.Drawing.Size(403, 28)
        Me.txtNewProperty.TabIndex = 3
        '
        'cbExistingProperty
        '
        Me.cbExistingProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExistingProperty.FormattingEnabled = True
        Me.cbExistingProperty.Location = New System.Drawing.Point(16, 70)
        Me.cbExistingProperty.Name = "cbExistingProperty"
        Me.cbExistingProperty.Size = New System.Drawing.Size(380, 28)
        Me.cbExistingProperty.TabIndex = 2
        '
        'gbValues
        '
        Me.gbValues.Controls.Add(Me.lblZValue)
        Me.gbValues.Controls.Add(Me.lblYValue)
        Me.gbValues.Controls.Add(Me.lblXValue)
        Me.gbValues.Location = New System.Drawing.Point(633, 114)
        Me.gbValues.Name = "gbValues"
        Me.gbValues.Size = New System.Drawing.Size(190, 128)
        Me.gbValues.TabIndex = 27
        Me.gbValues.TabStop = False
        Me.gbValues.Text = "Werte"
        '
        'lblZValue
        '
        Me.lblZValue.AutoSize = True
        Me.lblZValue.Location = New System.Drawing.Point(26, 87)
        Me.lblZValue.Name = "lblZValue"
        Me.lblZValue.Size = New System.Drawing.Size(85, 20)
        Me.lblZValue.TabIndex = 2
        Me.lblZValue.Text = "Z = 333,33"
        '
        'lblYValue
        '
        Me.lblYValue.AutoSize = True
        Me.lblYValue.Location = New System.Drawing.Point(24, 58)
        Me.lblYValue.Name = "lblYValue"
        Me.lblYValue.Size = New System.Drawing.Size(86, 20)
        Me.lblYValue.TabIndex = 1
        Me.lblYValue.Text = "Y = 222,22"
        '
        'lblXValue
        '
        Me.lblXValue.AutoSize = True
        Me.lblXValue.Location = New System.Drawing.Point(24, 32)
        Me.lblXValue.Name = "lblXValue"
        Me.lblXValue.Size = New System.Drawing.Size(86, 20)
        Me.lblXValue.TabIndex = 0
        Me.lblXValue.Text = "X = 111,11"
        '
        'rbNewProperty
        '
        Me.rbNewProperty.AutoSize = True
        Me.rbNewProperty.Checked = True
        Me.rbNewProperty.Location = New System.Drawing.Point(405, 44)
        Me.rbNewProperty.Name = "rbNewProperty"
        Me.rbNewProperty.Size = New System.Drawing.Size(161, 24)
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
        Me.gbFormat.Location = New System.Drawing.Point(18, 114)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(609, 128)
        Me.gbFormat.TabIndex = 26
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Format"
        '
        'rbDiameterFormat
        '
        Me.rbDiameterFormat.AutoSize = True
        Me.rbDiameterFormat.Location = New System.Drawing.Point(42, 76)
        Me.rbDiameterFormat.Name = "rbDiameterFormat"
        Me.rbDiameterFormat.Size = New System.Drawing.Size(21, 20)
        Me.rbDiameterFormat.TabIndex = 13
        Me.rbDiameterFormat.UseVisualStyleBackColor = True
        '
        'lblDiameter
        '
        Me.lblDiameter.AutoSize = True
        Me.lblDiameter.Location = New System.Drawing.Point(104, 76)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(21, 20)
        Me.lblDiameter.TabIndex = 12
        Me.lblDiameter.Text = "D"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(280, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "X"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(160, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "X"
        '
        'cbSecondValueDiameter
        '
        Me.cbSecondValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueDiameter.FormattingEnabled = True
        Me.cbSecondValueDiameter.Location = New System.Drawing.Point(314, 69)
        Me.cbSecondValueDiameter.Name = "cbSecondValueDiameter"
        Me.cbSecondValueDiameter.Size = New System.Drawing.Size(66, 28)
        Me.cbSecondValueDiameter.TabIndex = 7
        '
        'cbFirstValueDiameter
        '
        Me.cbFirstValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueDiameter.FormattingEnabled = True
        Me.cbFirstValueDiameter.Location = New System.Drawing.Point(196, 69)
        Me.cbFirstValueDiameter.Name = "cbFirstValueDiameter"
        Me.cbFirstValueDiameter.Size = New System.Drawing.Size(66, 28)
        Me.cbFirstValueDiameter.TabIndex = 6
        '
        'cbThirdValueFlat
        '
        Me.cbThirdValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThirdValueFlat.FormattingEnabled = True
        Me.cbThirdValueFlat.Location = New System.Drawing.Point(314, 30)
        Me.cbThirdValueFlat.Name = "cbThirdValueFlat"
        Me.cbThirdValueFlat.Size = New System.Drawing.Size(66, 28)
        Me.cbThirdValueFlat.TabIndex = 5
        '
        'cbSecondValueFlat
        '
        Me.cbSecondValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueFlat.FormattingEnabled = True
        Me.cbSecondValueFlat.Location = New System.Drawing.Point(196, 30)
        Me.cbSecondValueFlat.Name = "cbSecondValueFlat"
        Me.cbSecondValueFlat.Size = New System.Drawing.Size(66, 28)
        Me.cbSecondValueFlat.TabIndex = 4
        '
        'cbFirstValueFlat
        '
        Me.cbFirstValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueFlat.FormattingEnabled = True
        Me.cbFirstValueFlat.Location = New System.Drawing.Point(76, 30)
        Me.cbFirstValueFlat.Name = "cbFirstValueFlat"
        Me.cbFirstValueFlat.Size = New System.Drawing.Size(66, 28)
        Me.cbFirstValueFlat.TabIndex = 3
        '
        'rbFlatFormat
        '
        Me.rbFlatFormat.AutoSize = True
        Me.rbFlatFormat.Checked = True
        Me.rbFlatFormat.Location = New System.Drawing.Point(42, 33)
        Me.rbFlatFormat.Name = "rbFlatFormat"
        Me.rbFlatFormat.Size = New System.Drawing.Size(21, 20)
        Me.rbFlatFormat.TabIndex = 0
        Me.rbFlatFormat.TabStop = True
        Me.rbFlatFormat.UseVisualStyleBackColor = True
        '
        'rbExistingProperty
        '
        Me.rbExistingProperty.AutoSize = True
        Me.rbExistingProperty.Location = New System.Drawing.Point(18, 44)
        Me.rbExistingProperty.Name = "rbExistingProperty"
        Me.rbExistingProperty.Size = New System.Drawing.Size(210, 24)
        Me.rbExistingProperty.TabIndex = 0
        Me.rbExistingProperty.Text = "Bestehende Eigenschaft"
        Me.rbExistingProperty.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(1159, 20)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(150, 45)
        Me.btnEnd.TabIndex = 28
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'gbVisibility
        '
        Me.gbVisibility.Controls.Add(Me.rbHidden)
        Me.gbVisibility.Controls.Add(Me.rbShown)
        Me.gbVisibility.Location = New System.Drawing.Point(6, 382)
        Me.gbVisibility.Name = "gbVisibility"
        Me.gbVisibility.Size = New System.Drawing.Size(441, 98)
        Me.gbVisibility.TabIndex = 29
        Me.gbVisibility.TabStop = False
        Me.gbVisibility.Text = "Sichtbarkeit - Modell"
        '
        'rbHidden
        '
        Me.rbHidden.AutoSize = True
        Me.rbHidden.Location = New System.Drawing.Point(21, 57)
        Me.rbHidden.Name = "rbHidden"
        Me.rbHidden.Size = New System.Drawing.Size(270, 24)
        Me.rbHidden.TabIndex = 2
        Me.rbHidden.Text = "Begrenzungsrahmen ausblenden"
        Me.rbHidden.UseVisualStyleBackColor = True
        '
        'rbShown
        '
        Me.rbShown.AutoSize = True
        Me.rbShown.Location = New System.Drawing.Point(21, 22)
        Me.rbShown.Name = "rbShown"
        Me.rbShown.Size = New System.Drawing.Size(243, 24)
        Me.rbShown.TabIndex = 1
        Me.rbShown.Text = "Begrenzungsrahmen sichtbar"
        Me.rbShown.UseVisualStyleBackColor = True
        '
        'gbSettings
        '
        Me.gbSettings.Controls.Add(Me.chkIncludeSurfaces)
        Me.gbSettings.Controls.Add(Me.chkIncludeHiddenBodies)
        Me.gbSettings.Location = New System.Drawing.Point(6, 278)
        Me.gbSettings.Name = "gbSettings"
        Me.gbSettings.Size = New System.Drawing.Size(441, 99)
        Me.gbSettings.TabIndex = 59
        Me.gbSettings.TabStop = False
        Me.gbSettings.Text = "Einstellungen"
        '
        'chkIncludeSurfaces
        '
        Me.chkIncludeSurfaces.AutoSize = True
        Me.chkIncludeSurfaces.Location = New System.Drawing.Point(21, 57)
        Me.chkIncludeSurfaces.Name = "chkIncludeSurfaces"
        Me.chkIncludeSurfaces.Size = New System.Drawing.Size(215, 24)
        Me.chkIncludeSurfaces.TabIndex = 1
        Me.chkIncludeSurfaces.Text = "Oberflächen einschließen"
        Me.chkIncludeSurfaces.UseVisualStyleBackColor = True
        '
        'chkIncludeHiddenBodies
        '
        Me.chkIncludeHiddenBodies.AutoSize = True
        Me.chkIncludeHiddenBodies.Location = New System.Drawing.Point(21, 22)
        Me.chkIncludeHiddenBodies.Name = "chkIncludeHiddenBodies"
        Me.chkIncludeHiddenBodies.Size = New System.Drawing.Size(252, 24)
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
        Me.gbCreateBoundingBox.Location = New System.Drawing.Point(14, 112)
        Me.gbCreateBoundingBox.Name = "gbCreateBoundingBox"
        Me.gbCreateBoundingBox.Size = New System.Drawing.Size(453, 675)
        Me.gbCreateBoundingBox.TabIndex = 60
        Me.gbCreateBoundingBox.TabStop = False
        Me.gbCreateBoundingBox.Text = "Begrenzungsrahmen erzeugen"
        '
        'gbConfigurationFrame
        '
        Me.gbConfigurationFrame.Controls.Add(Me.chkAllConfigurationsFrame)
        Me.gbConfigurationFrame.Location = New System.Drawing.Point(6, 486)
        Me.gbConfigurationFrame.Name = "gbConfigurationFrame"
        Me.gbConfigurationFrame.Size = New System.Drawing.Size(441, 95)
        Me.gbConfigurationFrame.TabIndex = 61
        Me.gbConfigurationFrame.TabStop = False
        Me.gbConfigurationFrame.Text = "Konfigurationen"
        '
        'chkAllConfigurationsFrame
        '
        Me.chkAllConfigurationsFrame.AutoSize = True
        Me.chkAllConfigurationsFrame.Location = New System.Drawing.Point(21, 41)
        Me.chkAllConfigurationsFrame.Name = "chkAllConfigurationsFrame"
        Me.chkAllConfigurationsFrame.Size = New System.Drawing.Size(273, 24)
        Me.chkAllConfigurationsFrame.TabIndex = 0
        Me.chkAllConfigurationsFrame.Text = "In allen Konfigurationen aktivieren"
        Me.chkAllConfigurationsFrame.UseVisualStyleBackColor = True
        '
        'btnCreateBoundingBox
        '
        Me.btnCreateBoundingBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateBoundingBox.Location = New System.Drawing.Point(6, 606)
        Me.btnCreateBoundingBox.Name = "btnCreateBoundingBox"
        Me.btnCreateBoundingBox.Size = New System.Drawing.Size(441, 60)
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
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 794)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1326, 82)
        Me.pnlBottomFrame.TabIndex = 61
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 20)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(150, 45)
        Me.btnBackToMenu.TabIndex = 62
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'chkCloseAfterApply
        '
        Me.chkCloseAfterApply.AutoSize = True
        Me.chkCloseAfterApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCloseAfterApply.Location = New System.Drawing.Point(508, 29)
        Me.chkCloseAfterApply.Name = "chkCloseAfterApply"
        Me.chkCloseAfterApply.Size = New System.Drawing.Size(370, 24)
        Me.chkCloseAfterApply.TabIndex = 63
        Me.chkCloseAfterApply.Text = "Nach Übernahme der Eigenschaften schließen "
        Me.chkCloseAfterApply.UseVisualStyleBackColor = True
        '
        'frmPartBoundingBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1326, 876)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbCreateBoundingBox)
        Me.Controls.Add(Me.gbProperty)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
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

End Class
