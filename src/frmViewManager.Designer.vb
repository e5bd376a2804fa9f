<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewManager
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewManager))
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picSWXHelper = New System.Windows.Forms.PictureBox()
        Me.gbVerbindungselemente = New System.Windows.Forms.GroupBox()
        Me.btnExcludeFasteners = New System.Windows.Forms.Button()
        Me.rbExcludeFastenersDeactivate = New System.Windows.Forms.RadioButton()
        Me.rbExcludeFastenersSetOrUpdate = New System.Windows.Forms.RadioButton()
        Me.gbAddScaleNotes = New System.Windows.Forms.GroupBox()
        Me.chkScaleNotesDeleteIfSame = New System.Windows.Forms.CheckBox()
        Me.btnSetScaleNote = New System.Windows.Forms.Button()
        Me.chkScaleNotesUseSheetScale = New System.Windows.Forms.CheckBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnDeleteDangling = New System.Windows.Forms.Button()
        Me.gbDeleteDanglingElements = New System.Windows.Forms.GroupBox()
        Me.pbWarning = New System.Windows.Forms.PictureBox()
        Me.lblDeleteDanglingNotesWarning = New System.Windows.Forms.Label()
        Me.panViewManager = New System.Windows.Forms.Panel()
        Me.gbShowHideViews = New System.Windows.Forms.GroupBox()
        Me.btnShowAllViews = New System.Windows.Forms.Button()
        Me.btnShowOutterViews = New System.Windows.Forms.Button()
        Me.lblHideViews = New System.Windows.Forms.Label()
        Me.btnHideOutterViews = New System.Windows.Forms.Button()
        Me.gbViewToHighQuality = New System.Windows.Forms.GroupBox()
        Me.rbViewQualityDraft = New System.Windows.Forms.RadioButton()
        Me.rbViewQualityHigh = New System.Windows.Forms.RadioButton()
        Me.btnSetQuality = New System.Windows.Forms.Button()
        Me.gbConnectWithBOM = New System.Windows.Forms.GroupBox()
        Me.btnConnectAllWithBOM = New System.Windows.Forms.Button()
        Me.btnLoadBOM = New System.Windows.Forms.Button()
        Me.btnConnectWithBOM = New System.Windows.Forms.Button()
        Me.cboBOMList = New System.Windows.Forms.ComboBox()
        Me.bgwConnectAllViews = New System.ComponentModel.BackgroundWorker()
        Me.pnlBottomFrame = New System.Windows.Forms.Panel()
        Me.btnBackToMenu = New System.Windows.Forms.Button()
        Me.gbRenumberViews = New System.Windows.Forms.GroupBox()
        Me.lblRenumberViewsDescription = New System.Windows.Forms.Label()
        Me.btnRenumberViews = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVerbindungselemente.SuspendLayout()
        Me.gbAddScaleNotes.SuspendLayout()
        Me.gbDeleteDanglingElements.SuspendLayout()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panViewManager.SuspendLayout()
        Me.gbShowHideViews.SuspendLayout()
        Me.gbViewToHighQuality.SuspendLayout()
        Me.gbConnectWithBOM.SuspendLayout()
        Me.pnlBottomFrame.SuspendLayout()
        Me.gbRenumberViews.SuspendLayout()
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
        Me.pnlTopPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(1179, 86)
        Me.pnlTopPanel.TabIndex = 83
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.White
        Me.lblHeadline.Location = New System.Drawing.Point(87, 18)
        Me.lblHeadline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(327, 48)
        Me.lblHeadline.TabIndex = 25
        Me.lblHeadline.Text = "ViewManager"
        '
        'picSWXHelper
        '
        Me.picSWXHelper.Image = My.Resources.Resources.screwdriver_1294338_1280
        Me.picSWXHelper.Location = New System.Drawing.Point(15, 14)
        Me.picSWXHelper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSWXHelper.Name = "picSWXHelper"
        Me.picSWXHelper.Size = New System.Drawing.Size(64, 59)
        Me.picSWXHelper.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSWXHelper.TabIndex = 1
        Me.picSWXHelper.TabStop = False
        '
        'gbVerbindungselemente
        '
        Me.gbVerbindungselemente.Controls.Add(Me.btnExcludeFasteners)
        Me.gbVerbindungselemente.Controls.Add(Me.rbExcludeFastenersDeactivate)
        Me.gbVerbindungselemente.Controls.Add(Me.rbExcludeFastenersSetOrUpdate)
        Me.gbVerbindungselemente.Location = New System.Drawing.Point(16, 70)
        Me.gbVerbindungselemente.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbVerbindungselemente.Name = "gbVerbindungselemente"
        Me.gbVerbindungselemente.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbVerbindungselemente.Size = New System.Drawing.Size(1124, 62)
        Me.gbVerbindungselemente.TabIndex = 84
        Me.gbVerbindungselemente.TabStop = False
        Me.gbVerbindungselemente.Text = "Verbindungselemente von Schnitt ausschließen (Nur Baugruppenschnitt)"
        '
        'btnExcludeFasteners
        '
        Me.btnExcludeFasteners.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExcludeFasteners.Location = New System.Drawing.Point(697, 20)
        Me.btnExcludeFasteners.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExcludeFasteners.Name = "btnExcludeFasteners"
        Me.btnExcludeFasteners.Size = New System.Drawing.Size(400, 28)
        Me.btnExcludeFasteners.TabIndex = 88
        Me.btnExcludeFasteners.Text = "Verbindungselemente von Schnitt ausschließen"
        Me.btnExcludeFasteners.UseVisualStyleBackColor = True
        '
        'rbExcludeFastenersDeactivate
        '
        Me.rbExcludeFastenersDeactivate.AutoSize = True
        Me.rbExcludeFastenersDeactivate.Location = New System.Drawing.Point(344, 27)
        Me.rbExcludeFastenersDeactivate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbExcludeFastenersDeactivate.Name = "rbExcludeFastenersDeactivate"
        Me.rbExcludeFastenersDeactivate.Size = New System.Drawing.Size(108, 21)
        Me.rbExcludeFastenersDeactivate.TabIndex = 1
        Me.rbExcludeFastenersDeactivate.Text = "Deaktivieren"
        Me.rbExcludeFastenersDeactivate.UseVisualStyleBackColor = True
        '
        'rbExcludeFastenersSetOrUpdate
        '
        Me.rbExcludeFastenersSetOrUpdate.AutoSize = True
        Me.rbExcludeFastenersSetOrUpdate.Checked = True
        Me.rbExcludeFastenersSetOrUpdate.Location = New System.Drawing.Point(44, 27)
        Me.rbExcludeFastenersSetOrUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbExcludeFastenersSetOrUpdate.Name = "rbExcludeFastenersSetOrUpdate"
        Me.rbExcludeFastenersSetOrUpdate.Size = New System.Drawing.Size(184, 21)
        Me.rbExcludeFastenersSetOrUpdate.TabIndex = 0
        Me.rbExcludeFastenersSetOrUpdate.TabStop = True
        Me.rbExcludeFastenersSetOrUpdate.Text = "Aktivieren / Aktualisieren"
        Me.rbExcludeFastenersSetOrUpdate.UseVisualStyleBackColor = True
        '
        'gbAddScaleNotes
        '
        Me.gbAddScaleNotes.Controls.Add(Me.chkScaleNotesDeleteIfSame)
        Me.gbAddScaleNotes.Controls.Add(Me.btnSetScaleNote)
        Me.gbAddScaleNotes.Controls.Add(Me.chkScaleNotesUseSheetScale)
        Me.gbAddScaleNotes.Location = New System.Drawing.Point(16, 139)
        Me.gbAddScaleNotes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbAddScaleNotes.Name = "gbAddScaleNotes"
        Me.gbAddScaleNotes.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbAddScaleNotes.Size = New System.Drawing.Size(1124, 114)
        Me.gbAddScaleNotes.TabIndex = 86
        Me.gbAddScaleNotes.TabStop = False
        Me.gbAddScaleNotes.Text = "Ansichtsetiketten setzen"
        '
        'chkScaleNotesDeleteIfSame
        '
        Me.chkScaleNotesDeleteIfSame.AutoSize = True
        Me.chkScaleNotesDeleteIfSame.Checked = True
        Me.chkScaleNotesDeleteIfSame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScaleNotesDeleteIfSame.Location = New System.Drawing.Point(44, 52)
        Me.chkScaleNotesDeleteIfSame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkScaleNotesDeleteIfSame.Name = "chkScaleNotesDeleteIfSame"
        Me.chkScaleNotesDeleteIfSame.Size = New System.Drawing.Size(681, 21)
        Me.chkScaleNotesDeleteIfSame.TabIndex = 4
        Me.chkScaleNotesDeleteIfSame.Text = "Ansichtsetikett entfernen, wenn die Ansicht den Blattmaßstab aufweist (NUR vom SW" &
    "XHelper erzeugte)"
        Me.chkScaleNotesDeleteIfSame.UseVisualStyleBackColor = True
        '
        'btnSetScaleNote
        '
        Me.btnSetScaleNote.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSetScaleNote.Location = New System.Drawing.Point(697, 79)
        Me.btnSetScaleNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSetScaleNote.Name = "btnSetScaleNote"
        Me.btnSetScaleNote.Size = New System.Drawing.Size(400, 28)
        Me.btnSetScaleNote.TabIndex = 3
        Me.btnSetScaleNote.Text = "Ansichtetiketten setzen"
        Me.btnSetScaleNote.UseVisualStyleBackColor = True
        '
        'chkScaleNotesUseSheetScale
        '
        Me.chkScaleNotesUseSheetScale.AutoSize = True
        Me.chkScaleNotesUseSheetScale.Checked = True
        Me.chkScaleNotesUseSheetScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScaleNotesUseSheetScale.Location = New System.Drawing.Point(44, 23)
        Me.chkScaleNotesUseSheetScale.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkScaleNotesUseSheetScale.Name = "chkScaleNotesUseSheetScale"
        Me.chkScaleNotesUseSheetScale.Size = New System.Drawing.Size(554, 21)
        Me.chkScaleNotesUseSheetScale.TabIndex = 2
        Me.chkScaleNotesUseSheetScale.Text = "Option ""Blattmaßstab verwenden"" setzen, wenn die Ansicht den gleich Maßstab hat"
        Me.chkScaleNotesUseSheetScale.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(1029, 15)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(133, 37)
        Me.btnEnd.TabIndex = 87
        Me.btnEnd.Text = "Beenden"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnDeleteDangling
        '
        Me.btnDeleteDangling.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDeleteDangling.Location = New System.Drawing.Point(697, 20)
        Me.btnDeleteDangling.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteDangling.Name = "btnDeleteDangling"
        Me.btnDeleteDangling.Size = New System.Drawing.Size(400, 28)
        Me.btnDeleteDangling.TabIndex = 88
        Me.btnDeleteDangling.Text = "Fehlerhafte Elemente löschen"
        Me.btnDeleteDangling.UseVisualStyleBackColor = True
        '
        'gbDeleteDanglingElements
        '
        Me.gbDeleteDanglingElements.Controls.Add(Me.pbWarning)
        Me.gbDeleteDanglingElements.Controls.Add(Me.lblDeleteDanglingNotesWarning)
        Me.gbDeleteDanglingElements.Controls.Add(Me.btnDeleteDangling)
        Me.gbDeleteDanglingElements.Location = New System.Drawing.Point(16, 4)
        Me.gbDeleteDanglingElements.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbDeleteDanglingElements.Name = "gbDeleteDanglingElements"
        Me.gbDeleteDanglingElements.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbDeleteDanglingElements.Size = New System.Drawing.Size(1124, 59)
        Me.gbDeleteDanglingElements.TabIndex = 88
        Me.gbDeleteDanglingElements.TabStop = False
        Me.gbDeleteDanglingElements.Text = "Fehlerhafte Elemente löschen"
        '
        'pbWarning
        '
        Me.pbWarning.Image = CType(resources.GetObject("pbWarning.Image"), System.Drawing.Image)
        Me.pbWarning.Location = New System.Drawing.Point(31, 18)
        Me.pbWarning.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbWarning.Name = "pbWarning"
        Me.pbWarning.Size = New System.Drawing.Size(24, 24)
        Me.pbWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbWarning.TabIndex = 90
        Me.pbWarning.TabStop = False
        '
        'lblDeleteDanglingNotesWarning
        '
        Me.lblDeleteDanglingNotesWarning.AutoSize = True
        Me.lblDeleteDanglingNotesWarning.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeleteDanglingNotesWarning.Location = New System.Drawing.Point(76, 26)
        Me.lblDeleteDanglingNotesWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDeleteDanglingNotesWarning.Name = "lblDeleteDanglingNotesWarning"
        Me.lblDeleteDanglingNotesWarning.Size = New System.Drawing.Size(306, 17)
        Me.lblDeleteDanglingNotesWarning.TabIndex = 89
        Me.lblDeleteDanglingNotesWarning.Text = "Dieser Vorgang ist nicht rückgängig zu machen"
        '
        'panViewManager
        '
        Me.panViewManager.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panViewManager.AutoScroll = True
        Me.panViewManager.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.panViewManager.Controls.Add(Me.gbRenumberViews)
        Me.panViewManager.Controls.Add(Me.gbShowHideViews)
        Me.panViewManager.Controls.Add(Me.gbViewToHighQuality)
        Me.panViewManager.Controls.Add(Me.gbConnectWithBOM)
        Me.panViewManager.Controls.Add(Me.gbDeleteDanglingElements)
        Me.panViewManager.Controls.Add(Me.gbAddScaleNotes)
        Me.panViewManager.Controls.Add(Me.gbVerbindungselemente)
        Me.panViewManager.Location = New System.Drawing.Point(0, 94)
        Me.panViewManager.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.panViewManager.Name = "panViewManager"
        Me.panViewManager.Size = New System.Drawing.Size(1179, 604)
        Me.panViewManager.TabIndex = 89
        '
        'gbShowHideViews
        '
        Me.gbShowHideViews.Controls.Add(Me.btnShowAllViews)
        Me.gbShowHideViews.Controls.Add(Me.btnShowOutterViews)
        Me.gbShowHideViews.Controls.Add(Me.lblHideViews)
        Me.gbShowHideViews.Controls.Add(Me.btnHideOutterViews)
        Me.gbShowHideViews.Location = New System.Drawing.Point(16, 407)
        Me.gbShowHideViews.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbShowHideViews.Name = "gbShowHideViews"
        Me.gbShowHideViews.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbShowHideViews.Size = New System.Drawing.Size(1124, 95)
        Me.gbShowHideViews.TabIndex = 90
        Me.gbShowHideViews.TabStop = False
        Me.gbShowHideViews.Text = "Ansichten ein-/ausblenden"
        '
        'btnShowAllViews
        '
        Me.btnShowAllViews.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnShowAllViews.Location = New System.Drawing.Point(697, 54)
        Me.btnShowAllViews.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnShowAllViews.Name = "btnShowAllViews"
        Me.btnShowAllViews.Size = New System.Drawing.Size(400, 28)
        Me.btnShowAllViews.TabIndex = 85
        Me.btnShowAllViews.Text = "Alle Ansichten einblenden"
        Me.btnShowAllViews.UseVisualStyleBackColor = True
        '
        'btnShowOutterViews
        '
        Me.btnShowOutterViews.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnShowOutterViews.Location = New System.Drawing.Point(697, 18)
        Me.btnShowOutterViews.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnShowOutterViews.Name = "btnShowOutterViews"
        Me.btnShowOutterViews.Size = New System.Drawing.Size(196, 28)
        Me.btnShowOutterViews.TabIndex = 84
        Me.btnShowOutterViews.Text = "Einblenden"
        Me.btnShowOutterViews.UseVisualStyleBackColor = True
        '
        'lblHideViews
        '
        Me.lblHideViews.AutoSize = True
        Me.lblHideViews.Location = New System.Drawing.Point(17, 28)
        Me.lblHideViews.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHideViews.Name = "lblHideViews"
        Me.lblHideViews.Size = New System.Drawing.Size(383, 17)
        Me.lblHideViews.TabIndex = 83
        Me.lblHideViews.Text = "Blendet Ansichten außerhalb des Blattformates ein und aus"
        '
        'btnHideOutterViews
        '
        Me.btnHideOutterViews.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnHideOutterViews.Location = New System.Drawing.Point(901, 18)
        Me.btnHideOutterViews.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnHideOutterViews.Name = "btnHideOutterViews"
        Me.btnHideOutterViews.Size = New System.Drawing.Size(196, 28)
        Me.btnHideOutterViews.TabIndex = 82
        Me.btnHideOutterViews.Text = "Ausblenden"
        Me.btnHideOutterViews.UseVisualStyleBackColor = True
        '
        'gbViewToHighQuality
        '
        Me.gbViewToHighQuality.Controls.Add(Me.rbViewQualityDraft)
        Me.gbViewToHighQuality.Controls.Add(Me.rbViewQualityHigh)
        Me.gbViewToHighQuality.Controls.Add(Me.btnSetQuality)
        Me.gbViewToHighQuality.Location = New System.Drawing.Point(16, 336)
        Me.gbViewToHighQuality.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbViewToHighQuality.Name = "gbViewToHighQuality"
        Me.gbViewToHighQuality.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbViewToHighQuality.Size = New System.Drawing.Size(1124, 54)
        Me.gbViewToHighQuality.TabIndex = 83
        Me.gbViewToHighQuality.TabStop = False
        Me.gbViewToHighQuality.Text = "Ansichtsqualität"
        '
        'rbViewQualityDraft
        '
        Me.rbViewQualityDraft.AutoSize = True
        Me.rbViewQualityDraft.Location = New System.Drawing.Point(344, 21)
        Me.rbViewQualityDraft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbViewQualityDraft.Name = "rbViewQualityDraft"
        Me.rbViewQualityDraft.Size = New System.Drawing.Size(129, 21)
        Me.rbViewQualityDraft.TabIndex = 84
        Me.rbViewQualityDraft.Text = "Entwurfsqualität"
        Me.rbViewQualityDraft.UseVisualStyleBackColor = True
        '
        'rbViewQualityHigh
        '
        Me.rbViewQualityHigh.AutoSize = True
        Me.rbViewQualityHigh.Checked = True
        Me.rbViewQualityHigh.Location = New System.Drawing.Point(44, 22)
        Me.rbViewQualityHigh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbViewQualityHigh.Name = "rbViewQualityHigh"
        Me.rbViewQualityHigh.Size = New System.Drawing.Size(116, 21)
        Me.rbViewQualityHigh.TabIndex = 83
        Me.rbViewQualityHigh.TabStop = True
        Me.rbViewQualityHigh.Text = "Hohe Qualität"
        Me.rbViewQualityHigh.UseVisualStyleBackColor = True
        '
        'btnSetQuality
        '
        Me.btnSetQuality.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSetQuality.Location = New System.Drawing.Point(697, 16)
        Me.btnSetQuality.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSetQuality.Name = "btnSetQuality"
        Me.btnSetQuality.Size = New System.Drawing.Size(400, 28)
        Me.btnSetQuality.TabIndex = 82
        Me.btnSetQuality.Text = "Ansichtsqualität setzen"
        Me.btnSetQuality.UseVisualStyleBackColor = True
        '
        'gbConnectWithBOM
        '
        Me.gbConnectWithBOM.Controls.Add(Me.btnConnectAllWithBOM)
        Me.gbConnectWithBOM.Controls.Add(Me.btnLoadBOM)
        Me.gbConnectWithBOM.Controls.Add(Me.btnConnectWithBOM)
        Me.gbConnectWithBOM.Controls.Add(Me.cboBOMList)
        Me.gbConnectWithBOM.Location = New System.Drawing.Point(16, 261)
        Me.gbConnectWithBOM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbConnectWithBOM.Name = "gbConnectWithBOM"
        Me.gbConnectWithBOM.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbConnectWithBOM.Size = New System.Drawing.Size(1124, 68)
        Me.gbConnectWithBOM.TabIndex = 89
        Me.gbConnectWithBOM.TabStop = False
        Me.gbConnectWithBOM.Text = "Ansichten mit Stückliste verknüpfen"
        '
        'btnConnectAllWithBOM
        '
        Me.btnConnectAllWithBOM.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnConnectAllWithBOM.Location = New System.Drawing.Point(901, 23)
        Me.btnConnectAllWithBOM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnConnectAllWithBOM.Name = "btnConnectAllWithBOM"
        Me.btnConnectAllWithBOM.Size = New System.Drawing.Size(196, 28)
        Me.btnConnectAllWithBOM.TabIndex = 83
        Me.btnConnectAllWithBOM.Text = "Zeichnung"
        Me.btnConnectAllWithBOM.UseVisualStyleBackColor = True
        '
        'btnLoadBOM
        '
        Me.btnLoadBOM.Location = New System.Drawing.Point(303, 25)
        Me.btnLoadBOM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLoadBOM.Name = "btnLoadBOM"
        Me.btnLoadBOM.Size = New System.Drawing.Size(100, 28)
        Me.btnLoadBOM.TabIndex = 82
        Me.btnLoadBOM.Text = "Laden"
        Me.btnLoadBOM.UseVisualStyleBackColor = True
        '
        'btnConnectWithBOM
        '
        Me.btnConnectWithBOM.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnConnectWithBOM.Location = New System.Drawing.Point(697, 23)
        Me.btnConnectWithBOM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnConnectWithBOM.Name = "btnConnectWithBOM"
        Me.btnConnectWithBOM.Size = New System.Drawing.Size(196, 28)
        Me.btnConnectWithBOM.TabIndex = 81
        Me.btnConnectWithBOM.Text = "Aktuelles Blatt"
        Me.btnConnectWithBOM.UseVisualStyleBackColor = True
        '
        'cboBOMList
        '
        Me.cboBOMList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBOMList.FormattingEnabled = True
        Me.cboBOMList.Location = New System.Drawing.Point(21, 26)
        Me.cboBOMList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboBOMList.Name = "cboBOMList"
        Me.cboBOMList.Size = New System.Drawing.Size(272, 24)
        Me.cboBOMList.TabIndex = 80
        '
        'bgwConnectAllViews
        '
        Me.bgwConnectAllViews.WorkerReportsProgress = True
        Me.bgwConnectAllViews.WorkerSupportsCancellation = True
        '
        'pnlBottomFrame
        '
        Me.pnlBottomFrame.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBottomFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottomFrame.Controls.Add(Me.btnBackToMenu)
        Me.pnlBottomFrame.Controls.Add(Me.btnEnd)
        Me.pnlBottomFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 705)
        Me.pnlBottomFrame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlBottomFrame.Name = "pnlBottomFrame"
        Me.pnlBottomFrame.Size = New System.Drawing.Size(1179, 67)
        Me.pnlBottomFrame.TabIndex = 90
        '
        'btnBackToMenu
        '
        Me.btnBackToMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackToMenu.Location = New System.Drawing.Point(15, 15)
        Me.btnBackToMenu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBackToMenu.Name = "btnBackToMenu"
        Me.btnBackToMenu.Size = New System.Drawing.Size(133, 37)
        Me.btnBackToMenu.TabIndex = 88
        Me.btnBackToMenu.Text = "Zurück"
        Me.btnBackToMenu.UseVisualStyleBackColor = True
        '
        'gbRenumberViews
        '
        Me.gbRenumberViews.Controls.Add(Me.lblRenumberViewsDescription)
        Me.gbRenumberViews.Controls.Add(Me.btnRenumberViews)
        Me.gbRenumberViews.Location = New System.Drawing.Point(16, 510)
        Me.gbRenumberViews.Margin = New System.Windows.Forms.Padding(4)
        Me.gbRenumberViews.Name = "gbRenumberViews"
        Me.gbRenumberViews.Padding = New System.Windows.Forms.Padding(4)
        Me.gbRenumberViews.Size = New System.Drawing.Size(1124, 59)
        Me.gbRenumberViews.TabIndex = 91
        Me.gbRenumberViews.TabStop = False
        Me.gbRenumberViews.Text = "Ansichten neu nummerieren"
        '
        'lblRenumberViewsDescription
        '
        Me.lblRenumberViewsDescription.AutoSize = True
        Me.lblRenumberViewsDescription.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRenumberViewsDescription.Location = New System.Drawing.Point(18, 26)
        Me.lblRenumberViewsDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRenumberViewsDescription.Name = "lblRenumberViewsDescription"
        Me.lblRenumberViewsDescription.Size = New System.Drawing.Size(398, 17)
        Me.lblRenumberViewsDescription.TabIndex = 89
        Me.lblRenumberViewsDescription.Text = "Nummeriert alle Ansichten im FeatureTree der Zeichnung neu"
        '
        'btnRenumberViews
        '
        Me.btnRenumberViews.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRenumberViews.Location = New System.Drawing.Point(697, 20)
        Me.btnRenumberViews.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRenumberViews.Name = "btnRenumberViews"
        Me.btnRenumberViews.Size = New System.Drawing.Size(400, 28)
        Me.btnRenumberViews.TabIndex = 88
        Me.btnRenumberViews.Text = "Alle Ansichten neu nummerieren"
        Me.btnRenumberViews.UseVisualStyleBackColor = True
        '
        'frmViewManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 772)
        Me.Controls.Add(Me.pnlBottomFrame)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.panViewManager)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1101, 591)
        Me.Name = "frmViewManager"
        Me.ShowIcon = False
        Me.Text = "SWXHelper"
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVerbindungselemente.ResumeLayout(False)
        Me.gbVerbindungselemente.PerformLayout()
        Me.gbAddScaleNotes.ResumeLayout(False)
        Me.gbAddScaleNotes.PerformLayout()
        Me.gbDeleteDanglingElements.ResumeLayout(False)
        Me.gbDeleteDanglingElements.PerformLayout()
        CType(Me.pbWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panViewManager.ResumeLayout(False)
        Me.gbShowHideViews.ResumeLayout(False)
        Me.gbShowHideViews.PerformLayout()
        Me.gbViewToHighQuality.ResumeLayout(False)
        Me.gbViewToHighQuality.PerformLayout()
        Me.gbConnectWithBOM.ResumeLayout(False)
        Me.pnlBottomFrame.ResumeLayout(False)
        Me.gbRenumberViews.ResumeLayout(False)
        Me.gbRenumberViews.PerformLayout()
        Me.ResumeLayout(False)

End Sub

    Friend WithEvents pnlTopPanel As Panel
    Friend WithEvents lblHeadline As Label
    Friend WithEvents picSWXHelper As PictureBox
    Friend WithEvents gbVerbindungselemente As GroupBox
    Friend WithEvents rbExcludeFastenersDeactivate As RadioButton
    Friend WithEvents rbExcludeFastenersSetOrUpdate As RadioButton
    Friend WithEvents gbAddScaleNotes As GroupBox
    Friend WithEvents chkScaleNotesUseSheetScale As CheckBox
    Friend WithEvents btnEnd As Button
    Friend WithEvents btnSetScaleNote As Button
    Friend WithEvents btnDeleteDangling As Button
    Friend WithEvents chkScaleNotesDeleteIfSame As CheckBox
    Friend WithEvents btnExcludeFasteners As Button
    Friend WithEvents gbDeleteDanglingElements As GroupBox
    Friend WithEvents lblDeleteDanglingNotesWarning As Label
    Friend WithEvents panViewManager As Panel
    Friend WithEvents gbConnectWithBOM As GroupBox
    Friend WithEvents btnConnectWithBOM As Button
    Friend WithEvents cboBOMList As ComboBox
    Friend WithEvents btnLoadBOM As Button
    Friend WithEvents gbViewToHighQuality As GroupBox
    Friend WithEvents btnSetQuality As Button
    Friend WithEvents rbViewQualityDraft As RadioButton
    Friend WithEvents rbViewQualityHigh As RadioButton
    Friend WithEvents pbWarning As PictureBox
    Friend WithEvents gbShowHideViews As GroupBox
    Friend WithEvents btnShowOutterViews As Button
    Friend WithEvents lblHideViews As Label
    Friend WithEvents btnHideOutterViews As Button
    Friend WithEvents btnShowAllViews As Button
    Friend WithEvents btnConnectAllWithBOM As Button
    Friend WithEvents bgwConnectAllViews As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents gbRenumberViews As GroupBox
    Friend WithEvents lblRenumberViewsDescription As Label
    Friend WithEvents btnRenumberViews As Button
End Class
