<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSheetBoundingBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSheetBoundingBox))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbPreview = New System.Windows.Forms.GroupBox()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.gbValues = New System.Windows.Forms.GroupBox()
        Me.lblZValue = New System.Windows.Forms.Label()
        Me.lblYValue = New System.Windows.Forms.Label()
        Me.lblXValue = New System.Windows.Forms.Label()
        Me.btnCreateProperty = New System.Windows.Forms.Button()
        Me.cbCutListNames = New System.Windows.Forms.ComboBox()
        Me.gbCutList = New System.Windows.Forms.GroupBox()
        Me.lblChooseCutlist = New System.Windows.Forms.Label()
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbProperties = New System.Windows.Forms.GroupBox()
        Me.txtNewProperty = New System.Windows.Forms.TextBox()
        Me.cbExistingProperty = New System.Windows.Forms.ComboBox()
        Me.rbNewProperty = New System.Windows.Forms.RadioButton()
        Me.rbExistingProperty = New System.Windows.Forms.RadioButton()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPreview.SuspendLayout()
        Me.gbValues.SuspendLayout()
        Me.gbCutList.SuspendLayout()
        Me.gbFormat.SuspendLayout()
        Me.gbProperties.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(734, 70)
        Me.pnlTopPanel.TabIndex = 24
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(68, 17)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(357, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "SheetBoundingBox"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
        Me.picSWXHelper.Location = New System.Drawing.Point(12, 12)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(48, 48)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbPreview
        '
        Me.gbPreview.Controls.Add(Me.lblPreview)
        Me.gbPreview.Location = New System.Drawing.Point(13, 380)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Size = New System.Drawing.Size(710, 70)
        Me.gbPreview.TabIndex = 29
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "Vorschau"
        '
        'lblPreview
        '
        Me.lblPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPreview.Location = New System.Drawing.Point(3, 16)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(704, 51)
        Me.lblPreview.TabIndex = 0
        Me.lblPreview.Text = "X x Y x Z"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbValues
        '
        Me.gbValues.Controls.Add(Me.lblZValue)
        Me.gbValues.Controls.Add(Me.lblYValue)
        Me.gbValues.Controls.Add(Me.lblXValue)
        Me.gbValues.Location = New System.Drawing.Point(573, 274)
        Me.gbValues.Name = "gbValues"
        Me.gbValues.Size = New System.Drawing.Size(149, 100)
        Me.gbValues.TabIndex = 30
        Me.gbValues.TabStop = False
        Me.gbValues.Text = "Werte"
        '
        'lblZValue
        '
        Me.lblZValue.AutoSize = True
        Me.lblZValue.Location = New System.Drawing.Point(26, 66)
        Me.lblZValue.Name = "lblZValue"
        Me.lblZValue.Size = New System.Drawing.Size(59, 13)
        Me.lblZValue.TabIndex = 2
        Me.lblZValue.Text = "Z = 333,33"
        '
        'lblYValue
        '
        Me.lblYValue.AutoSize = True
        Me.lblYValue.Location = New System.Drawing.Point(25, 49)
        Me.lblYValue.Name = "lblYValue"
        Me.lblYValue.Size = New System.Drawing.Size(59, 13)
        Me.lblYValue.TabIndex = 1
        Me.lblYValue.Text = "Y = 222,22"
        '
        'lblXValue
        '
        Me.lblXValue.AutoSize = True
        Me.lblXValue.Location = New System.Drawing.Point(25, 30)
        Me.lblXValue.Name = "lblXValue"
        Me.lblXValue.Size = New System.Drawing.Size(59, 13)
        Me.lblXValue.TabIndex = 0
        Me.lblXValue.Text = "X = 111,11"
        '
        'btnCreateProperty
        '
        Me.btnCreateProperty.Location = New System.Drawing.Point(316, 13)
        Me.btnCreateProperty.Name = "btnCreateProperty"
        Me.btnCreateProperty.Size = New System.Drawing.Size(300, 30)
        Me.btnCreateProperty.TabIndex = 31
        Me.btnCreateProperty.Text = "Dateieigenschaft erstellen / aktualisieren"
        Me.btnCreateProperty.UseVisualStyleBackColor = True
        '
        'cbCutListNames
        '
        Me.cbCutListNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCutListNames.FormattingEnabled = True
        Me.cbCutListNames.Location = New System.Drawing.Point(355, 29)
        Me.cbCutListNames.Name = "cbCutListNames"
        Me.cbCutListNames.Size = New System.Drawing.Size(300, 21)
        Me.cbCutListNames.TabIndex = 32
        '
        'gbCutList
        '
        Me.gbCutList.Controls.Add(Me.lblChooseCutlist)
        Me.gbCutList.Controls.Add(Me.cbCutListNames)
        Me.gbCutList.Location = New System.Drawing.Point(12, 92)
        Me.gbCutList.Name = "gbCutList"
        Me.gbCutList.Size = New System.Drawing.Size(710, 70)
        Me.gbCutList.TabIndex = 33
        Me.gbCutList.TabStop = False
        Me.gbCutList.Text = "Zuschnittlistenelement"
        '
        'lblChooseCutlist
        '
        Me.lblChooseCutlist.AutoSize = True
        Me.lblChooseCutlist.Location = New System.Drawing.Point(38, 32)
        Me.lblChooseCutlist.Name = "lblChooseCutlist"
        Me.lblChooseCutlist.Size = New System.Drawing.Size(163, 13)
        Me.lblChooseCutlist.TabIndex = 33
        Me.lblChooseCutlist.Text = "Wähle ein Zuschnittlistenelement"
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
        Me.gbFormat.Location = New System.Drawing.Point(13, 274)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(554, 100)
        Me.gbFormat.TabIndex = 34
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Format"
        '
        'rbDiameterFormat
        '
        Me.rbDiameterFormat.AutoSize = True
        Me.rbDiameterFormat.Location = New System.Drawing.Point(42, 66)
        Me.rbDiameterFormat.Name = "rbDiameterFormat"
        Me.rbDiameterFormat.Size = New System.Drawing.Size(14, 13)
        Me.rbDiameterFormat.TabIndex = 13
        Me.rbDiameterFormat.UseVisualStyleBackColor = True
        '
        'lblDiameter
        '
        Me.lblDiameter.AutoSize = True
        Me.lblDiameter.Location = New System.Drawing.Point(104, 66)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(15, 13)
        Me.lblDiameter.TabIndex = 12
        Me.lblDiameter.Text = "D"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(280, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "X"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(160, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "X"
        '
        'cbSecondValueDiameter
        '
        Me.cbSecondValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueDiameter.FormattingEnabled = True
        Me.cbSecondValueDiameter.Location = New System.Drawing.Point(313, 58)
        Me.cbSecondValueDiameter.Name = "cbSecondValueDiameter"
        Me.cbSecondValueDiameter.Size = New System.Drawing.Size(66, 21)
        Me.cbSecondValueDiameter.TabIndex = 7
        '
        'cbFirstValueDiameter
        '
        Me.cbFirstValueDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueDiameter.FormattingEnabled = True
        Me.cbFirstValueDiameter.Location = New System.Drawing.Point(196, 58)
        Me.cbFirstValueDiameter.Name = "cbFirstValueDiameter"
        Me.cbFirstValueDiameter.Size = New System.Drawing.Size(66, 21)
        Me.cbFirstValueDiameter.TabIndex = 6
        '
        'cbThirdValueFlat
        '
        Me.cbThirdValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThirdValueFlat.FormattingEnabled = True
        Me.cbThirdValueFlat.Location = New System.Drawing.Point(313, 19)
        Me.cbThirdValueFlat.Name = "cbThirdValueFlat"
        Me.cbThirdValueFlat.Size = New System.Drawing.Size(66, 21)
        Me.cbThirdValueFlat.TabIndex = 5
        '
        'cbSecondValueFlat
        '
        Me.cbSecondValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSecondValueFlat.FormattingEnabled = True
        Me.cbSecondValueFlat.Location = New System.Drawing.Point(196, 19)
        Me.cbSecondValueFlat.Name = "cbSecondValueFlat"
        Me.cbSecondValueFlat.Size = New System.Drawing.Size(66, 21)
        Me.cbSecondValueFlat.TabIndex = 4
        '
        'cbFirstValueFlat
        '
        Me.cbFirstValueFlat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFirstValueFlat.FormattingEnabled = True
        Me.cbFirstValueFlat.Location = New System.Drawing.Point(77, 19)
        Me.cbFirstValueFlat.Name = "cbFirstValueFlat"
        Me.cbFirstValueFlat.Size = New System.Drawing.Size(66, 21)
        Me.cbFirstValueFlat.TabIndex = 3
        '
        'rbFlatFormat
        '
        Me.rbFlatFormat.AutoSize = True
        Me.rbFlatFormat.Checked = True
        Me.rbFlatFormat.Location = New System.Drawing.Point(42, 23)
        Me.rbFlatFormat.Name = "rbFlatFormat"
        Me.rbFlatFormat.Size = New System.Drawing.Size(14, 13)
        Me.rbFlatFormat.TabIndex = 0
        Me.rbFlatFormat.TabStop = True
        Me.rbFlatFormat.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(622, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 30)
        Me.btnCancel.TabIndex = 35
        Me.btnCancel.Text = "Beenden"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbProperties
        '
        Me.gbProperties.Controls.Add(Me.txtNewProperty)
        Me.gbProperties.Controls.Add(Me.cbExistingProperty)
        Me.gbProperties.Controls.Add(Me.rbNewProperty)
        Me.gbProperties.Controls.Add(Me.rbExistingProperty)
        Me.gbProperties.Location = New System.Drawing.Point(12, 168)
        Me.gbProperties.Name = "gbProperties"
        Me.gbProperties.Size = New System.Drawing.Size(710, 100)
        Me.gbProperties.TabIndex = 36
        Me.gbProperties.TabStop = False
        Me.gbProperties.Text = "Dateieigenschaft"
        '
        'txtNewProperty
        '
        Me.txtNewProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewProperty.Location = New System.Drawing.Point(355, 64)
        Me.txtNewProperty.Name = "txtNewProperty"
        Me.txtNewProperty.Size = New System.Drawing.Size(300, 21)
        Me.txtNewProperty.TabIndex = 7
        '
        'cbExistingProperty
        '
        Me.cbExistingProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExistingProperty.FormattingEnabled = True
        Me.cbExistingProperty.Location = New System.Drawing.Point(41, 62)
        Me.cbExistingProperty.Name = "cbExistingProperty"
        Me.cbExistingProperty.Size = New System.Drawing.Size(300, 21)
        Me.cbExistingProperty.TabIndex = 6
        '
        'rbNewProperty
        '
        Me.rbNewProperty.AutoSize = True
        Me.rbNewProperty.Checked = True
        Me.rbNewProperty.Location = New System.Drawing.Point(355, 34)
        Me.rbNewProperty.Name = "rbNewProperty"
        Me.rbNewProperty.Size = New System.Drawing.Size(110, 17)
        Me.rbNewProperty.TabIndex = 5
        Me.rbNewProperty.TabStop = True
        Me.rbNewProperty.Text = "Neue Eigenschaft"
        Me.rbNewProperty.UseVisualStyleBackColor = True
        '
        'rbExistingProperty
        '
        Me.rbExistingProperty.AutoSize = True
        Me.rbExistingProperty.Location = New System.Drawing.Point(42, 34)
        Me.rbExistingProperty.Name = "rbExistingProperty"
        Me.rbExistingProperty.Size = New System.Drawing.Size(141, 17)
        Me.rbExistingProperty.TabIndex = 4
        Me.rbExistingProperty.Text = "Bestehende Eigenschaft"
        Me.rbExistingProperty.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnCreateProperty)
        Me.pnlBottomFrame.Controls.Add(Me.btnCancel)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 456)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(734, 55)
        Me.pnlBottomFrame.TabIndex = 37
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 36
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmSheetBoundingBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(734, 511)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.gbProperties)
        Me.Controls.Add(Me.gbFormat)
        Me.Controls.Add(Me.gbValues)
        Me.Controls.Add(Me.gbCutList)
        Me.Controls.Add(Me.gbPreview)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSheetBoundingBox"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPreview.ResumeLayout(False)
        Me.gbValues.ResumeLayout(False)
        Me.gbValues.PerformLayout()
        Me.gbCutList.ResumeLayout(False)
        Me.gbCutList.PerformLayout()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.gbProperties.ResumeLayout(False)
        Me.gbProperties.PerformLayout()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents gbPreview As System.Windows.Forms.GroupBox
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents gbValues As System.Windows.Forms.GroupBox
    Friend WithEvents lblZValue As System.Windows.Forms.Label
    Friend WithEvents lblYValue As System.Windows.Forms.Label
    Friend WithEvents lblXValue As System.Windows.Forms.Label
    Friend WithEvents btnCreateProperty As System.Windows.Forms.Button
    Friend WithEvents cbCutListNames As System.Windows.Forms.ComboBox
    Friend WithEvents gbCutList As System.Windows.Forms.GroupBox
    Friend WithEvents gbFormat As System.Windows.Forms.GroupBox
    Friend WithEvents rbDiameterFormat As System.Windows.Forms.RadioButton
    Friend WithEvents lblDiameter As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbSecondValueDiameter As System.Windows.Forms.ComboBox
    Friend WithEvents cbFirstValueDiameter As System.Windows.Forms.ComboBox
    Friend WithEvents cbThirdValueFlat As System.Windows.Forms.ComboBox
    Friend WithEvents cbSecondValueFlat As System.Windows.Forms.ComboBox
    Friend WithEvents cbFirstValueFlat As System.Windows.Forms.ComboBox
    Friend WithEvents rbFlatFormat As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbProperties As System.Windows.Forms.GroupBox
    Friend WithEvents txtNewProperty As System.Windows.Forms.TextBox
    Friend WithEvents cbExistingProperty As System.Windows.Forms.ComboBox
    Friend WithEvents rbNewProperty As System.Windows.Forms.RadioButton
    Friend WithEvents rbExistingProperty As System.Windows.Forms.RadioButton
    Friend WithEvents lblChooseCutlist As System.Windows.Forms.Label
    Friend WithEvents pnlBottomFrame As System.Windows.Forms.Panel
    Friend WithEvents btnBackToMenu As System.Windows.Forms.Button
End Class
