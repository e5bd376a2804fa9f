Partial Class frmOneClickPrinting
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lstSheetnames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.cmdUncheckAll = New System.Windows.Forms.Button()
        Me.pnlPaperSettings = New System.Windows.Forms.Panel()
        Me.txtA4ValueP = New System.Windows.Forms.TextBox()
        Me.MetroPanel1 = New System.Windows.Forms.Panel()
        Me.obA4SWP = New System.Windows.Forms.RadioButton()
        Me.obA4FarbeP = New System.Windows.Forms.RadioButton()
        Me.cmbA4FormatP = New System.Windows.Forms.ComboBox()
        Me.cmbA4PrinterP = New System.Windows.Forms.ComboBox()
        Me.txtEValue = New System.Windows.Forms.TextBox()
        Me.txtDValue = New System.Windows.Forms.TextBox()
        Me.txtCValue = New System.Windows.Forms.TextBox()
        Me.txtBValue = New System.Windows.Forms.TextBox()
        Me.txtAValueP = New System.Windows.Forms.TextBox()
        Me.txtAValueL = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.obESW = New System.Windows.Forms.RadioButton()
        Me.obEFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.obDSW = New System.Windows.Forms.RadioButton()
        Me.obDFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.obCSW = New System.Windows.Forms.RadioButton()
        Me.obCFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.obBSW = New System.Windows.Forms.RadioButton()
        Me.obBFarbe = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.obASWP = New System.Windows.Forms.RadioButton()
        Me.obAFarbeP = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.obASWL = New System.Windows.Forms.RadioButton()
        Me.obAFarbeL = New System.Windows.Forms.RadioButton()
        Me.cmbEFormat = New System.Windows.Forms.ComboBox()
        Me.cmbEPrinter = New System.Windows.Forms.ComboBox()
        Me.cmbDFormat = New System.Windows.Forms.ComboBox()
        Me.cmbDPrinter = New System.Windows.Forms.ComboBox()
        Me.cmbCFormat = New System.Windows.Forms.ComboBox()
        Me.cmbCPrinter = New System.Windows.Forms.ComboBox()
        Me.cmbBFormat = New System.Windows.Forms.ComboBox()
        Me.cmbBPrinter = New System.Windows.Forms.ComboBox()
        Me.cmbAFormatP = New System.Windows.Forms.ComboBox()
        Me.cmbAPrinterP = New System.Windows.Forms.ComboBox()
        Me.cmbAFormatL = New System.Windows.Forms.ComboBox()
        Me.cmbAPrinterL = New System.Windows.Forms.ComboBox()
        Me.txtUValue = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.obUSW = New System.Windows.Forms.RadioButton()
        Me.obUFarbe = New System.Windows.Forms.RadioButton()
        Me.cmbUFormat = New System.Windows.Forms.ComboBox()
        Me.cmbUPrinter = New System.Windows.Forms.ComboBox()
        Me.txtA0Value = New System.Windows.Forms.TextBox()
        Me.txtA1Value = New System.Windows.Forms.TextBox()
        Me.txtA2Value = New System.Windows.Forms.TextBox()
        Me.txtA3Value = New System.Windows.Forms.TextBox()
        Me.txtA4ValueL = New System.Windows.Forms.TextBox()
        Me.MetroPanel5 = New System.Windows.Forms.Panel()
        Me.obA0SW = New System.Windows.Forms.RadioButton()
        Me.obA0Farbe = New System.Windows.Forms.RadioButton()
        Me.MetroPanel4 = New System.Windows.Forms.Panel()
        Me.obA1SW = New System.Windows.Forms.RadioButton()
        Me.obA1Farbe = New System.Windows.Forms.RadioButton()
        Me.MetroPanel3 = New System.Windows.Forms.Panel()
        Me.obA2SW = New System.Windows.Forms.RadioButton()
        Me.obA2Farbe = New System.Windows.Forms.RadioButton()
        Me.MetroPanel2 = New System.Windows.Forms.Panel()
        Me.obA3SW = New System.Windows.Forms.RadioButton()
        Me.obA3Farbe = New System.Windows.Forms.RadioButton()
        Me.MetroPanel = New System.Windows.Forms.Panel()
        Me.obA4SWL = New System.Windows.Forms.RadioButton()
        Me.obA4FarbeL = New System.Windows.Forms.RadioButton()
        Me.cmbA0Format = New System.Windows.Forms.ComboBox()
        Me.cmbA0Printer = New System.Windows.Forms.ComboBox()
        Me.cmbA1Format = New System.Windows.Forms.ComboBox()
        Me.cmbA1Printer = New System.Windows.Forms.ComboBox()
        Me.cmbA2Format = New System.Windows.Forms.ComboBox()
        Me.cmbA2Printer = New System.Windows.Forms.ComboBox()
        Me.cmbA3Format = New System.Windows.Forms.ComboBox()
        Me.cmbA3Printer = New System.Windows.Forms.ComboBox()
        Me.cmbA4FormatL = New System.Windows.Forms.ComboBox()
        Me.cmbA4PrinterL = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDesAPort = New System.Windows.Forms.Label()
        Me.lblDesALand = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDesA4Land = New System.Windows.Forms.Label()
        Me.lblDesA4Port = New System.Windows.Forms.Label()
        Me.MetroLabel2 = New System.Windows.Forms.Label()
        Me.MetroLabel3 = New System.Windows.Forms.Label()
        Me.MetroLabel4 = New System.Windows.Forms.Label()
        Me.MetroLabel5 = New System.Windows.Forms.Label()
        Me.lblDesUserDef = New System.Windows.Forms.Label()
        Me.chkPaperScale = New System.Windows.Forms.CheckBox()
        Me.chkHighQuality = New System.Windows.Forms.CheckBox()
        Me.cmdAllSW = New System.Windows.Forms.Button()
        Me.cmdAllFarb = New System.Windows.Forms.Button()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.cmdDrucken = New System.Windows.Forms.Button()
        Me.bgwInitializeSheetListbox = New System.ComponentModel.BackgroundWorker()
        Me.btnCurrentSheet = New System.Windows.Forms.Button()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlPaperSettings.SuspendLayout()
        Me.MetroPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MetroPanel5.SuspendLayout()
        Me.MetroPanel4.SuspendLayout()
        Me.MetroPanel3.SuspendLayout()
        Me.MetroPanel2.SuspendLayout()
        Me.MetroPanel.SuspendLayout()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstSheetnames
        '
        Me.lstSheetnames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstSheetnames.CheckBoxes = True
        Me.lstSheetnames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstSheetnames.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstSheetnames.FullRowSelect = True
        Me.lstSheetnames.HideSelection = False
        Me.lstSheetnames.Location = New System.Drawing.Point(8, 97)
        Me.lstSheetnames.Name = "lstSheetnames"
        Me.lstSheetnames.Size = New System.Drawing.Size(255, 378)
        Me.lstSheetnames.TabIndex = 0
        Me.lstSheetnames.UseCompatibleStateImageBehavior = False
        Me.lstSheetnames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Blattnamen"
        Me.ColumnHeader1.Width = 166
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Location = New System.Drawing.Point(921, 12)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(100, 30)
        Me.cmdEnd.TabIndex = 47
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(9, 481)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(125, 30)
        Me.cmdCheckAll.TabIndex = 50
        Me.cmdCheckAll.Text = "Alle [x]"
        '
        'cmdUncheckAll
        '
        Me.cmdUncheckAll.Location = New System.Drawing.Point(139, 481)
        Me.cmdUncheckAll.Name = "cmdUncheckAll"
        Me.cmdUncheckAll.Size = New System.Drawing.Size(125, 30)
        Me.cmdUncheckAll.TabIndex = 51
        Me.cmdUncheckAll.Text = "Alle [  ]"
        '
        'pnlPaperSettings
        '
        Me.pnlPaperSettings.AutoScroll = True
        Me.pnlPaperSettings.AutoScrollMargin = New System.Drawing.Size(0, 30)
        Me.pnlPaperSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPaperSettings.Controls.Add(Me.txtA4ValueP)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel1)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA4FormatP)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA4PrinterP)
        Me.pnlPaperSettings.Controls.Add(Me.txtEValue)
        Me.pnlPaperSettings.Controls.Add(Me.txtDValue)
        Me.pnlPaperSettings.Controls.Add(Me.txtCValue)
        Me.pnlPaperSettings.Controls.Add(Me.txtBValue)
        Me.pnlPaperSettings.Controls.Add(Me.txtAValueP)
        Me.pnlPaperSettings.Controls.Add(Me.txtAValueL)
        Me.pnlPaperSettings.Controls.Add(Me.Panel2)
        Me.pnlPaperSettings.Controls.Add(Me.Panel3)
        Me.pnlPaperSettings.Controls.Add(Me.Panel4)
        Me.pnlPaperSettings.Controls.Add(Me.Panel5)
        Me.pnlPaperSettings.Controls.Add(Me.Panel6)
        Me.pnlPaperSettings.Controls.Add(Me.Panel7)
        Me.pnlPaperSettings.Controls.Add(Me.cmbEFormat)
        Me.pnlPaperSettings.Controls.Add(Me.cmbEPrinter)
        Me.pnlPaperSettings.Controls.Add(Me.cmbDFormat)
        Me.pnlPaperSettings.Controls.Add(Me.cmbDPrinter)
        Me.pnlPaperSettings.Controls.Add(Me.cmbCFormat)
        Me.pnlPaperSettings.Controls.Add(Me.cmbCPrinter)
        Me.pnlPaperSettings.Controls.Add(Me.cmbBFormat)
        Me.pnlPaperSettings.Controls.Add(Me.cmbBPrinter)
        Me.pnlPaperSettings.Controls.Add(Me.cmbAFormatP)
        Me.pnlPaperSettings.Controls.Add(Me.cmbAPrinterP)
        Me.pnlPaperSettings.Controls.Add(Me.cmbAFormatL)
        Me.pnlPaperSettings.Controls.Add(Me.cmbAPrinterL)
        Me.pnlPaperSettings.Controls.Add(Me.txtUValue)
        Me.pnlPaperSettings.Controls.Add(Me.Panel1)
        Me.pnlPaperSettings.Controls.Add(Me.cmbUFormat)
        Me.pnlPaperSettings.Controls.Add(Me.cmbUPrinter)
        Me.pnlPaperSettings.Controls.Add(Me.txtA0Value)
        Me.pnlPaperSettings.Controls.Add(Me.txtA1Value)
        Me.pnlPaperSettings.Controls.Add(Me.txtA2Value)
        Me.pnlPaperSettings.Controls.Add(Me.txtA3Value)
        Me.pnlPaperSettings.Controls.Add(Me.txtA4ValueL)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel5)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel4)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel3)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel2)
        Me.pnlPaperSettings.Controls.Add(Me.MetroPanel)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA0Format)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA0Printer)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA1Format)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA1Printer)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA2Format)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA2Printer)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA3Format)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA3Printer)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA4FormatL)
        Me.pnlPaperSettings.Controls.Add(Me.cmbA4PrinterL)
        Me.pnlPaperSettings.Controls.Add(Me.Label4)
        Me.pnlPaperSettings.Controls.Add(Me.Label5)
        Me.pnlPaperSettings.Controls.Add(Me.lblDesAPort)
        Me.pnlPaperSettings.Controls.Add(Me.lblDesALand)
        Me.pnlPaperSettings.Controls.Add(Me.Label3)
        Me.pnlPaperSettings.Controls.Add(Me.Label2)
        Me.pnlPaperSettings.Controls.Add(Me.lblDesA4Land)
        Me.pnlPaperSettings.Controls.Add(Me.lblDesA4Port)
        Me.pnlPaperSettings.Controls.Add(Me.MetroLabel2)
        Me.pnlPaperSettings.Controls.Add(Me.MetroLabel3)
        Me.pnlPaperSettings.Controls.Add(Me.MetroLabel4)
        Me.pnlPaperSettings.Controls.Add(Me.MetroLabel5)
        Me.pnlPaperSettings.Controls.Add(Me.lblDesUserDef)
        Me.pnlPaperSettings.Location = New System.Drawing.Point(269, 97)
        Me.pnlPaperSettings.Name = "pnlPaperSettings"
        Me.pnlPaperSettings.Size = New System.Drawing.Size(750, 377)
        Me.pnlPaperSettings.TabIndex = 53
        '
        'txtA4ValueP
        '
        Me.txtA4ValueP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA4ValueP.Enabled = False
        Me.txtA4ValueP.Location = New System.Drawing.Point(473, 314)
        Me.txtA4ValueP.Name = "txtA4ValueP"
        Me.txtA4ValueP.Size = New System.Drawing.Size(52, 20)
        Me.txtA4ValueP.TabIndex = 70
        Me.txtA4ValueP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Controls.Add(Me.obA4SWP)
        Me.MetroPanel1.Controls.Add(Me.obA4FarbeP)
        Me.MetroPanel1.Location = New System.Drawing.Point(531, 312)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel1.TabIndex = 64
        '
        'obA4SWP
        '
        Me.obA4SWP.AutoSize = True
        Me.obA4SWP.Location = New System.Drawing.Point(3, 6)
        Me.obA4SWP.Name = "obA4SWP"
        Me.obA4SWP.Size = New System.Drawing.Size(96, 17)
        Me.obA4SWP.TabIndex = 41
        Me.obA4SWP.Text = "Schwarz/Weiß"
        Me.obA4SWP.UseVisualStyleBackColor = True
        '
        'obA4FarbeP
        '
        Me.obA4FarbeP.AutoSize = True
        Me.obA4FarbeP.Location = New System.Drawing.Point(110, 6)
        Me.obA4FarbeP.Name = "obA4FarbeP"
        Me.obA4FarbeP.Size = New System.Drawing.Size(52, 17)
        Me.obA4FarbeP.TabIndex = 42
        Me.obA4FarbeP.Text = "Farbe"
        Me.obA4FarbeP.UseVisualStyleBackColor = True
        '
        'cmbA4FormatP
        '
        Me.cmbA4FormatP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA4FormatP.FormattingEnabled = True
        Me.cmbA4FormatP.ItemHeight = 13
        Me.cmbA4FormatP.Location = New System.Drawing.Point(243, 314)
        Me.cmbA4FormatP.Name = "cmbA4FormatP"
        Me.cmbA4FormatP.Size = New System.Drawing.Size(225, 21)
        Me.cmbA4FormatP.TabIndex = 39
        '
        'cmbA4PrinterP
        '
        Me.cmbA4PrinterP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA4PrinterP.FormattingEnabled = True
        Me.cmbA4PrinterP.ItemHeight = 13
        Me.cmbA4PrinterP.Location = New System.Drawing.Point(12, 314)
        Me.cmbA4PrinterP.Name = "cmbA4PrinterP"
        Me.cmbA4PrinterP.Size = New System.Drawing.Size(225, 21)
        Me.cmbA4PrinterP.TabIndex = 38
        '
        'txtEValue
        '
        Me.txtEValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEValue.Enabled = False
        Me.txtEValue.Location = New System.Drawing.Point(473, 231)
        Me.txtEValue.Name = "txtEValue"
        Me.txtEValue.Size = New System.Drawing.Size(52, 20)
        Me.txtEValue.TabIndex = 109
        Me.txtEValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDValue
        '
        Me.txtDValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDValue.Enabled = False
        Me.txtDValue.Location = New System.Drawing.Point(473, 191)
        Me.txtDValue.Name = "txtDValue"
        Me.txtDValue.Size = New System.Drawing.Size(52, 20)
        Me.txtDValue.TabIndex = 108
        Me.txtDValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCValue
        '
        Me.txtCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCValue.Enabled = False
        Me.txtCValue.Location = New System.Drawing.Point(473, 151)
        Me.txtCValue.Name = "txtCValue"
        Me.txtCValue.Size = New System.Drawing.Size(52, 20)
        Me.txtCValue.TabIndex = 107
        Me.txtCValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBValue
        '
        Me.txtBValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBValue.Enabled = False
        Me.txtBValue.Location = New System.Drawing.Point(473, 110)
        Me.txtBValue.Name = "txtBValue"
        Me.txtBValue.Size = New System.Drawing.Size(52, 20)
        Me.txtBValue.TabIndex = 106
        Me.txtBValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAValueP
        '
        Me.txtAValueP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAValueP.Enabled = False
        Me.txtAValueP.Location = New System.Drawing.Point(473, 69)
        Me.txtAValueP.Name = "txtAValueP"
        Me.txtAValueP.Size = New System.Drawing.Size(52, 20)
        Me.txtAValueP.TabIndex = 105
        Me.txtAValueP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAValueL
        '
        Me.txtAValueL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAValueL.Enabled = False
        Me.txtAValueL.Location = New System.Drawing.Point(473, 28)
        Me.txtAValueL.Name = "txtAValueL"
        Me.txtAValueL.Size = New System.Drawing.Size(52, 20)
        Me.txtAValueL.TabIndex = 104
        Me.txtAValueL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.obESW)
        Me.Panel2.Controls.Add(Me.obEFarbe)
        Me.Panel2.Location = New System.Drawing.Point(531, 229)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(189, 25)
        Me.Panel2.TabIndex = 103
        '
        'obESW
        '
        Me.obESW.AutoSize = True
        Me.obESW.Location = New System.Drawing.Point(3, 6)
        Me.obESW.Name = "obESW"
        Me.obESW.Size = New System.Drawing.Size(96, 17)
        Me.obESW.TabIndex = 61
        Me.obESW.Text = "Schwarz/Weiß"
        '
        'obEFarbe
        '
        Me.obEFarbe.AutoSize = True
        Me.obEFarbe.Location = New System.Drawing.Point(110, 6)
        Me.obEFarbe.Name = "obEFarbe"
        Me.obEFarbe.Size = New System.Drawing.Size(52, 17)
        Me.obEFarbe.TabIndex = 62
        Me.obEFarbe.Text = "Farbe"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.obDSW)
        Me.Panel3.Controls.Add(Me.obDFarbe)
        Me.Panel3.Location = New System.Drawing.Point(531, 189)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(189, 25)
        Me.Panel3.TabIndex = 102
        '
        'obDSW
        '
        Me.obDSW.AutoSize = True
        Me.obDSW.Location = New System.Drawing.Point(3, 6)
        Me.obDSW.Name = "obDSW"
        Me.obDSW.Size = New System.Drawing.Size(96, 17)
        Me.obDSW.TabIndex = 56
        Me.obDSW.Text = "Schwarz/Weiß"
        Me.obDSW.UseVisualStyleBackColor = True
        '
        'obDFarbe
        '
        Me.obDFarbe.AutoSize = True
        Me.obDFarbe.Location = New System.Drawing.Point(110, 6)
        Me.obDFarbe.Name = "obDFarbe"
        Me.obDFarbe.Size = New System.Drawing.Size(52, 17)
        Me.obDFarbe.TabIndex = 57
        Me.obDFarbe.Text = "Farbe"
        Me.obDFarbe.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.obCSW)
        Me.Panel4.Controls.Add(Me.obCFarbe)
        Me.Panel4.Location = New System.Drawing.Point(531, 149)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(189, 25)
        Me.Panel4.TabIndex = 101
        '
        'obCSW
        '
        Me.obCSW.AutoSize = True
        Me.obCSW.Location = New System.Drawing.Point(3, 6)
        Me.obCSW.Name = "obCSW"
        Me.obCSW.Size = New System.Drawing.Size(96, 17)
        Me.obCSW.TabIndex = 51
        Me.obCSW.Text = "Schwarz/Weiß"
        Me.obCSW.UseVisualStyleBackColor = True
        '
        'obCFarbe
        '
        Me.obCFarbe.AutoSize = True
        Me.obCFarbe.Location = New System.Drawing.Point(110, 6)
        Me.obCFarbe.Name = "obCFarbe"
        Me.obCFarbe.Size = New System.Drawing.Size(52, 17)
        Me.obCFarbe.TabIndex = 52
        Me.obCFarbe.Text = "Farbe"
        Me.obCFarbe.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.obBSW)
        Me.Panel5.Controls.Add(Me.obBFarbe)
        Me.Panel5.Location = New System.Drawing.Point(531, 109)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(189, 25)
        Me.Panel5.TabIndex = 100
        '
        'obBSW
        '
        Me.obBSW.AutoSize = True
        Me.obBSW.Location = New System.Drawing.Point(3, 6)
        Me.obBSW.Name = "obBSW"
        Me.obBSW.Size = New System.Drawing.Size(96, 17)
        Me.obBSW.TabIndex = 46
        Me.obBSW.Text = "Schwarz/Weiß"
        Me.obBSW.UseVisualStyleBackColor = True
        '
        'obBFarbe
        '
        Me.obBFarbe.AutoSize = True
        Me.obBFarbe.Location = New System.Drawing.Point(110, 6)
        Me.obBFarbe.Name = "obBFarbe"
        Me.obBFarbe.Size = New System.Drawing.Size(52, 17)
        Me.obBFarbe.TabIndex = 47
        Me.obBFarbe.Text = "Farbe"
        Me.obBFarbe.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.obASWP)
        Me.Panel6.Controls.Add(Me.obAFarbeP)
        Me.Panel6.Location = New System.Drawing.Point(531, 67)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(189, 25)
        Me.Panel6.TabIndex = 99
        '
        'obASWP
        '
        Me.obASWP.AutoSize = True
        Me.obASWP.Location = New System.Drawing.Point(3, 6)
        Me.obASWP.Name = "obASWP"
        Me.obASWP.Size = New System.Drawing.Size(96, 17)
        Me.obASWP.TabIndex = 41
        Me.obASWP.Text = "Schwarz/Weiß"
        Me.obASWP.UseVisualStyleBackColor = True
        '
        'obAFarbeP
        '
        Me.obAFarbeP.AutoSize = True
        Me.obAFarbeP.Location = New System.Drawing.Point(110, 6)
        Me.obAFarbeP.Name = "obAFarbeP"
        Me.obAFarbeP.Size = New System.Drawing.Size(52, 17)
        Me.obAFarbeP.TabIndex = 42
        Me.obAFarbeP.Text = "Farbe"
        Me.obAFarbeP.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.obASWL)
        Me.Panel7.Controls.Add(Me.obAFarbeL)
        Me.Panel7.Location = New System.Drawing.Point(531, 26)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(189, 25)
        Me.Panel7.TabIndex = 98
        '
        'obASWL
        '
        Me.obASWL.AutoSize = True
        Me.obASWL.Location = New System.Drawing.Point(3, 4)
        Me.obASWL.Name = "obASWL"
        Me.obASWL.Size = New System.Drawing.Size(96, 17)
        Me.obASWL.TabIndex = 36
        Me.obASWL.Text = "Schwarz/Weiß"
        Me.obASWL.UseVisualStyleBackColor = True
        '
        'obAFarbeL
        '
        Me.obAFarbeL.AutoSize = True
        Me.obAFarbeL.Location = New System.Drawing.Point(110, 4)
        Me.obAFarbeL.Name = "obAFarbeL"
        Me.obAFarbeL.Size = New System.Drawing.Size(52, 17)
        Me.obAFarbeL.TabIndex = 37
        Me.obAFarbeL.Text = "Farbe"
        Me.obAFarbeL.UseVisualStyleBackColor = True
        '
        'cmbEFormat
        '
        Me.cmbEFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEFormat.FormattingEnabled = True
        Me.cmbEFormat.ItemHeight = 13
        Me.cmbEFormat.Location = New System.Drawing.Point(243, 231)
        Me.cmbEFormat.Name = "cmbEFormat"
        Me.cmbEFormat.Size = New System.Drawing.Size(225, 21)
        Me.cmbEFormat.TabIndex = 96
        '
        'cmbEPrinter
        '
        Me.cmbEPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEPrinter.FormattingEnabled = True
        Me.cmbEPrinter.ItemHeight = 13
        Me.cmbEPrinter.Location = New System.Drawing.Point(12, 231)
        Me.cmbEPrinter.Name = "cmbEPrinter"
        Me.cmbEPrinter.Size = New System.Drawing.Size(225, 21)
        Me.cmbEPrinter.TabIndex = 95
        '
        'cmbDFormat
        '
        Me.cmbDFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDFormat.FormattingEnabled = True
        Me.cmbDFormat.ItemHeight = 13
        Me.cmbDFormat.Location = New System.Drawing.Point(243, 191)
        Me.cmbDFormat.Name = "cmbDFormat"
        Me.cmbDFormat.Size = New System.Drawing.Size(225, 21)
        Me.cmbDFormat.TabIndex = 93
        '
        'cmbDPrinter
        '
        Me.cmbDPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDPrinter.FormattingEnabled = True
        Me.cmbDPrinter.ItemHeight = 13
        Me.cmbDPrinter.Location = New System.Drawing.Point(12, 191)
        Me.cmbDPrinter.Name = "cmbDPrinter"
        Me.cmbDPrinter.Size = New System.Drawing.Size(225, 21)
        Me.cmbDPrinter.TabIndex = 92
        '
        'cmbCFormat
        '
        Me.cmbCFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCFormat.FormattingEnabled = True
        Me.cmbCFormat.ItemHeight = 13
        Me.cmbCFormat.Location = New System.Drawing.Point(243, 151)
        Me.cmbCFormat.Name = "cmbCFormat"
        Me.cmbCFormat.Size = New System.Drawing.Size(225, 21)
        Me.cmbCFormat.TabIndex = 90
        '
        'cmbCPrinter
        '
        Me.cmbCPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCPrinter.FormattingEnabled = True
        Me.cmbCPrinter.ItemHeight = 13
        Me.cmbCPrinter.Location = New System.Drawing.Point(12, 151)
        Me.cmbCPrinter.Name = "cmbCPrinter"
        Me.cmbCPrinter.Size = New System.Drawing.Size(225, 21)
        Me.cmbCPrinter.TabIndex = 89
        '
        'cmbBFormat
        '
        Me.cmbBFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBFormat.FormattingEnabled = True
        Me.cmbBFormat.ItemHeight = 13
        Me.cmbBFormat.Location = New System.Drawing.Point(243, 110)
        Me.cmbBFormat.Name = "cmbBFormat"
        Me.cmbBFormat.Size = New System.Drawing.Size(225, 21)
        Me.cmbBFormat.TabIndex = 87
        '
        'cmbBPrinter
        '
        Me.cmbBPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBPrinter.FormattingEnabled = True
        Me.cmbBPrinter.ItemHeight = 13
        Me.cmbBPrinter.Location = New System.Drawing.Point(12, 110)
        Me.cmbBPrinter.Name = "cmbBPrinter"
        Me.cmbBPrinter.Size = New System.Drawing.Size(225, 21)
        Me.cmbBPrinter.TabIndex = 86
        '
        'cmbAFormatP
        '
        Me.cmbAFormatP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAFormatP.FormattingEnabled = True
        Me.cmbAFormatP.ItemHeight = 13
        Me.cmbAFormatP.Location = New System.Drawing.Point(243, 69)
        Me.cmbAFormatP.Name = "cmbAFormatP"
        Me.cmbAFormatP.Size = New System.Drawing.Size(225, 21)
        Me.cmbAFormatP.TabIndex = 84
        '
        'cmbAPrinterP
        '
        Me.cmbAPrinterP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAPrinterP.FormattingEnabled = True
        Me.cmbAPrinterP.ItemHeight = 13
        Me.cmbAPrinterP.Location = New System.Drawing.Point(12, 69)
        Me.cmbAPrinterP.Name = "cmbAPrinterP"
        Me.cmbAPrinterP.Size = New System.Drawing.Size(225, 21)
        Me.cmbAPrinterP.TabIndex = 83
        '
        'cmbAFormatL
        '
        Me.cmbAFormatL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAFormatL.FormattingEnabled = True
        Me.cmbAFormatL.ItemHeight = 13
        Me.cmbAFormatL.Location = New System.Drawing.Point(243, 28)
        Me.cmbAFormatL.Name = "cmbAFormatL"
        Me.cmbAFormatL.Size = New System.Drawing.Size(225, 21)
        Me.cmbAFormatL.TabIndex = 81
        '
        'cmbAPrinterL
        '
        Me.cmbAPrinterL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAPrinterL.FormattingEnabled = True
        Me.cmbAPrinterL.ItemHeight = 13
        Me.cmbAPrinterL.Location = New System.Drawing.Point(12, 28)
        Me.cmbAPrinterL.Name = "cmbAPrinterL"
        Me.cmbAPrinterL.Size = New System.Drawing.Size(225, 21)
        Me.cmbAPrinterL.TabIndex = 80
        '
        'txtUValue
        '
        Me.txtUValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUValue.Enabled = False
        Me.txtUValue.Location = New System.Drawing.Point(473, 514)
        Me.txtUValue.Name = "txtUValue"
        Me.txtUValue.Size = New System.Drawing.Size(52, 20)
        Me.txtUValue.TabIndex = 79
        Me.txtUValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.obUSW)
        Me.Panel1.Controls.Add(Me.obUFarbe)
        Me.Panel1.Location = New System.Drawing.Point(531, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(189, 25)
        Me.Panel1.TabIndex = 78
        '
        'obUSW
        '
        Me.obUSW.AutoSize = True
        Me.obUSW.Location = New System.Drawing.Point(3, 6)
        Me.obUSW.Name = "obUSW"
        Me.obUSW.Size = New System.Drawing.Size(96, 17)
        Me.obUSW.TabIndex = 61
        Me.obUSW.Text = "Schwarz/Weiß"
        '
        'obUFarbe
        '
        Me.obUFarbe.AutoSize = True
        Me.obUFarbe.Location = New System.Drawing.Point(110, 6)
        Me.obUFarbe.Name = "obUFarbe"
        Me.obUFarbe.Size = New System.Drawing.Size(52, 17)
        Me.obUFarbe.TabIndex = 62
        Me.obUFarbe.Text = "Farbe"
        '
        'cmbUFormat
        '
        Me.cmbUFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUFormat.FormattingEnabled = True
        Me.cmbUFormat.ItemHeight = 13
        Me.cmbUFormat.Location = New System.Drawing.Point(243, 514)
        Me.cmbUFormat.Name = "cmbUFormat"
        Me.cmbUFormat.Size = New System.Drawing.Size(225, 21)
        Me.cmbUFormat.TabIndex = 76
        '
        'cmbUPrinter
        '
        Me.cmbUPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUPrinter.FormattingEnabled = True
        Me.cmbUPrinter.ItemHeight = 13
        Me.cmbUPrinter.Location = New System.Drawing.Point(12, 514)
        Me.cmbUPrinter.Name = "cmbUPrinter"
        Me.cmbUPrinter.Size = New System.Drawing.Size(225, 21)
        Me.cmbUPrinter.TabIndex = 75
        '
        'txtA0Value
        '
        Me.txtA0Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA0Value.Enabled = False
        Me.txtA0Value.Location = New System.Drawing.Point(473, 474)
        Me.txtA0Value.Name = "txtA0Value"
        Me.txtA0Value.Size = New System.Drawing.Size(52, 20)
        Me.txtA0Value.TabIndex = 74
        Me.txtA0Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtA1Value
        '
        Me.txtA1Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA1Value.Enabled = False
        Me.txtA1Value.Location = New System.Drawing.Point(473, 434)
        Me.txtA1Value.Name = "txtA1Value"
        Me.txtA1Value.Size = New System.Drawing.Size(52, 20)
        Me.txtA1Value.TabIndex = 73
        Me.txtA1Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtA2Value
        '
        Me.txtA2Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2Value.Enabled = False
        Me.txtA2Value.Location = New System.Drawing.Point(473, 394)
        Me.txtA2Value.Name = "txtA2Value"
        Me.txtA2Value.Size = New System.Drawing.Size(52, 20)
        Me.txtA2Value.TabIndex = 72
        Me.txtA2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtA3Value
        '
        Me.txtA3Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA3Value.Enabled = False
        Me.txtA3Value.Location = New System.Drawing.Point(473, 355)
        Me.txtA3Value.Name = "txtA3Value"
        Me.txtA3Value.Size = New System.Drawing.Size(52, 20)
        Me.txtA3Value.TabIndex = 71
        Me.txtA3Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtA4ValueL
        '
        Me.txtA4ValueL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA4ValueL.Enabled = False
        Me.txtA4ValueL.Location = New System.Drawing.Point(473, 271)
        Me.txtA4ValueL.Name = "txtA4ValueL"
        Me.txtA4ValueL.Size = New System.Drawing.Size(52, 20)
        Me.txtA4ValueL.TabIndex = 69
        Me.txtA4ValueL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MetroPanel5
        '
        Me.MetroPanel5.Controls.Add(Me.obA0SW)
        Me.MetroPanel5.Controls.Add(Me.obA0Farbe)
        Me.MetroPanel5.Location = New System.Drawing.Point(531, 472)
        Me.MetroPanel5.Name = "MetroPanel5"
        Me.MetroPanel5.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel5.TabIndex = 68
        '
        'obA0SW
        '
        Me.obA0SW.AutoSize = True
        Me.obA0SW.Location = New System.Drawing.Point(3, 6)
        Me.obA0SW.Name = "obA0SW"
        Me.obA0SW.Size = New System.Drawing.Size(96, 17)
        Me.obA0SW.TabIndex = 61
        Me.obA0SW.Text = "Schwarz/Weiß"
        '
        'obA0Farbe
        '
        Me.obA0Farbe.AutoSize = True
        Me.obA0Farbe.Location = New System.Drawing.Point(110, 6)
        Me.obA0Farbe.Name = "obA0Farbe"
        Me.obA0Farbe.Size = New System.Drawing.Size(52, 17)
        Me.obA0Farbe.TabIndex = 62
        Me.obA0Farbe.Text = "Farbe"
        '
        'MetroPanel4
        '
        Me.MetroPanel4.Controls.Add(Me.obA1SW)
        Me.MetroPanel4.Controls.Add(Me.obA1Farbe)
        Me.MetroPanel4.Location = New System.Drawing.Point(531, 432)
        Me.MetroPanel4.Name = "MetroPanel4"
        Me.MetroPanel4.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel4.TabIndex = 67
        '
        'obA1SW
        '
        Me.obA1SW.AutoSize = True
        Me.obA1SW.Location = New System.Drawing.Point(3, 6)
        Me.obA1SW.Name = "obA1SW"
        Me.obA1SW.Size = New System.Drawing.Size(96, 17)
        Me.obA1SW.TabIndex = 56
        Me.obA1SW.Text = "Schwarz/Weiß"
        Me.obA1SW.UseVisualStyleBackColor = True
        '
        'obA1Farbe
        '
        Me.obA1Farbe.AutoSize = True
        Me.obA1Farbe.Location = New System.Drawing.Point(110, 6)
        Me.obA1Farbe.Name = "obA1Farbe"
        Me.obA1Farbe.Size = New System.Drawing.Size(52, 17)
        Me.obA1Farbe.TabIndex = 57
        Me.obA1Farbe.Text = "Farbe"
        Me.obA1Farbe.UseVisualStyleBackColor = True
        '
        'MetroPanel3
        '
        Me.MetroPanel3.Controls.Add(Me.obA2SW)
        Me.MetroPanel3.Controls.Add(Me.obA2Farbe)
        Me.MetroPanel3.Location = New System.Drawing.Point(531, 392)
        Me.MetroPanel3.Name = "MetroPanel3"
        Me.MetroPanel3.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel3.TabIndex = 66
        '
        'obA2SW
        '
        Me.obA2SW.AutoSize = True
        Me.obA2SW.Location = New System.Drawing.Point(3, 6)
        Me.obA2SW.Name = "obA2SW"
        Me.obA2SW.Size = New System.Drawing.Size(96, 17)
        Me.obA2SW.TabIndex = 51
        Me.obA2SW.Text = "Schwarz/Weiß"
        Me.obA2SW.UseVisualStyleBackColor = True
        '
        'obA2Farbe
        '
        Me.obA2Farbe.AutoSize = True
        Me.obA2Farbe.Location = New System.Drawing.Point(110, 6)
        Me.obA2Farbe.Name = "obA2Farbe"
        Me.obA2Farbe.Size = New System.Drawing.Size(52, 17)
        Me.obA2Farbe.TabIndex = 52
        Me.obA2Farbe.Text = "Farbe"
        Me.obA2Farbe.UseVisualStyleBackColor = True
        '
        'MetroPanel2
        '
        Me.MetroPanel2.Controls.Add(Me.obA3SW)
        Me.MetroPanel2.Controls.Add(Me.obA3Farbe)
        Me.MetroPanel2.Location = New System.Drawing.Point(531, 354)
        Me.MetroPanel2.Name = "MetroPanel2"
        Me.MetroPanel2.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel2.TabIndex = 65
        '
        'obA3SW
        '
        Me.obA3SW.AutoSize = True
        Me.obA3SW.Location = New System.Drawing.Point(3, 6)
        Me.obA3SW.Name = "obA3SW"
        Me.obA3SW.Size = New System.Drawing.Size(96, 17)
        Me.obA3SW.TabIndex = 46
        Me.obA3SW.Text = "Schwarz/Weiß"
        Me.obA3SW.UseVisualStyleBackColor = True
        '
        'obA3Farbe
        '
        Me.obA3Farbe.AutoSize = True
        Me.obA3Farbe.Location = New System.Drawing.Point(110, 6)
        Me.obA3Farbe.Name = "obA3Farbe"
        Me.obA3Farbe.Size = New System.Drawing.Size(52, 17)
        Me.obA3Farbe.TabIndex = 47
        Me.obA3Farbe.Text = "Farbe"
        Me.obA3Farbe.UseVisualStyleBackColor = True
        '
        'MetroPanel
        '
        Me.MetroPanel.Controls.Add(Me.obA4SWL)
        Me.MetroPanel.Controls.Add(Me.obA4FarbeL)
        Me.MetroPanel.Location = New System.Drawing.Point(531, 269)
        Me.MetroPanel.Name = "MetroPanel"
        Me.MetroPanel.Size = New System.Drawing.Size(189, 25)
        Me.MetroPanel.TabIndex = 63
        '
        'obA4SWL
        '
        Me.obA4SWL.AutoSize = True
        Me.obA4SWL.Location = New System.Drawing.Point(3, 4)
        Me.obA4SWL.Name = "obA4SWL"
        Me.obA4SWL.Size = New System.Drawing.Size(96, 17)
        Me.obA4SWL.TabIndex = 36
        Me.obA4SWL.Text = "Schwarz/Weiß"
        Me.obA4SWL.UseVisualStyleBackColor = True
        '
        'obA4FarbeL
        '
        Me.obA4FarbeL.AutoSize = True
        Me.obA4FarbeL.Location = New System.Drawing.Point(110, 4)
        Me.obA4FarbeL.Name = "obA4FarbeL"
        Me.obA4FarbeL.Size = New System.Drawing.Size(52, 17)
        Me.obA4FarbeL.TabIndex = 37
        Me.obA4FarbeL.Text = "Farbe"
        Me.obA4FarbeL.UseVisualStyleBackColor = True
        '
        'cmbA0Format
        '
        Me.cmbA0Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA0Format.FormattingEnabled = True
        Me.cmbA0Format.ItemHeight = 13
        Me.cmbA0Format.Location = New System.Drawing.Point(243, 474)
        Me.cmbA0Format.Name = "cmbA0Format"
        Me.cmbA0Format.Size = New System.Drawing.Size(225, 21)
        Me.cmbA0Format.TabIndex = 59
        '
        'cmbA0Printer
        '
        Me.cmbA0Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA0Printer.FormattingEnabled = True
        Me.cmbA0Printer.ItemHeight = 13
        Me.cmbA0Printer.Location = New System.Drawing.Point(12, 474)
        Me.cmbA0Printer.Name = "cmbA0Printer"
        Me.cmbA0Printer.Size = New System.Drawing.Size(225, 21)
        Me.cmbA0Printer.TabIndex = 58
        '
        'cmbA1Format
        '
        Me.cmbA1Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA1Format.FormattingEnabled = True
        Me.cmbA1Format.ItemHeight = 13
        Me.cmbA1Format.Location = New System.Drawing.Point(243, 434)
        Me.cmbA1Format.Name = "cmbA1Format"
        Me.cmbA1Format.Size = New System.Drawing.Size(225, 21)
        Me.cmbA1Format.TabIndex = 54
        '
        'cmbA1Printer
        '
        Me.cmbA1Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA1Printer.FormattingEnabled = True
        Me.cmbA1Printer.ItemHeight = 13
        Me.cmbA1Printer.Location = New System.Drawing.Point(12, 434)
        Me.cmbA1Printer.Name = "cmbA1Printer"
        Me.cmbA1Printer.Size = New System.Drawing.Size(225, 21)
        Me.cmbA1Printer.TabIndex = 53
        '
        'cmbA2Format
        '
        Me.cmbA2Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA2Format.FormattingEnabled = True
        Me.cmbA2Format.ItemHeight = 13
        Me.cmbA2Format.Location = New System.Drawing.Point(243, 394)
        Me.cmbA2Format.Name = "cmbA2Format"
        Me.cmbA2Format.Size = New System.Drawing.Size(225, 21)
        Me.cmbA2Format.TabIndex = 49
        '
        'cmbA2Printer
        '
        Me.cmbA2Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA2Printer.FormattingEnabled = True
        Me.cmbA2Printer.ItemHeight = 13
        Me.cmbA2Printer.Location = New System.Drawing.Point(12, 394)
        Me.cmbA2Printer.Name = "cmbA2Printer"
        Me.cmbA2Printer.Size = New System.Drawing.Size(225, 21)
        Me.cmbA2Printer.TabIndex = 48
        '
        'cmbA3Format
        '
        Me.cmbA3Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA3Format.FormattingEnabled = True
        Me.cmbA3Format.ItemHeight = 13
        Me.cmbA3Format.Location = New System.Drawing.Point(243, 354)
        Me.cmbA3Format.Name = "cmbA3Format"
        Me.cmbA3Format.Size = New System.Drawing.Size(225, 21)
        Me.cmbA3Format.TabIndex = 44
        '
        'cmbA3Printer
        '
        Me.cmbA3Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA3Printer.FormattingEnabled = True
        Me.cmbA3Printer.ItemHeight = 13
        Me.cmbA3Printer.Location = New System.Drawing.Point(12, 354)
        Me.cmbA3Printer.Name = "cmbA3Printer"
        Me.cmbA3Printer.Size = New System.Drawing.Size(225, 21)
        Me.cmbA3Printer.TabIndex = 43
        '
        'cmbA4FormatL
        '
        Me.cmbA4FormatL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA4FormatL.FormattingEnabled = True
        Me.cmbA4FormatL.ItemHeight = 13
        Me.cmbA4FormatL.Location = New System.Drawing.Point(243, 271)
        Me.cmbA4FormatL.Name = "cmbA4FormatL"
        Me.cmbA4FormatL.Size = New System.Drawing.Size(225, 21)
        Me.cmbA4FormatL.TabIndex = 3
        '
        'cmbA4PrinterL
        '
        Me.cmbA4PrinterL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA4PrinterL.FormattingEnabled = True
        Me.cmbA4PrinterL.ItemHeight = 13
        Me.cmbA4PrinterL.Location = New System.Drawing.Point(12, 271)
        Me.cmbA4PrinterL.Name = "cmbA4PrinterL"
        Me.cmbA4PrinterL.Size = New System.Drawing.Size(225, 21)
        Me.cmbA4PrinterL.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "C"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "B"
        '
        'lblDesAPort
        '
        Me.lblDesAPort.AutoSize = True
        Me.lblDesAPort.Location = New System.Drawing.Point(15, 53)
        Me.lblDesAPort.Name = "lblDesAPort"
        Me.lblDesAPort.Size = New System.Drawing.Size(49, 13)
        Me.lblDesAPort.TabIndex = 85
        Me.lblDesAPort.Text = "A - Hoch"
        '
        'lblDesALand
        '
        Me.lblDesALand.AutoSize = True
        Me.lblDesALand.Location = New System.Drawing.Point(15, 12)
        Me.lblDesALand.Name = "lblDesALand"
        Me.lblDesALand.Size = New System.Drawing.Size(46, 13)
        Me.lblDesALand.TabIndex = 82
        Me.lblDesALand.Text = "A - Quer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "D"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 215)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "E"
        '
        'lblDesA4Land
        '
        Me.lblDesA4Land.AutoSize = True
        Me.lblDesA4Land.Location = New System.Drawing.Point(15, 255)
        Me.lblDesA4Land.Name = "lblDesA4Land"
        Me.lblDesA4Land.Size = New System.Drawing.Size(52, 13)
        Me.lblDesA4Land.TabIndex = 35
        Me.lblDesA4Land.Text = "A4 - Quer"
        '
        'lblDesA4Port
        '
        Me.lblDesA4Port.AutoSize = True
        Me.lblDesA4Port.Location = New System.Drawing.Point(15, 295)
        Me.lblDesA4Port.Name = "lblDesA4Port"
        Me.lblDesA4Port.Size = New System.Drawing.Size(55, 13)
        Me.lblDesA4Port.TabIndex = 40
        Me.lblDesA4Port.Text = "A4 - Hoch"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(15, 338)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(20, 13)
        Me.MetroLabel2.TabIndex = 45
        Me.MetroLabel2.Text = "A3"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Location = New System.Drawing.Point(15, 378)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(20, 13)
        Me.MetroLabel3.TabIndex = 50
        Me.MetroLabel3.Text = "A2"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Location = New System.Drawing.Point(15, 418)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(20, 13)
        Me.MetroLabel4.TabIndex = 55
        Me.MetroLabel4.Text = "A1"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Location = New System.Drawing.Point(15, 458)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(20, 13)
        Me.MetroLabel5.TabIndex = 60
        Me.MetroLabel5.Text = "A0"
        '
        'lblDesUserDef
        '
        Me.lblDesUserDef.AutoSize = True
        Me.lblDesUserDef.Location = New System.Drawing.Point(15, 498)
        Me.lblDesUserDef.Name = "lblDesUserDef"
        Me.lblDesUserDef.Size = New System.Drawing.Size(86, 13)
        Me.lblDesUserDef.TabIndex = 77
        Me.lblDesUserDef.Text = "Benutzerdefiniert"
        '
        'chkPaperScale
        '
        Me.chkPaperScale.AutoSize = True
        Me.chkPaperScale.Location = New System.Drawing.Point(269, 503)
        Me.chkPaperScale.Name = "chkPaperScale"
        Me.chkPaperScale.Size = New System.Drawing.Size(141, 17)
        Me.chkPaperScale.TabIndex = 66
        Me.chkPaperScale.Text = "An Blattformat anpassen"
        '
        'chkHighQuality
        '
        Me.chkHighQuality.AutoSize = True
        Me.chkHighQuality.Checked = True
        Me.chkHighQuality.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHighQuality.Location = New System.Drawing.Point(269, 480)
        Me.chkHighQuality.Name = "chkHighQuality"
        Me.chkHighQuality.Size = New System.Drawing.Size(191, 17)
        Me.chkHighQuality.TabIndex = 65
        Me.chkHighQuality.Text = "Ansichten auf hohe Qualität setzen"
        '
        'cmdAllSW
        '
        Me.cmdAllSW.Location = New System.Drawing.Point(803, 490)
        Me.cmdAllSW.Name = "cmdAllSW"
        Me.cmdAllSW.Size = New System.Drawing.Size(85, 30)
        Me.cmdAllSW.TabIndex = 63
        Me.cmdAllSW.Text = "Alle SW"
        Me.cmdAllSW.UseVisualStyleBackColor = True
        '
        'cmdAllFarb
        '
        Me.cmdAllFarb.Location = New System.Drawing.Point(905, 490)
        Me.cmdAllFarb.Name = "cmdAllFarb"
        Me.cmdAllFarb.Size = New System.Drawing.Size(85, 30)
        Me.cmdAllFarb.TabIndex = 64
        Me.cmdAllFarb.Text = "Alle Farbe"
        Me.cmdAllFarb.UseVisualStyleBackColor = True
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(1034, 70)
        Me.pnlTopPanel.TabIndex = 67
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(299, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "1-Click-Printing"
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
        'cmdDrucken
        '
        Me.cmdDrucken.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDrucken.Location = New System.Drawing.Point(715, 12)
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Size = New System.Drawing.Size(200, 30)
        Me.cmdDrucken.TabIndex = 68
        Me.cmdDrucken.Text = "1-Click-Printing"
        Me.cmdDrucken.UseVisualStyleBackColor = True
        '
        'bgwInitializeSheetListbox
        '
        Me.bgwInitializeSheetListbox.WorkerReportsProgress = True
        Me.bgwInitializeSheetListbox.WorkerSupportsCancellation = True
        '
        'btnCurrentSheet
        '
        Me.btnCurrentSheet.Location = New System.Drawing.Point(9, 517)
        Me.btnCurrentSheet.Name = "btnCurrentSheet"
        Me.btnCurrentSheet.Size = New System.Drawing.Size(255, 30)
        Me.btnCurrentSheet.TabIndex = 71
        Me.btnCurrentSheet.Text = "Nur aktuelles Blatt"
        Me.btnCurrentSheet.UseVisualStyleBackColor = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.cmdEnd)
        Me.pnlBottomFrame.Controls.Add(Me.cmdDrucken)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 556)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1034, 55)
        Me.pnlBottomFrame.TabIndex = 72
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackToMenu.Location = New System.Drawing.Point(11, 12)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 69
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmOneClickPrinting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1034, 611)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.btnCurrentSheet)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.cmdAllSW)
        Me.Controls.Add(Me.cmdAllFarb)
        Me.Controls.Add(Me.chkPaperScale)
        Me.Controls.Add(Me.chkHighQuality)
        Me.Controls.Add(Me.pnlPaperSettings)
        Me.Controls.Add(Me.cmdUncheckAll)
        Me.Controls.Add(Me.cmdCheckAll)
        Me.Controls.Add(Me.lstSheetnames)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmOneClickPrinting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SWXHelper"
        Me.pnlPaperSettings.ResumeLayout(False)
        Me.pnlPaperSettings.PerformLayout()
        Me.MetroPanel1.ResumeLayout(False)
        Me.MetroPanel1.PerformLayout()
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
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MetroPanel5.ResumeLayout(False)
        Me.MetroPanel5.PerformLayout()
        Me.MetroPanel4.ResumeLayout(False)
        Me.MetroPanel4.PerformLayout()
        Me.MetroPanel3.ResumeLayout(False)
        Me.MetroPanel3.PerformLayout()
        Me.MetroPanel2.ResumeLayout(False)
        Me.MetroPanel2.PerformLayout()
        Me.MetroPanel.ResumeLayout(False)
        Me.MetroPanel.PerformLayout()
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
