Imports SWXHelper
Namespace Global.SWXHelper
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInspectionDimensions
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
        Me.tabSection = New System.Windows.Forms.TabControl()
        Me.tabNumber = New System.Windows.Forms.TabPage()
        Me.lblChangesNote = New System.Windows.Forms.Label()
        Me.gbSort = New System.Windows.Forms.GroupBox()
        Me.btnSortByNumber = New System.Windows.Forms.Button()
        Me.gbNumbering = New System.Windows.Forms.GroupBox()
        Me.btnNumbering = New System.Windows.Forms.Button()
        Me.lblStartAtNumber = New System.Windows.Forms.Label()
        Me.txtStartAtNumber = New System.Windows.Forms.TextBox()
        Me.gbMoveRows = New System.Windows.Forms.GroupBox()
        Me.btnMoveRowUp = New System.Windows.Forms.Button()
        Me.btnMoveRowDown = New System.Windows.Forms.Button()
        Me.chkAutoSortNumbers = New System.Windows.Forms.CheckBox()
        Me.btnUncheckAll = New System.Windows.Forms.Button()
        Me.btnCheckAll = New System.Windows.Forms.Button()
        Me.btnSetInspections = New System.Windows.Forms.Button()
        Me.dgvDimensions = New System.Windows.Forms.DataGridView()
        Me.tabTable = New System.Windows.Forms.TabPage()
        Me.gbTable2Sheet = New System.Windows.Forms.GroupBox()
        Me.lblDesGeneralTable = New System.Windows.Forms.Label()
        Me.btnCreateTableOnSheet = New System.Windows.Forms.Button()
        Me.gbExcelExport = New System.Windows.Forms.GroupBox()
        Me.chkShowTableAfterGenerate = New System.Windows.Forms.CheckBox()
        Me.btnCreateTableInExcel = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblDestinationFolder = New System.Windows.Forms.Label()
        Me.lblDesExcelExport = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.btnSetDestinationFolder = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.gbOptColumns = New System.Windows.Forms.GroupBox()
        Me.chkNominalDimension = New System.Windows.Forms.CheckBox()
        Me.chkType = New System.Windows.Forms.CheckBox()
        Me.chkInspNumber = New System.Windows.Forms.CheckBox()
        Me.chkNumberSign = New System.Windows.Forms.CheckBox()
        Me.chkInspektorSign = New System.Windows.Forms.CheckBox()
        Me.chkInspectorName = New System.Windows.Forms.CheckBox()
        Me.chkOKNOK = New System.Windows.Forms.CheckBox()
        Me.chkActualDimension = New System.Windows.Forms.CheckBox()
        Me.chkMinimum = New System.Windows.Forms.CheckBox()
        Me.chkMaximum = New System.Windows.Forms.CheckBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.lblCountOfInspectionNumbers = New System.Windows.Forms.Label()
        Me.lblAPI_Warning = New System.Windows.Forms.Label()
        Me.fbdOutputFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSection.SuspendLayout()
        Me.tabNumber.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.gbNumbering.SuspendLayout()
        Me.gbMoveRows.SuspendLayout()
        CType(Me.dgvDimensions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTable.SuspendLayout()
        Me.gbTable2Sheet.SuspendLayout()
        Me.gbExcelExport.SuspendLayout()
        Me.gbOptColumns.SuspendLayout()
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
        Me.pnlTopPanel.Size = New System.Drawing.Size(884, 70)
        Me.pnlTopPanel.TabIndex = 71
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(419, 38)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "InspectionDimensions"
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
        'tabSection
        '
        Me.tabSection.Controls.Add(Me.tabNumber)
        Me.tabSection.Controls.Add(Me.tabTable)
        Me.tabSection.Location = New System.Drawing.Point(12, 76)
        Me.tabSection.Name = "tabSection"
        Me.tabSection.SelectedIndex = 0
        Me.tabSection.Size = New System.Drawing.Size(860, 387)
        Me.tabSection.TabIndex = 72
        '
        'tabNumber
        '
        Me.tabNumber.Controls.Add(Me.lblChangesNote)
        Me.tabNumber.Controls.Add(Me.gbSort)
        Me.tabNumber.Controls.Add(Me.gbNumbering)
        Me.tabNumber.Controls.Add(Me.gbMoveRows)
        Me.tabNumber.Controls.Add(Me.chkAutoSortNumbers)
        Me.tabNumber.Controls.Add(Me.btnUncheckAll)
        Me.tabNumber.Controls.Add(Me.btnCheckAll)
        Me.tabNumber.Controls.Add(Me.btnSetInspections)
        Me.tabNumber.Controls.Add(Me.dgvDimensions)
        Me.tabNumber.Location = New System.Drawing.Point(4, 22)
        Me.tabNumber.Name = "tabNumber"
        Me.tabNumber.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNumber.Size = New System.Drawing.Size(852, 361)
        Me.tabNumber.TabIndex = 0
        Me.tabNumber.Text = "Nummerierung setzen"
        Me.tabNumber.UseVisualStyleBackColor = True
        '
        'lblChangesNote
        '
        Me.lblChangesNote.BackColor = System.Drawing.Color.OrangeRed
        Me.lblChangesNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblChangesNote.Location = New System.Drawing.Point(692, 325)
        Me.lblChangesNote.Name = "lblChangesNote"
        Me.lblChangesNote.Size = New System.Drawing.Size(154, 30)
        Me.lblChangesNote.TabIndex = 11
        Me.lblChangesNote.Text = "Aktualisierung notwendig"
        Me.lblChangesNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.btnSortByNumber)
        Me.gbSort.Location = New System.Drawing.Point(692, 196)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(154, 58)
        Me.gbSort.TabIndex = 10
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Sort"
        '
        'btnSortByNumber
        '
        Me.btnSortByNumber.Location = New System.Drawing.Point(26, 19)
        Me.btnSortByNumber.Name = "btnSortByNumber"
        Me.btnSortByNumber.Size = New System.Drawing.Size(100, 23)
        Me.btnSortByNumber.TabIndex = 9
        Me.btnSortByNumber.Text = "Sort"
        Me.btnSortByNumber.UseVisualStyleBackColor = True
        '
        'gbNumbering
        '
        Me.gbNumbering.Controls.Add(Me.btnNumbering)
        Me.gbNumbering.Controls.Add(Me.lblStartAtNumber)
        Me.gbNumbering.Controls.Add(Me.txtStartAtNumber)
        Me.gbNumbering.Location = New System.Drawing.Point(692, 93)
        Me.gbNumbering.Name = "gbNumbering"
        Me.gbNumbering.Size = New System.Drawing.Size(154, 97)
        Me.gbNumbering.TabIndex = 9
        Me.gbNumbering.TabStop = False
        Me.gbNumbering.Text = "Numbering"
        '
        'btnNumbering
        '
        Me.btnNumbering.Location = New System.Drawing.Point(26, 59)
        Me.btnNumbering.Name = "btnNumbering"
        Me.btnNumbering.Size = New System.Drawing.Size(100, 23)
        Me.btnNumbering.TabIndex = 8
        Me.btnNumbering.Text = "Number"
        Me.btnNumbering.UseVisualStyleBackColor = True
        '
        'lblStartAtNumber
        '
        Me.lblStartAtNumber.AutoSize = True
        Me.lblStartAtNumber.Location = New System.Drawing.Point(23, 18)
        Me.lblStartAtNumber.Name = "lblStartAtNumber"
        Me.lblStartAtNumber.Size = New System.Drawing.Size(51, 13)
        Me.lblStartAtNumber.TabIndex = 1
        Me.lblStartAtNumber.Text = "Start with"
        '
        'txtStartAtNumber
        '
        Me.txtStartAtNumber.Location = New System.Drawing.Point(26, 35)
        Me.txtStartAtNumber.MaxLength = 3
        Me.txtStartAtNumber.Name = "txtStartAtNumber"
        Me.txtStartAtNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtStartAtNumber.TabIndex = 0
        '
        'gbMoveRows
        '
        Me.gbMoveRows.Controls.Add(Me.btnMoveRowUp)
        Me.gbMoveRows.Controls.Add(Me.btnMoveRowDown)
        Me.gbMoveRows.Location = New System.Drawing.Point(691, 6)
        Me.gbMoveRows.Name = "gbMoveRows"
        Me.gbMoveRows.Size = New System.Drawing.Size(155, 81)
        Me.gbMoveRows.TabIndex = 8
        Me.gbMoveRows.TabStop = False
        Me.gbMoveRows.Text = "Move"
        '
        'btnMoveRowUp
        '
        Me.btnMoveRowUp.Location = New System.Drawing.Point(27, 17)
        Me.btnMoveRowUp.Name = "btnMoveRowUp"
        Me.btnMoveRowUp.Size = New System.Drawing.Size(100, 23)
        Me.btnMoveRowUp.TabIndex = 6
        Me.btnMoveRowUp.Text = "Up"
        Me.btnMoveRowUp.UseVisualStyleBackColor = True
        '
        'btnMoveRowDown
        '
        Me.btnMoveRowDown.Location = New System.Drawing.Point(27, 46)
        Me.btnMoveRowDown.Name = "btnMoveRowDown"
        Me.btnMoveRowDown.Size = New System.Drawing.Size(100, 23)
        Me.btnMoveRowDown.TabIndex = 7
        Me.btnMoveRowDown.Text = "Down"
        Me.btnMoveRowDown.UseVisualStyleBackColor = True
        '
        'chkAutoSortNumbers
        '
        Me.chkAutoSortNumbers.AutoSize = True
        Me.chkAutoSortNumbers.Location = New System.Drawing.Point(218, 333)
        Me.chkAutoSortNumbers.Name = "chkAutoSortNumbers"
        Me.chkAutoSortNumbers.Size = New System.Drawing.Size(224, 17)
        Me.chkAutoSortNumbers.TabIndex = 5
        Me.chkAutoSortNumbers.Text = "Beim nächsten Start automatisch sortieren"
        Me.chkAutoSortNumbers.UseVisualStyleBackColor = True
        '
        'btnUncheckAll
        '
        Me.btnUncheckAll.Location = New System.Drawing.Point(6, 325)
        Me.btnUncheckAll.Name = "btnUncheckAll"
        Me.btnUncheckAll.Size = New System.Drawing.Size(100, 30)
        Me.btnUncheckAll.TabIndex = 4
        Me.btnUncheckAll.Text = "Alle [ ]"
        Me.btnUncheckAll.UseVisualStyleBackColor = True
        '
        'btnCheckAll
        '
        Me.btnCheckAll.Location = New System.Drawing.Point(112, 325)
        Me.btnCheckAll.Name = "btnCheckAll"
        Me.btnCheckAll.Size = New System.Drawing.Size(100, 30)
        Me.btnCheckAll.TabIndex = 3
        Me.btnCheckAll.Text = "Alle [X]"
        Me.btnCheckAll.UseVisualStyleBackColor = True
        '
        'btnSetInspections
        '
        Me.btnSetInspections.Location = New System.Drawing.Point(486, 325)
        Me.btnSetInspections.Name = "btnSetInspections"
        Me.btnSetInspections.Size = New System.Drawing.Size(200, 30)
        Me.btnSetInspections.TabIndex = 2
        Me.btnSetInspections.Text = "Nummerierung übernehmen"
        Me.btnSetInspections.UseVisualStyleBackColor = True
        '
        'dgvDimensions
        '
        Me.dgvDimensions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvDimensions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDimensions.Location = New System.Drawing.Point(6, 6)
        Me.dgvDimensions.Name = "dgvDimensions"
        Me.dgvDimensions.Size = New System.Drawing.Size(679, 313)
        Me.dgvDimensions.TabIndex = 0
        '
        'tabTable
        '
        Me.tabTable.Controls.Add(Me.gbTable2Sheet)
        Me.tabTable.Controls.Add(Me.gbExcelExport)
        Me.tabTable.Controls.Add(Me.gbOptColumns)
        Me.tabTable.Location = New System.Drawing.Point(4, 22)
        Me.tabTable.Name = "tabTable"
        Me.tabTable.Size = New System.Drawing.Size(852, 361)
        Me.tabTable.TabIndex = 1
        Me.tabTable.Text = "Tabelle erzeugen"
        Me.tabTable.UseVisualStyleBackColor = True
        '
        'gbTable2Sheet
        '
        Me.gbTable2Sheet.Controls.Add(Me.lblDesGeneralTable)
        Me.gbTable2Sheet.Controls.Add(Me.btnCreateTableOnSheet)
        Me.gbTable2Sheet.Location = New System.Drawing.Point(450, 104)
        Me.gbTable2Sheet.Name = "gbTable2Sheet"
        Me.gbTable2Sheet.Size = New System.Drawing.Size(396, 251)
        Me.gbTable2Sheet.TabIndex = 26
        Me.gbTable2Sheet.TabStop = False
        Me.gbTable2Sheet.Text = "Tabelle auf Blatt erzeugen"
        '
        'lblDesGeneralTable
        '
        Me.lblDesGeneralTable.AutoSize = True
        Me.lblDesGeneralTable.Location = New System.Drawing.Point(6, 34)
        Me.lblDesGeneralTable.Name = "lblDesGeneralTable"
        Me.lblDesGeneralTable.Size = New System.Drawing.Size(323, 13)
        Me.lblDesGeneralTable.TabIndex = 26
        Me.lblDesGeneralTable.Text = "Erzeugt eine allgemeine Tabelle auf dem aktuellen Zeichnungsblatt"
        '
        'btnCreateTableOnSheet
        '
        Me.btnCreateTableOnSheet.Location = New System.Drawing.Point(190, 215)
        Me.btnCreateTableOnSheet.Name = "btnCreateTableOnSheet"
        Me.btnCreateTableOnSheet.Size = New System.Drawing.Size(200, 30)
        Me.btnCreateTableOnSheet.TabIndex = 1
        Me.btnCreateTableOnSheet.Text = "Tabelle auf Blatt erzeugen"
        Me.btnCreateTableOnSheet.UseVisualStyleBackColor = True
        '
        'gbExcelExport
        '
        Me.gbExcelExport.Controls.Add(Me.chkShowTableAfterGenerate)
        Me.gbExcelExport.Controls.Add(Me.btnCreateTableInExcel)
        Me.gbExcelExport.Controls.Add(Me.lblFileName)
        Me.gbExcelExport.Controls.Add(Me.lblDestinationFolder)
        Me.gbExcelExport.Controls.Add(Me.lblDesExcelExport)
        Me.gbExcelExport.Controls.Add(Me.txtFileName)
        Me.gbExcelExport.Controls.Add(Me.btnSetDestinationFolder)
        Me.gbExcelExport.Controls.Add(Me.txtOutputPath)
        Me.gbExcelExport.Location = New System.Drawing.Point(6, 104)
        Me.gbExcelExport.Name = "gbExcelExport"
        Me.gbExcelExport.Size = New System.Drawing.Size(438, 251)
        Me.gbExcelExport.TabIndex = 25
        Me.gbExcelExport.TabStop = False
        Me.gbExcelExport.Text = "Tabelle nach Excel exportieren"
        '
        'chkShowTableAfterGenerate
        '
        Me.chkShowTableAfterGenerate.AutoSize = True
        Me.chkShowTableAfterGenerate.Location = New System.Drawing.Point(6, 155)
        Me.chkShowTableAfterGenerate.Name = "chkShowTableAfterGenerate"
        Me.chkShowTableAfterGenerate.Size = New System.Drawing.Size(200, 17)
        Me.chkShowTableAfterGenerate.TabIndex = 29
        Me.chkShowTableAfterGenerate.Text = "Tabelle nach dem Erstellen anzeigen"
        Me.chkShowTableAfterGenerate.UseVisualStyleBackColor = True
        '
        'btnCreateTableInExcel
        '
        Me.btnCreateTableInExcel.Location = New System.Drawing.Point(232, 215)
        Me.btnCreateTableInExcel.Name = "btnCreateTableInExcel"
        Me.btnCreateTableInExcel.Size = New System.Drawing.Size(200, 30)
        Me.btnCreateTableInExcel.TabIndex = 28
        Me.btnCreateTableInExcel.Text = "Tabelle nach Excel exportieren"
        Me.btnCreateTableInExcel.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(6, 99)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(58, 13)
        Me.lblFileName.TabIndex = 27
        Me.lblFileName.Text = "Dateiname"
        '
        'lblDestinationFolder
        '
        Me.lblDestinationFolder.AutoSize = True
        Me.lblDestinationFolder.Location = New System.Drawing.Point(6, 57)
        Me.lblDestinationFolder.Name = "lblDestinationFolder"
        Me.lblDestinationFolder.Size = New System.Drawing.Size(54, 13)
        Me.lblDestinationFolder.TabIndex = 26
        Me.lblDestinationFolder.Text = "Zielordner"
        '
        'lblDesExcelExport
        '
        Me.lblDesExcelExport.AutoSize = True
        Me.lblDesExcelExport.Location = New System.Drawing.Point(6, 34)
        Me.lblDesExcelExport.Name = "lblDesExcelExport"
        Me.lblDesExcelExport.Size = New System.Drawing.Size(314, 13)
        Me.lblDesExcelExport.TabIndex = 25
        Me.lblDesExcelExport.Text = "Erzeugt ein neues Excel-File mit der konfigurierten Prüfmaßtabelle"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(6, 115)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(300, 20)
        Me.txtFileName.TabIndex = 23
        '
        'btnSetDestinationFolder
        '
        Me.btnSetDestinationFolder.Image = My.Resources.Resources.Folder_16x16
        Me.btnSetDestinationFolder.Location = New System.Drawing.Point(358, 72)
        Me.btnSetDestinationFolder.Name = "btnSetDestinationFolder"
        Me.btnSetDestinationFolder.Size = New System.Drawing.Size(75, 22)
        Me.btnSetDestinationFolder.TabIndex = 24
        Me.btnSetDestinationFolder.UseVisualStyleBackColor = True
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(6, 73)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.ReadOnly = True
        Me.txtOutputPath.Size = New System.Drawing.Size(350, 20)
        Me.txtOutputPath.TabIndex = 2
        '
        'gbOptColumns
        '
        Me.gbOptColumns.Controls.Add(Me.chkNominalDimension)
        Me.gbOptColumns.Controls.Add(Me.chkType)
        Me.gbOptColumns.Controls.Add(Me.chkInspNumber)
        Me.gbOptColumns.Controls.Add(Me.chkNumberSign)
        Me.gbOptColumns.Controls.Add(Me.chkInspektorSign)
        Me.gbOptColumns.Controls.Add(Me.chkInspectorName)
        Me.gbOptColumns.Controls.Add(Me.chkOKNOK)
        Me.gbOptColumns.Controls.Add(Me.chkActualDimension)
        Me.gbOptColumns.Controls.Add(Me.chkMinimum)
        Me.gbOptColumns.Controls.Add(Me.chkMaximum)
        Me.gbOptColumns.Location = New System.Drawing.Point(6, 22)
        Me.gbOptColumns.Name = "gbOptColumns"
        Me.gbOptColumns.Size = New System.Drawing.Size(840, 76)
        Me.gbOptColumns.TabIndex = 0
        Me.gbOptColumns.TabStop = False
        Me.gbOptColumns.Text = "Spalten"
        '
        'chkNominalDimension
        '
        Me.chkNominalDimension.AutoSize = True
        Me.chkNominalDimension.Checked = True
        Me.chkNominalDimension.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNominalDimension.Enabled = False
        Me.chkNominalDimension.Location = New System.Drawing.Point(183, 32)
        Me.chkNominalDimension.Name = "chkNominalDimension"
        Me.chkNominalDimension.Size = New System.Drawing.Size(72, 17)
        Me.chkNominalDimension.TabIndex = 7
        Me.chkNominalDimension.Text = "Nennmaß"
        Me.chkNominalDimension.UseVisualStyleBackColor = True
        '
        'chkType
        '
        Me.chkType.AutoSize = True
        Me.chkType.Checked = True
        Me.chkType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkType.Enabled = False
        Me.chkType.Location = New System.Drawing.Point(133, 32)
        Me.chkType.Name = "chkType"
        Me.chkType.Size = New System.Drawing.Size(44, 17)
        Me.chkType.TabIndex = 8
        Me.chkType.Text = "Typ"
        Me.chkType.UseVisualStyleBackColor = True
        '
        'chkInspNumber
        '
        Me.chkInspNumber.AutoSize = True
        Me.chkInspNumber.Checked = True
        Me.chkInspNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInspNumber.Enabled = False
        Me.chkInspNumber.Location = New System.Drawing.Point(45, 32)
        Me.chkInspNumber.Name = "chkInspNumber"
        Me.chkInspNumber.Size = New System.Drawing.Size(82, 17)
        Me.chkInspNumber.TabIndex = 7
        Me.chkInspNumber.Text = "Prüfnummer"
        Me.chkInspNumber.UseVisualStyleBackColor = True
        '
        'chkNumberSign
        '
        Me.chkNumberSign.AutoSize = True
        Me.chkNumberSign.Checked = True
        Me.chkNumberSign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNumberSign.Enabled = False
        Me.chkNumberSign.Location = New System.Drawing.Point(6, 32)
        Me.chkNumberSign.Name = "chkNumberSign"
        Me.chkNumberSign.Size = New System.Drawing.Size(33, 17)
        Me.chkNumberSign.TabIndex = 6
        Me.chkNumberSign.Text = "#"
        Me.chkNumberSign.UseVisualStyleBackColor = True
        '
        'chkInspektorSign
        '
        Me.chkInspektorSign.AutoSize = True
        Me.chkInspektorSign.Location = New System.Drawing.Point(717, 32)
        Me.chkInspektorSign.Name = "chkInspektorSign"
        Me.chkInspektorSign.Size = New System.Drawing.Size(117, 17)
        Me.chkInspektorSign.TabIndex = 5
        Me.chkInspektorSign.Text = "Prüfer (Unterschrift)"
        Me.chkInspektorSign.UseVisualStyleBackColor = True
        '
        'chkInspectorName
        '
        Me.chkInspectorName.AutoSize = True
        Me.chkInspectorName.Location = New System.Drawing.Point(604, 32)
        Me.chkInspectorName.Name = "chkInspectorName"
        Me.chkInspectorName.Size = New System.Drawing.Size(91, 17)
        Me.chkInspectorName.TabIndex = 4
        Me.chkInspectorName.Text = "Prüfer (Name)"
        Me.chkInspectorName.UseVisualStyleBackColor = True
        '
        'chkOKNOK
        '
        Me.chkOKNOK.AutoSize = True
        Me.chkOKNOK.Location = New System.Drawing.Point(516, 32)
        Me.chkOKNOK.Name = "chkOKNOK"
        Me.chkOKNOK.Size = New System.Drawing.Size(82, 17)
        Me.chkOKNOK.TabIndex = 3
        Me.chkOKNOK.Text = "I.O. / N.I.O."
        Me.chkOKNOK.UseVisualStyleBackColor = True
        '
        'chkActualDimension
        '
        Me.chkActualDimension.AutoSize = True
        Me.chkActualDimension.Location = New System.Drawing.Point(453, 32)
        Me.chkActualDimension.Name = "chkActualDimension"
        Me.chkActualDimension.Size = New System.Drawing.Size(57, 17)
        Me.chkActualDimension.TabIndex = 2
        Me.chkActualDimension.Text = "Istmaß"
        Me.chkActualDimension.UseVisualStyleBackColor = True
        '
        'chkMinimum
        '
        Me.chkMinimum.AutoSize = True
        Me.chkMinimum.Location = New System.Drawing.Point(364, 32)
        Me.chkMinimum.Name = "chkMinimum"
        Me.chkMinimum.Size = New System.Drawing.Size(83, 17)
        Me.chkMinimum.TabIndex = 1
        Me.chkMinimum.Text = "Mindestmaß"
        Me.chkMinimum.UseVisualStyleBackColor = True
        '
        'chkMaximum
        '
        Me.chkMaximum.AutoSize = True
        Me.chkMaximum.Location = New System.Drawing.Point(269, 32)
        Me.chkMaximum.Name = "chkMaximum"
        Me.chkMaximum.Size = New System.Drawing.Size(80, 17)
        Me.chkMaximum.TabIndex = 0
        Me.chkMaximum.Text = "Höchstmaß"
        Me.chkMaximum.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(772, 13)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 30)
        Me.btnEnd.TabIndex = 73
        Me.btnEnd.TabStop = False
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lblCountOfInspectionNumbers
        '
        Me.lblCountOfInspectionNumbers.AutoSize = True
        Me.lblCountOfInspectionNumbers.Location = New System.Drawing.Point(13, 471)
        Me.lblCountOfInspectionNumbers.Name = "lblCountOfInspectionNumbers"
        Me.lblCountOfInspectionNumbers.Size = New System.Drawing.Size(155, 13)
        Me.lblCountOfInspectionNumbers.TabIndex = 74
        Me.lblCountOfInspectionNumbers.Text = "Anzahl der zu prüfenden Maße:"
        '
        'lblAPI_Warning
        '
        Me.lblAPI_Warning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblAPI_Warning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAPI_Warning.Location = New System.Drawing.Point(118, 15)
        Me.lblAPI_Warning.Name = "lblAPI_Warning"
        Me.lblAPI_Warning.Size = New System.Drawing.Size(648, 28)
        Me.lblAPI_Warning.TabIndex = 2
        Me.lblAPI_Warning.Text = "sdfgdsdf"
        Me.lblAPI_Warning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fbdOutputFolder
        '
        Me.fbdOutputFolder.ShowNewFolderButton = False
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Controls.Add(Me.lblAPI_Warning)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 496)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(884, 55)
        Me.pnlBottomFrame.TabIndex = 75
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
        Me.btnBackToMenu.TabIndex = 74
        Me.btnBackToMenu.TabStop = False
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'frmInspectionDimensions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(884, 551)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.lblCountOfInspectionNumbers)
        Me.Controls.Add(Me.tabSection)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInspectionDimensions"
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSection.ResumeLayout(False)
        Me.tabNumber.ResumeLayout(False)
        Me.tabNumber.PerformLayout()
        Me.gbSort.ResumeLayout(False)
        Me.gbNumbering.ResumeLayout(False)
        Me.gbNumbering.PerformLayout()
        Me.gbMoveRows.ResumeLayout(False)
        CType(Me.dgvDimensions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTable.ResumeLayout(False)
        Me.gbTable2Sheet.ResumeLayout(False)
        Me.gbTable2Sheet.PerformLayout()
        Me.gbExcelExport.ResumeLayout(False)
        Me.gbExcelExport.PerformLayout()
        Me.gbOptColumns.ResumeLayout(False)
        Me.gbOptColumns.PerformLayout()
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents tabSection As TabControl
    Friend WithEvents tabNumber As TabPage
    Friend WithEvents dgvDimensions As DataGridView
    Friend WithEvents tabTable As TabPage
    Friend WithEvents btnSetInspections As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents btnUncheckAll As Button
    Friend WithEvents btnCheckAll As Button
    Friend WithEvents chkAutoSortNumbers As CheckBox
    Friend WithEvents btnMoveRowUp As Button
    Friend WithEvents btnMoveRowDown As Button
    Friend WithEvents gbMoveRows As GroupBox
    Friend WithEvents gbSort As GroupBox
    Friend WithEvents btnSortByNumber As Button
    Friend WithEvents gbNumbering As GroupBox
    Friend WithEvents btnNumbering As Button
    Friend WithEvents lblStartAtNumber As Label
    Friend WithEvents txtStartAtNumber As TextBox
    Friend WithEvents btnCreateTableOnSheet As Button
    Friend WithEvents gbOptColumns As GroupBox
    Friend WithEvents chkInspektorSign As CheckBox
    Friend WithEvents chkInspectorName As CheckBox
    Friend WithEvents chkOKNOK As CheckBox
    Friend WithEvents chkActualDimension As CheckBox
    Friend WithEvents chkMinimum As CheckBox
    Friend WithEvents chkMaximum As CheckBox
    Friend WithEvents lblCountOfInspectionNumbers As Label
    Friend WithEvents lblChangesNote As Label
    Friend WithEvents chkNumberSign As CheckBox
    Friend WithEvents chkNominalDimension As CheckBox
    Friend WithEvents chkType As CheckBox
    Friend WithEvents chkInspNumber As CheckBox
    Friend WithEvents lblAPI_Warning As Label
    Friend WithEvents txtOutputPath As TextBox
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents gbTable2Sheet As GroupBox
    Friend WithEvents lblDesGeneralTable As Label
    Friend WithEvents gbExcelExport As GroupBox
    Friend WithEvents btnCreateTableInExcel As Button
    Friend WithEvents lblFileName As Label
    Friend WithEvents lblDestinationFolder As Label
    Friend WithEvents lblDesExcelExport As Label
    Friend WithEvents btnSetDestinationFolder As Button
    Friend WithEvents fbdOutputFolder As FolderBrowserDialog
    Friend WithEvents chkShowTableAfterGenerate As CheckBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
End Class
End Namespace
