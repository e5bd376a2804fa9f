<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrawing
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
        Me.lblUpdateVerfuegbar = New System.Windows.Forms.Label()
        Me.lblCurrVer = New System.Windows.Forms.Label()
        Me.btnCheckForUpdate = New System.Windows.Forms.Button()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.lblDesInspectionDimensions = New System.Windows.Forms.Label()
        Me.btnInspectionDimensions = New System.Windows.Forms.Button()
        Me.btnViewManager = New System.Windows.Forms.Button()
        Me.lblDesViewManager = New System.Windows.Forms.Label()
        Me.btnWorkpieceEdges = New System.Windows.Forms.Button()
        Me.lblDesWorkpieceEdges = New System.Windows.Forms.Label()
        Me.lblDesSurfaceFinish = New System.Windows.Forms.Label()
        Me.lblDesIsDrawn = New System.Windows.Forms.Label()
        Me.lblDesPosQty = New System.Windows.Forms.Label()
        Me.lblDesBOM2Excel = New System.Windows.Forms.Label()
        Me.lblDesDRWSaveAs = New System.Windows.Forms.Label()
        Me.lblDesBOMCrypt = New System.Windows.Forms.Label()
        Me.lblDesOneClickPrinting = New System.Windows.Forms.Label()
        Me.lblDesWatermarks = New System.Windows.Forms.Label()
        Me.lblDesRenameSheets = New System.Windows.Forms.Label()
        Me.btnSurfaceFinish = New System.Windows.Forms.Button()
        Me.btnIsDrawn = New System.Windows.Forms.Button()
        Me.btnPosQty = New System.Windows.Forms.Button()
        Me.btnBOM2Excel = New System.Windows.Forms.Button()
        Me.btnDRWSaveAs = New System.Windows.Forms.Button()
        Me.btnBOMCrypt = New System.Windows.Forms.Button()
        Me.btnOneClickPrinting = New System.Windows.Forms.Button()
        Me.btnWatermarks = New System.Windows.Forms.Button()
        Me.btnRenameSheets = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblFilepathText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFilepath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.Red
        Me.pnlTopPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTopPanel.Controls.Add(Me.lblUpdateVerfuegbar)
        Me.pnlTopPanel.Controls.Add(Me.lblCurrVer)
        Me.pnlTopPanel.Controls.Add(Me.btnCheckForUpdate)
        Me.pnlTopPanel.Controls.Add(Me.cmbLanguage)
        Me.pnlTopPanel.Controls.Add(Me.lblHeadline)
        Me.pnlTopPanel.Controls.Add(Me.picSWXHelper)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1000, 87)
        Me.pnlTopPanel.TabIndex = 2
        '
        'lblUpdateVerfuegbar
        '
        Me.lblUpdateVerfuegbar.AutoSize = True
        Me.lblUpdateVerfuegbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateVerfuegbar.ForeColor = System.Drawing.Color.White
        Me.lblUpdateVerfuegbar.Location = New System.Drawing.Point(819, 5)
        Me.lblUpdateVerfuegbar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUpdateVerfuegbar.Name = "lblUpdateVerfuegbar"
        Me.lblUpdateVerfuegbar.Size = New System.Drawing.Size(135, 17)
        Me.lblUpdateVerfuegbar.TabIndex = 70
        Me.lblUpdateVerfuegbar.Text = "Update verfügbar"
        Me.lblUpdateVerfuegbar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUpdateVerfuegbar.Visible = False
        '
        'lblCurrVer
        '
        Me.lblCurrVer.AutoSize = True
        Me.lblCurrVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrVer.ForeColor = System.Drawing.Color.White
        Me.lblCurrVer.Location = New System.Drawing.Point(862, 69)
        Me.lblCurrVer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrVer.Name = "lblCurrVer"
        Me.lblCurrVer.Size = New System.Drawing.Size(53, 17)
        Me.lblCurrVer.TabIndex = 68
        Me.lblCurrVer.Text = "1.x.x.x"
        Me.lblCurrVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCheckForUpdate
        '
        Me.btnCheckForUpdate.FlatAppearance.BorderSize = 0
        Me.btnCheckForUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckForUpdate.Image = My.Resources.Resources.Update
        Me.btnCheckForUpdate.Location = New System.Drawing.Point(868, 29)
        Me.btnCheckForUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCheckForUpdate.Name = "btnCheckForUpdate"
        Me.btnCheckForUpdate.Size = New System.Drawing.Size(45, 34)
        Me.btnCheckForUpdate.TabIndex = 33
        Me.btnCheckForUpdate.UseVisualStyleBackColor = False
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(920, 29)
        Me.cmbLanguage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(60, 32)
        Me.cmbLanguage.TabIndex = 31
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(81, 19)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(257, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "Zeichnung"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(11, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(60, 61)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoScroll = True
        Me.pnlMenu.AutoScrollMargin = New System.Drawing.Size(0, 6)
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMenu.Controls.Add(Me.lblDesInspectionDimensions)
        Me.pnlMenu.Controls.Add(Me.btnInspectionDimensions)
        Me.pnlMenu.Controls.Add(Me.btnViewManager)
        Me.pnlMenu.Controls.Add(Me.lblDesViewManager)
        Me.pnlMenu.Controls.Add(Me.btnWorkpieceEdges)
        Me.pnlMenu.Controls.Add(Me.lblDesWorkpieceEdges)
        Me.pnlMenu.Controls.Add(Me.lblDesSurfaceFinish)
        Me.pnlMenu.Controls.Add(Me.lblDesIsDrawn)
        Me.pnlMenu.Controls.Add(Me.lblDesPosQty)
        Me.pnlMenu.Controls.Add(Me.lblDesBOM2Excel)
        Me.pnlMenu.Controls.Add(Me.lblDesDRWSaveAs)
        Me.pnlMenu.Controls.Add(Me.lblDesBOMCrypt)
        Me.pnlMenu.Controls.Add(Me.lblDesOneClickPrinting)
        Me.pnlMenu.Controls.Add(Me.lblDesWatermarks)
        Me.pnlMenu.Controls.Add(Me.lblDesRenameSheets)
        Me.pnlMenu.Controls.Add(Me.btnSurfaceFinish)
        Me.pnlMenu.Controls.Add(Me.btnIsDrawn)
        Me.pnlMenu.Controls.Add(Me.btnPosQty)
        Me.pnlMenu.Controls.Add(Me.btnBOM2Excel)
        Me.pnlMenu.Controls.Add(Me.btnDRWSaveAs)
        Me.pnlMenu.Controls.Add(Me.btnBOMCrypt)
        Me.pnlMenu.Controls.Add(Me.btnOneClickPrinting)
        Me.pnlMenu.Controls.Add(Me.btnWatermarks)
        Me.pnlMenu.Controls.Add(Me.btnRenameSheets)
        Me.pnlMenu.Location = New System.Drawing.Point(12, 98)
        Me.pnlMenu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(974, 471)
        Me.pnlMenu.TabIndex = 3
        '
        'lblDesInspectionDimensions
        '
        Me.lblDesInspectionDimensions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesInspectionDimensions.Location = New System.Drawing.Point(162, 581)
        Me.lblDesInspectionDimensions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesInspectionDimensions.Name = "lblDesInspectionDimensions"
        Me.lblDesInspectionDimensions.Size = New System.Drawing.Size(774, 43)
        Me.lblDesInspectionDimensions.TabIndex = 81
        Me.lblDesInspectionDimensions.Text = "Erzeugt und verwaltet Prüfnummern und Prüftabellen der aktuellen Zeichnung"
        Me.lblDesInspectionDimensions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnInspectionDimensions
        '
        Me.btnInspectionDimensions.Location = New System.Drawing.Point(6, 581)
        Me.btnInspectionDimensions.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnInspectionDimensions.Name = "btnInspectionDimensions"
        Me.btnInspectionDimensions.Size = New System.Drawing.Size(150, 45)
        Me.btnInspectionDimensions.TabIndex = 80
        Me.btnInspectionDimensions.Text = "InspectionDimensions"
        Me.btnInspectionDimensions.UseVisualStyleBackColor = True
        '
        'btnViewManager
        '
        Me.btnViewManager.Location = New System.Drawing.Point(5, 476)
        Me.btnViewManager.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnViewManager.Name = "btnViewManager"
        Me.btnViewManager.Size = New System.Drawing.Size(150, 45)
        Me.btnViewManager.TabIndex = 79
        Me.btnViewManager.Text = "ViewManager"
        Me.btnViewManager.UseVisualStyleBackColor = True
        '
        'lblDesViewManager
        '
        Me.lblDesViewManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesViewManager.Location = New System.Drawing.Point(162, 476)
        Me.lblDesViewManager.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesViewManager.Name = "lblDesViewManager"
        Me.lblDesViewManager.Size = New System.Drawing.Size(774, 43)
        Me.lblDesViewManager.TabIndex = 78
        Me.lblDesViewManager.Text = "Verwaltet die Einstellungen aller Ansichten vom aktuellen Blatt"
        Me.lblDesViewManager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnWorkpieceEdges
        '
        Me.btnWorkpieceEdges.Location = New System.Drawing.Point(6, 424)
        Me.btnWorkpieceEdges.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnWorkpieceEdges.Name = "btnWorkpieceEdges"
        Me.btnWorkpieceEdges.Size = New System.Drawing.Size(150, 45)
        Me.btnWorkpieceEdges.TabIndex = 77
        Me.btnWorkpieceEdges.Text = "WorkpieceEdges"
        Me.btnWorkpieceEdges.UseVisualStyleBackColor = True
        '
        'lblDesWorkpieceEdges
        '
        Me.lblDesWorkpieceEdges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesWorkpieceEdges.Location = New System.Drawing.Point(162, 424)
        Me.lblDesWorkpieceEdges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesWorkpieceEdges.Name = "lblDesWorkpieceEdges"
        Me.lblDesWorkpieceEdges.Size = New System.Drawing.Size(774, 43)
        Me.lblDesWorkpieceEdges.TabIndex = 76
        Me.lblDesWorkpieceEdges.Text = "Fügt benutzerdefinierte Werkstückkantensymbole ein"
        Me.lblDesWorkpieceEdges.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesSurfaceFinish
        '
        Me.lblDesSurfaceFinish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesSurfaceFinish.Location = New System.Drawing.Point(162, 374)
        Me.lblDesSurfaceFinish.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesSurfaceFinish.Name = "lblDesSurfaceFinish"
        Me.lblDesSurfaceFinish.Size = New System.Drawing.Size(774, 43)
        Me.lblDesSurfaceFinish.TabIndex = 75
        Me.lblDesSurfaceFinish.Text = "Fügt ein allgemeines Oberflächensymbol ein und listet nachfolgend alle verwendete" & 
    "n Symbole auf"
        Me.lblDesSurfaceFinish.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesIsDrawn
        '
        Me.lblDesIsDrawn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesIsDrawn.Location = New System.Drawing.Point(162, 529)
        Me.lblDesIsDrawn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesIsDrawn.Name = "lblDesIsDrawn"
        Me.lblDesIsDrawn.Size = New System.Drawing.Size(774, 43)
        Me.lblDesIsDrawn.TabIndex = 74
        Me.lblDesIsDrawn.Text = "Zeigt an welche Teile der Stücliste gezeichnet wurden"
        Me.lblDesIsDrawn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesPosQty
        '
        Me.lblDesPosQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPosQty.Location = New System.Drawing.Point(164, 321)
        Me.lblDesPosQty.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesPosQty.Name = "lblDesPosQty"
        Me.lblDesPosQty.Size = New System.Drawing.Size(774, 43)
        Me.lblDesPosQty.TabIndex = 73
        Me.lblDesPosQty.Text = "Schreibt Menge und Positionsnummer auf die Einzelblätter"
        Me.lblDesPosQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesBOM2Excel
        '
        Me.lblDesBOM2Excel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesBOM2Excel.Location = New System.Drawing.Point(164, 269)
        Me.lblDesBOM2Excel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesBOM2Excel.Name = "lblDesBOM2Excel"
        Me.lblDesBOM2Excel.Size = New System.Drawing.Size(774, 43)
        Me.lblDesBOM2Excel.TabIndex = 72
        Me.lblDesBOM2Excel.Text = "Exportiert Ihre Stückliste in ein neues oder vorhandenes Excel Dokument (inkl. Spa" & 
    "ltenzuweisung)"
        Me.lblDesBOM2Excel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesDRWSaveAs
        '
        Me.lblDesDRWSaveAs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesDRWSaveAs.Location = New System.Drawing.Point(164, 214)
        Me.lblDesDRWSaveAs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesDRWSaveAs.Name = "lblDesDRWSaveAs"
        Me.lblDesDRWSaveAs.Size = New System.Drawing.Size(774, 43)
        Me.lblDesDRWSaveAs.TabIndex = 71
        Me.lblDesDRWSaveAs.Text = "Speichert gewählte Einzelblätter in den gewünschten Formaten"
        Me.lblDesDRWSaveAs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesBOMCrypt
        '
        Me.lblDesBOMCrypt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesBOMCrypt.Location = New System.Drawing.Point(164, 161)
        Me.lblDesBOMCrypt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesBOMCrypt.Name = "lblDesBOMCrypt"
        Me.lblDesBOMCrypt.Size = New System.Drawing.Size(774, 43)
        Me.lblDesBOMCrypt.TabIndex = 70
        Me.lblDesBOMCrypt.Text = "Erstellt zusätzliche Spalten in der Stückliste mit Ihrem Unternehmen als Hersteller" &
    " und eigener Bestellnummer"
        Me.lblDesBOMCrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesOneClickPrinting
        '
        Me.lblDesOneClickPrinting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesOneClickPrinting.Location = New System.Drawing.Point(164, 109)
        Me.lblDesOneClickPrinting.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesOneClickPrinting.Name = "lblDesOneClickPrinting"
        Me.lblDesOneClickPrinting.Size = New System.Drawing.Size(774, 43)
        Me.lblDesOneClickPrinting.TabIndex = 69
        Me.lblDesOneClickPrinting.Text = "Erkennt die verwendeten Blattformate und druckt die ausgewählten Zeichnungen auf " & 
    "den gewünschten Druckern"
        Me.lblDesOneClickPrinting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesWatermarks
        '
        Me.lblDesWatermarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesWatermarks.Location = New System.Drawing.Point(164, 58)
        Me.lblDesWatermarks.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesWatermarks.Name = "lblDesWatermarks"
        Me.lblDesWatermarks.Size = New System.Drawing.Size(774, 43)
        Me.lblDesWatermarks.TabIndex = 68
        Me.lblDesWatermarks.Text = "Setzt Wasserzeichen in ausgewählte Einzelblätter"
        Me.lblDesWatermarks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDesRenameSheets
        '
        Me.lblDesRenameSheets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesRenameSheets.Location = New System.Drawing.Point(164, 5)
        Me.lblDesRenameSheets.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDesRenameSheets.Name = "lblDesRenameSheets"
        Me.lblDesRenameSheets.Size = New System.Drawing.Size(773, 43)
        Me.lblDesRenameSheets.TabIndex = 67
        Me.lblDesRenameSheets.Text = "Benennt die Einzelblätter von Zeichnungen um"
        Me.lblDesRenameSheets.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSurfaceFinish
        '
        Me.btnSurfaceFinish.Location = New System.Drawing.Point(6, 371)
        Me.btnSurfaceFinish.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSurfaceFinish.Name = "btnSurfaceFinish"
        Me.btnSurfaceFinish.Size = New System.Drawing.Size(150, 45)
        Me.btnSurfaceFinish.TabIndex = 65
        Me.btnSurfaceFinish.Text = "SurfaceFinish"
        Me.btnSurfaceFinish.UseVisualStyleBackColor = True
        '
        'btnIsDrawn
        '
        Me.btnIsDrawn.Location = New System.Drawing.Point(6, 529)
        Me.btnIsDrawn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnIsDrawn.Name = "btnIsDrawn"
        Me.btnIsDrawn.Size = New System.Drawing.Size(150, 45)
        Me.btnIsDrawn.TabIndex = 64
        Me.btnIsDrawn.Text = "IsDrawn"
        Me.btnIsDrawn.UseVisualStyleBackColor = True
        '
        'btnPosQty
        '
        Me.btnPosQty.Location = New System.Drawing.Point(6, 319)
        Me.btnPosQty.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPosQty.Name = "btnPosQty"
        Me.btnPosQty.Size = New System.Drawing.Size(150, 45)
        Me.btnPosQty.TabIndex = 63
        Me.btnPosQty.Text = "Position | Quantity"
        Me.btnPosQty.UseVisualStyleBackColor = True
        '
        'btnBOM2Excel
        '
        Me.btnBOM2Excel.Location = New System.Drawing.Point(6, 266)
        Me.btnBOM2Excel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBOM2Excel.Name = "btnBOM2Excel"
        Me.btnBOM2Excel.Size = New System.Drawing.Size(150, 45)
        Me.btnBOM2Excel.TabIndex = 62
        Me.btnBOM2Excel.Text = "BOM-2-Excel"
        Me.btnBOM2Excel.UseVisualStyleBackColor = True
        '
        'btnDRWSaveAs
        '
        Me.btnDRWSaveAs.Location = New System.Drawing.Point(6, 214)
        Me.btnDRWSaveAs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDRWSaveAs.Name = "btnDRWSaveAs"
        Me.btnDRWSaveAs.Size = New System.Drawing.Size(150, 45)
        Me.btnDRWSaveAs.TabIndex = 61
        Me.btnDRWSaveAs.Text = "DrawingSaveAs"
        Me.btnDRWSaveAs.UseVisualStyleBackColor = True
        '
        'btnBOMCrypt
        '
        Me.btnBOMCrypt.Location = New System.Drawing.Point(6, 161)
        Me.btnBOMCrypt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBOMCrypt.Name = "btnBOMCrypt"
        Me.btnBOMCrypt.Size = New System.Drawing.Size(150, 45)
        Me.btnBOMCrypt.TabIndex = 60
        Me.btnBOMCrypt.Text = "BOMCrypt"
        Me.btnBOMCrypt.UseVisualStyleBackColor = True
        '
        'btnOneClickPrinting
        '
        Me.btnOneClickPrinting.Location = New System.Drawing.Point(6, 109)
        Me.btnOneClickPrinting.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOneClickPrinting.Name = "btnOneClickPrinting"
        Me.btnOneClickPrinting.Size = New System.Drawing.Size(150, 45)
        Me.btnOneClickPrinting.TabIndex = 59
        Me.btnOneClickPrinting.Text = "1-Click-Printing"
        Me.btnOneClickPrinting.UseVisualStyleBackColor = True
        '
        'btnWatermarks
        '
        Me.btnWatermarks.Location = New System.Drawing.Point(6, 56)
        Me.btnWatermarks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnWatermarks.Name = "btnWatermarks"
        Me.btnWatermarks.Size = New System.Drawing.Size(150, 45)
        Me.btnWatermarks.TabIndex = 58
        Me.btnWatermarks.Text = "Watermarks"
        Me.btnWatermarks.UseVisualStyleBackColor = True
        '
        'btnRenameSheets
        '
        Me.btnRenameSheets.Location = New System.Drawing.Point(5, 4)
        Me.btnRenameSheets.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRenameSheets.Name = "btnRenameSheets"
        Me.btnRenameSheets.Size = New System.Drawing.Size(150, 45)
        Me.btnRenameSheets.TabIndex = 0
        Me.btnRenameSheets.Text = "RenameSheets"
        Me.btnRenameSheets.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(862, 576)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(125, 39)
        Me.btnEnd.TabIndex = 66
        Me.btnEnd.Text = "Abbrechen"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilepathText, Me.lblFilepath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 629)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 67
        '
        'lblFilepathText
        '
        Me.lblFilepathText.Name = "lblFilepathText"
        Me.lblFilepathText.Size = New System.Drawing.Size(83, 20)
        Me.lblFilepathText.Text = "CurrentFile:"
        '
        'lblFilepath
        '
        Me.lblFilepath.Name = "lblFilepath"
        Me.lblFilepath.Size = New System.Drawing.Size(153, 20)
        Me.lblFilepath.Text = "ToolStripStatusLabel2"
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(12, 576)
        Me.btnSettings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(216, 39)
        Me.btnSettings.TabIndex = 69
        Me.btnSettings.Text = "Einstellungen"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'frmDrawing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 655)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmDrawing"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents cmbLanguage As ComboBox
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents pnlMenu As Panel
    Friend WithEvents btnRenameSheets As Button
    Friend WithEvents btnIsDrawn As Button
    Friend WithEvents btnPosQty As Button
    Friend WithEvents btnBOM2Excel As Button
    Friend WithEvents btnDRWSaveAs As Button
    Friend WithEvents btnBOMCrypt As Button
    Friend WithEvents btnOneClickPrinting As Button
    Friend WithEvents btnWatermarks As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents btnSurfaceFinish As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblFilepathText As ToolStripStatusLabel
    Friend WithEvents lblFilepath As ToolStripStatusLabel
    Friend WithEvents lblDesRenameSheets As Label
    Friend WithEvents lblDesSurfaceFinish As Label
    Friend WithEvents lblDesIsDrawn As Label
    Friend WithEvents lblDesPosQty As Label
    Friend WithEvents lblDesBOM2Excel As Label
    Friend WithEvents lblDesDRWSaveAs As Label
    Friend WithEvents lblDesBOMCrypt As Label
    Friend WithEvents lblDesOneClickPrinting As Label
    Friend WithEvents lblDesWatermarks As Label
    Friend WithEvents btnCheckForUpdate As Button
    Friend WithEvents btnWorkpieceEdges As Button
    Friend WithEvents lblDesWorkpieceEdges As Label
    Friend WithEvents btnViewManager As Button
    Friend WithEvents lblDesViewManager As Label
    Friend WithEvents lblCurrVer As Label
    Friend WithEvents lblUpdateVerfuegbar As Label
    Friend WithEvents btnSettings As Button
    Friend WithEvents lblDesInspectionDimensions As Label
    Friend WithEvents btnInspectionDimensions As Button
End Class
