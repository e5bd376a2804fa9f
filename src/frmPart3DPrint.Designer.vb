<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPart3DPrint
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPart3DPrint))
    Me.pnlTopPanel = New System.Windows.Forms.Panel()
    Me.lblHeadline = New System.Windows.Forms.Label()
    Me.picSWXHelper = New System.Windows.Forms.PictureBox()
    Me.pnlBottomFrame = New System.Windows.Forms.Panel()
    Me.btnBackToMenu = New System.Windows.Forms.Button()
    Me.btnEnd = New System.Windows.Forms.Button()
    Me.ofdSearchSlicerPath = New System.Windows.Forms.OpenFileDialog()
    Me.pnlPart3DPrint = New System.Windows.Forms.Panel()
    Me.gbSaveDestination = New System.Windows.Forms.GroupBox()
    Me.chkSaveSettings = New System.Windows.Forms.CheckBox()
    Me.btnUsePathFromUsersettings = New System.Windows.Forms.Button()
    Me.chkUsePart3DPrintFolder = New System.Windows.Forms.CheckBox()
    Me.lblSavePath = New System.Windows.Forms.Label()
    Me.btnSelectNewDestinationFolder = New System.Windows.Forms.Button()
    Me.btnUseModelPath = New System.Windows.Forms.Button()
    Me.txtFolderPath = New System.Windows.Forms.TextBox()
    Me.gbSelectSlicer = New System.Windows.Forms.GroupBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    Me.lblPathToIdeaMaker = New System.Windows.Forms.Label()
    Me.btnSetPathToIdeaMaker = New System.Windows.Forms.Button()
    Me.btnGetDefaultIdeaMakerPath = New System.Windows.Forms.Button()
    Me.txtPathToIdeaMaker = New System.Windows.Forms.TextBox()
    Me.btnUseIdeaMaker = New System.Windows.Forms.Button()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.lblPathToCura = New System.Windows.Forms.Label()
    Me.btnSetPathToCura = New System.Windows.Forms.Button()
    Me.txtPathToCura = New System.Windows.Forms.TextBox()
    Me.btnUseCura = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.lblPathToOrca = New System.Windows.Forms.Label()
    Me.btnSetPathToOrcaSlicer = New System.Windows.Forms.Button()
    Me.btnGetDefaultOrcaPath = New System.Windows.Forms.Button()
    Me.txtPathToOrca = New System.Windows.Forms.TextBox()
    Me.btnUseOrcaSlicer = New System.Windows.Forms.Button()
    Me.gbBambuStudio = New System.Windows.Forms.GroupBox()
    Me.pbBambuLab = New System.Windows.Forms.PictureBox()
    Me.lblPathToBambu = New System.Windows.Forms.Label()
    Me.btnSetPathToBambu = New System.Windows.Forms.Button()
    Me.btnGetDefaultBambuPath = New System.Windows.Forms.Button()
    Me.txtPathToBambu = New System.Windows.Forms.TextBox()
    Me.btnUseBambuStudio = New System.Windows.Forms.Button()
    Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
    Me.pnlTopPanel.SuspendLayout()
    CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlBottomFrame.SuspendLayout()
    Me.pnlPart3DPrint.SuspendLayout()
    Me.gbSaveDestination.SuspendLayout()
    Me.gbSelectSlicer.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbBambuStudio.SuspendLayout()
    CType(Me.pbBambuLab, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.pnlTopPanel.Size = New System.Drawing.Size(852, 70)
    Me.pnlTopPanel.TabIndex = 22
    '
    'lblHeadline
    '
    Me.lblHeadline.AutoSize = True
    Me.lblHeadline.Font = New System.Drawing.Font("Verdana", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHeadline.ForeColor = System.Drawing.Color.White
    Me.lblHeadline.Location = New System.Drawing.Point(65, 15)
    Me.lblHeadline.Name = "lblHeadline"
    Me.lblHeadline.Size = New System.Drawing.Size(230, 38)
    Me.lblHeadline.TabIndex = 25
    Me.lblHeadline.Text = "Part3DPrint"
    '
    'picSWXHelper
    '
    Me.picSWXHelper.Image = CType(resources.GetObject("picSWXHelper.Image"), System.Drawing.Image)
    Me.picSWXHelper.Location = New System.Drawing.Point(9, 11)
    Me.picSWXHelper.Name = "picSWXHelper"
    Me.picSWXHelper.Size = New System.Drawing.Size(48, 49)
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
    Me.pnlBottomFrame.Location = New System.Drawing.Point(0, 597)
    Me.pnlBottomFrame.Name = "pnlBottomFrame"
    Me.pnlBottomFrame.Size = New System.Drawing.Size(852, 55)
    Me.pnlBottomFrame.TabIndex = 39
    '
    'btnBackToMenu
    '
    Me.btnBackToMenu.Location = New System.Drawing.Point(12, 13)
    Me.btnBackToMenu.Name = "btnBackToMenu"
    Me.btnBackToMenu.Size = New System.Drawing.Size(100, 30)
    Me.btnBackToMenu.TabIndex = 39
    Me.btnBackToMenu.Text = "Zurück"
    Me.btnBackToMenu.UseVisualStyleBackColor = True
    '
    'btnEnd
    '
    Me.btnEnd.Location = New System.Drawing.Point(735, 13)
    Me.btnEnd.Name = "btnEnd"
    Me.btnEnd.Size = New System.Drawing.Size(100, 30)
    Me.btnEnd.TabIndex = 33
    Me.btnEnd.Text = "Beenden"
    Me.btnEnd.UseVisualStyleBackColor = True
    '
    'ofdSearchSlicerPath
    '
    Me.ofdSearchSlicerPath.FileName = "OpenFileDialog1"
    '
    'pnlPart3DPrint
    '
    Me.pnlPart3DPrint.AutoScroll = True
    Me.pnlPart3DPrint.Controls.Add(Me.gbSaveDestination)
    Me.pnlPart3DPrint.Controls.Add(Me.gbSelectSlicer)
    Me.pnlPart3DPrint.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlPart3DPrint.Location = New System.Drawing.Point(0, 70)
    Me.pnlPart3DPrint.Margin = New System.Windows.Forms.Padding(2)
    Me.pnlPart3DPrint.Name = "pnlPart3DPrint"
    Me.pnlPart3DPrint.Size = New System.Drawing.Size(852, 527)
    Me.pnlPart3DPrint.TabIndex = 40
    '
    'gbSaveDestination
    '
    Me.gbSaveDestination.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbSaveDestination.Controls.Add(Me.chkSaveSettings)
    Me.gbSaveDestination.Controls.Add(Me.btnUsePathFromUsersettings)
    Me.gbSaveDestination.Controls.Add(Me.chkUsePart3DPrintFolder)
    Me.gbSaveDestination.Controls.Add(Me.lblSavePath)
    Me.gbSaveDestination.Controls.Add(Me.btnSelectNewDestinationFolder)
    Me.gbSaveDestination.Controls.Add(Me.btnUseModelPath)
    Me.gbSaveDestination.Controls.Add(Me.txtFolderPath)
    Me.gbSaveDestination.Location = New System.Drawing.Point(10, 13)
    Me.gbSaveDestination.Margin = New System.Windows.Forms.Padding(2)
    Me.gbSaveDestination.Name = "gbSaveDestination"
    Me.gbSaveDestination.Padding = New System.Windows.Forms.Padding(2)
    Me.gbSaveDestination.Size = New System.Drawing.Size(810, 110)
    Me.gbSaveDestination.TabIndex = 1
    Me.gbSaveDestination.TabStop = False
    Me.gbSaveDestination.Text = "1. Speicherort wählen"
    '
    'chkSaveSettings
    '
    Me.chkSaveSettings.AutoSize = True
    Me.chkSaveSettings.Location = New System.Drawing.Point(15, 85)
    Me.chkSaveSettings.Margin = New System.Windows.Forms.Padding(2)
    Me.chkSaveSettings.Name = "chkSaveSettings"
    Me.chkSaveSettings.Size = New System.Drawing.Size(256, 17)
    Me.chkSaveSettings.TabIndex = 42
    Me.chkSaveSettings.Text = "Einstellungen in Benutzereinstellungen speichern"
    Me.chkSaveSettings.UseVisualStyleBackColor = True
    '
    'btnUsePathFromUsersettings
    '
    Me.btnUsePathFromUsersettings.Location = New System.Drawing.Point(488, 77)
    Me.btnUsePathFromUsersettings.Name = "btnUsePathFromUsersettings"
    Me.btnUsePathFromUsersettings.Size = New System.Drawing.Size(300, 23)
    Me.btnUsePathFromUsersettings.TabIndex = 41
    Me.btnUsePathFromUsersettings.Text = "Pfad aus Benutzereinstellungen laden"
    Me.btnUsePathFromUsersettings.UseVisualStyleBackColor = True
    '
    'chkUsePart3DPrintFolder
    '
    Me.chkUsePart3DPrintFolder.AutoSize = True
    Me.chkUsePart3DPrintFolder.Location = New System.Drawing.Point(15, 65)
    Me.chkUsePart3DPrintFolder.Margin = New System.Windows.Forms.Padding(2)
    Me.chkUsePart3DPrintFolder.Name = "chkUsePart3DPrintFolder"
    Me.chkUsePart3DPrintFolder.Size = New System.Drawing.Size(225, 17)
    Me.chkUsePart3DPrintFolder.TabIndex = 40
    Me.chkUsePart3DPrintFolder.Text = "In Unterordner ""3DPrintModels"" verwalten"
    Me.chkUsePart3DPrintFolder.UseVisualStyleBackColor = True
    '
    'lblSavePath
    '
    Me.lblSavePath.AutoSize = True
    Me.lblSavePath.Location = New System.Drawing.Point(15, 23)
    Me.lblSavePath.Name = "lblSavePath"
    Me.lblSavePath.Size = New System.Drawing.Size(61, 13)
    Me.lblSavePath.TabIndex = 39
    Me.lblSavePath.Text = "Speicherort"
    '
    'btnSelectNewDestinationFolder
    '
    Me.btnSelectNewDestinationFolder.Location = New System.Drawing.Point(489, 18)
    Me.btnSelectNewDestinationFolder.Name = "btnSelectNewDestinationFolder"
    Me.btnSelectNewDestinationFolder.Size = New System.Drawing.Size(299, 23)
    Me.btnSelectNewDestinationFolder.TabIndex = 38
    Me.btnSelectNewDestinationFolder.Text = "Neuen Speicherort wählen"
    Me.btnSelectNewDestinationFolder.UseVisualStyleBackColor = True
    '
    'btnUseModelPath
    '
    Me.btnUseModelPath.Location = New System.Drawing.Point(488, 47)
    Me.btnUseModelPath.Name = "btnUseModelPath"
    Me.btnUseModelPath.Size = New System.Drawing.Size(301, 23)
    Me.btnUseModelPath.TabIndex = 37
    Me.btnUseModelPath.Text = "Pfad des Modells verwenden"
    Me.btnUseModelPath.UseVisualStyleBackColor = True
    '
    'txtFolderPath
    '
    Me.txtFolderPath.Location = New System.Drawing.Point(15, 42)
    Me.txtFolderPath.Name = "txtFolderPath"
    Me.txtFolderPath.ReadOnly = True
    Me.txtFolderPath.Size = New System.Drawing.Size(467, 20)
    Me.txtFolderPath.TabIndex = 36
    '
    'gbSelectSlicer
    '
    Me.gbSelectSlicer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbSelectSlicer.Controls.Add(Me.GroupBox3)
    Me.gbSelectSlicer.Controls.Add(Me.GroupBox2)
    Me.gbSelectSlicer.Controls.Add(Me.GroupBox1)
    Me.gbSelectSlicer.Controls.Add(Me.gbBambuStudio)
    Me.gbSelectSlicer.Location = New System.Drawing.Point(10, 137)
    Me.gbSelectSlicer.Margin = New System.Windows.Forms.Padding(2)
    Me.gbSelectSlicer.Name = "gbSelectSlicer"
    Me.gbSelectSlicer.Padding = New System.Windows.Forms.Padding(2)
    Me.gbSelectSlicer.Size = New System.Drawing.Size(810, 365)
    Me.gbSelectSlicer.TabIndex = 0
    Me.gbSelectSlicer.TabStop = False
    Me.gbSelectSlicer.Text = "2. Slicer wählen"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.PictureBox3)
    Me.GroupBox3.Controls.Add(Me.lblPathToIdeaMaker)
    Me.GroupBox3.Controls.Add(Me.btnSetPathToIdeaMaker)
    Me.GroupBox3.Controls.Add(Me.btnGetDefaultIdeaMakerPath)
    Me.GroupBox3.Controls.Add(Me.txtPathToIdeaMaker)
    Me.GroupBox3.Controls.Add(Me.btnUseIdeaMaker)
    Me.GroupBox3.Location = New System.Drawing.Point(16, 269)
    Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox3.Size = New System.Drawing.Size(779, 80)
    Me.GroupBox3.TabIndex = 51
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "IdeaMaker"
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = My.Resources.Resources.Icon_IdeaMaker
    Me.PictureBox3.Location = New System.Drawing.Point(14, 23)
    Me.PictureBox3.Margin = New System.Windows.Forms.Padding(2)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(43, 43)
    Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox3.TabIndex = 37
    Me.PictureBox3.TabStop = False
    '
    'lblPathToIdeaMaker
    '
    Me.lblPathToIdeaMaker.AutoSize = True
    Me.lblPathToIdeaMaker.Location = New System.Drawing.Point(62, 19)
    Me.lblPathToIdeaMaker.Name = "lblPathToIdeaMaker"
    Me.lblPathToIdeaMaker.Size = New System.Drawing.Size(185, 13)
    Me.lblPathToIdeaMaker.TabIndex = 36
    Me.lblPathToIdeaMaker.Text = "Pfad zur Anwendung (ideaMaker.exe)"
    '
    'btnSetPathToIdeaMaker
    '
    Me.btnSetPathToIdeaMaker.Image = My.Resources.Resources.Folder_16x16
    Me.btnSetPathToIdeaMaker.Location = New System.Drawing.Point(552, 33)
    Me.btnSetPathToIdeaMaker.Name = "btnSetPathToIdeaMaker"
    Me.btnSetPathToIdeaMaker.Size = New System.Drawing.Size(75, 23)
    Me.btnSetPathToIdeaMaker.TabIndex = 34
    Me.btnSetPathToIdeaMaker.UseVisualStyleBackColor = True
    '
    'btnGetDefaultIdeaMakerPath
    '
    Me.btnGetDefaultIdeaMakerPath.Image = CType(resources.GetObject("btnGetDefaultIdeaMakerPath.Image"), System.Drawing.Image)
    Me.btnGetDefaultIdeaMakerPath.Location = New System.Drawing.Point(472, 33)
    Me.btnGetDefaultIdeaMakerPath.Name = "btnGetDefaultIdeaMakerPath"
    Me.btnGetDefaultIdeaMakerPath.Size = New System.Drawing.Size(75, 23)
    Me.btnGetDefaultIdeaMakerPath.TabIndex = 33
    Me.btnGetDefaultIdeaMakerPath.UseVisualStyleBackColor = True
    '
    'txtPathToIdeaMaker
    '
    Me.txtPathToIdeaMaker.Location = New System.Drawing.Point(65, 35)
    Me.txtPathToIdeaMaker.Name = "txtPathToIdeaMaker"
    Me.txtPathToIdeaMaker.ReadOnly = True
    Me.txtPathToIdeaMaker.Size = New System.Drawing.Size(404, 20)
    Me.txtPathToIdeaMaker.TabIndex = 32
    '
    'btnUseIdeaMaker
    '
    Me.btnUseIdeaMaker.Location = New System.Drawing.Point(631, 24)
    Me.btnUseIdeaMaker.Margin = New System.Windows.Forms.Padding(2)
    Me.btnUseIdeaMaker.Name = "btnUseIdeaMaker"
    Me.btnUseIdeaMaker.Size = New System.Drawing.Size(141, 41)
    Me.btnUseIdeaMaker.TabIndex = 0
    Me.btnUseIdeaMaker.Text = "In IdeaMaker öffnen"
    Me.btnUseIdeaMaker.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.PictureBox2)
    Me.GroupBox2.Controls.Add(Me.lblPathToCura)
    Me.GroupBox2.Controls.Add(Me.btnSetPathToCura)
    Me.GroupBox2.Controls.Add(Me.txtPathToCura)
    Me.GroupBox2.Controls.Add(Me.btnUseCura)
    Me.GroupBox2.Location = New System.Drawing.Point(16, 185)
    Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox2.Size = New System.Drawing.Size(781, 80)
    Me.GroupBox2.TabIndex = 50
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Cura"
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = My.Resources.Resources.Cura
    Me.PictureBox2.Location = New System.Drawing.Point(14, 23)
    Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(43, 43)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox2.TabIndex = 37
    Me.PictureBox2.TabStop = False
    '
    'lblPathToCura
    '
    Me.lblPathToCura.AutoSize = True
    Me.lblPathToCura.Location = New System.Drawing.Point(64, 19)
    Me.lblPathToCura.Name = "lblPathToCura"
    Me.lblPathToCura.Size = New System.Drawing.Size(204, 13)
    Me.lblPathToCura.TabIndex = 36
    Me.lblPathToCura.Text = "Pfad zur Anwendung (Ultimaker-Cura.exe)"
    '
    'btnSetPathToCura
    '
    Me.btnSetPathToCura.Image = My.Resources.Resources.Folder_16x16
    Me.btnSetPathToCura.Location = New System.Drawing.Point(552, 33)
    Me.btnSetPathToCura.Name = "btnSetPathToCura"
    Me.btnSetPathToCura.Size = New System.Drawing.Size(75, 23)
    Me.btnSetPathToCura.TabIndex = 34
    Me.btnSetPathToCura.UseVisualStyleBackColor = True
    '
    'txtPathToCura
    '
    Me.txtPathToCura.Location = New System.Drawing.Point(64, 35)
    Me.txtPathToCura.Name = "txtPathToCura"
    Me.txtPathToCura.ReadOnly = True
    Me.txtPathToCura.Size = New System.Drawing.Size(404, 20)
    Me.txtPathToCura.TabIndex = 32
    '
    'btnUseCura
    '
    Me.btnUseCura.Location = New System.Drawing.Point(631, 24)
    Me.btnUseCura.Margin = New System.Windows.Forms.Padding(2)
    Me.btnUseCura.Name = "btnUseCura"
    Me.btnUseCura.Size = New System.Drawing.Size(141, 41)
    Me.btnUseCura.TabIndex = 0
    Me.btnUseCura.Text = "In Cura öffnen"
    Me.btnUseCura.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.PictureBox1)
    Me.GroupBox1.Controls.Add(Me.lblPathToOrca)
    Me.GroupBox1.Controls.Add(Me.btnSetPathToOrcaSlicer)
    Me.GroupBox1.Controls.Add(Me.btnGetDefaultOrcaPath)
    Me.GroupBox1.Controls.Add(Me.txtPathToOrca)
    Me.GroupBox1.Controls.Add(Me.btnUseOrcaSlicer)
    Me.GroupBox1.Location = New System.Drawing.Point(17, 101)
    Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Size = New System.Drawing.Size(781, 80)
    Me.GroupBox1.TabIndex = 49
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "OrcaSlicer"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = My.Resources.Resources.OrcaSlicer
    Me.PictureBox1.Location = New System.Drawing.Point(14, 22)
    Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(43, 43)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 37
    Me.PictureBox1.TabStop = False
    '
    'lblPathToOrca
    '
    Me.lblPathToOrca.AutoSize = True
    Me.lblPathToOrca.Location = New System.Drawing.Point(61, 22)
    Me.lblPathToOrca.Name = "lblPathToOrca"
    Me.lblPathToOrca.Size = New System.Drawing.Size(183, 13)
    Me.lblPathToOrca.TabIndex = 36
    Me.lblPathToOrca.Text = "Pfad zur Anwendung (orca-slicer.exe)"
    '
    'btnSetPathToOrcaSlicer
    '
    Me.btnSetPathToOrcaSlicer.Image = My.Resources.Resources.Folder_16x16
    Me.btnSetPathToOrcaSlicer.Location = New System.Drawing.Point(552, 36)
    Me.btnSetPathToOrcaSlicer.Name = "btnSetPathToOrcaSlicer"
    Me.btnSetPathToOrcaSlicer.Size = New System.Drawing.Size(75, 23)
    Me.btnSetPathToOrcaSlicer.TabIndex = 34
    Me.btnSetPathToOrcaSlicer.UseVisualStyleBackColor = True
    '
    'btnGetDefaultOrcaPath
    '
    Me.btnGetDefaultOrcaPath.Image = CType(resources.GetObject("btnGetDefaultOrcaPath.Image"), System.Drawing.Image)
    Me.btnGetDefaultOrcaPath.Location = New System.Drawing.Point(472, 36)
    Me.btnGetDefaultOrcaPath.Name = "btnGetDefaultOrcaPath"
    Me.btnGetDefaultOrcaPath.Size = New System.Drawing.Size(75, 23)
    Me.btnGetDefaultOrcaPath.TabIndex = 33
    Me.btnGetDefaultOrcaPath.UseVisualStyleBackColor = True
    '
    'txtPathToOrca
    '
    Me.txtPathToOrca.Location = New System.Drawing.Point(64, 39)
    Me.txtPathToOrca.Name = "txtPathToOrca"
    Me.txtPathToOrca.ReadOnly = True
    Me.txtPathToOrca.Size = New System.Drawing.Size(404, 20)
    Me.txtPathToOrca.TabIndex = 32
    '
    'btnUseOrcaSlicer
    '
    Me.btnUseOrcaSlicer.Location = New System.Drawing.Point(631, 27)
    Me.btnUseOrcaSlicer.Margin = New System.Windows.Forms.Padding(2)
    Me.btnUseOrcaSlicer.Name = "btnUseOrcaSlicer"
    Me.btnUseOrcaSlicer.Size = New System.Drawing.Size(141, 41)
    Me.btnUseOrcaSlicer.TabIndex = 0
    Me.btnUseOrcaSlicer.Text = "In OrcaSlicer öffnen"
    Me.btnUseOrcaSlicer.UseVisualStyleBackColor = True
    '
    'gbBambuStudio
    '
    Me.gbBambuStudio.Controls.Add(Me.pbBambuLab)
    Me.gbBambuStudio.Controls.Add(Me.lblPathToBambu)
    Me.gbBambuStudio.Controls.Add(Me.btnSetPathToBambu)
    Me.gbBambuStudio.Controls.Add(Me.btnGetDefaultBambuPath)
    Me.gbBambuStudio.Controls.Add(Me.txtPathToBambu)
    Me.gbBambuStudio.Controls.Add(Me.btnUseBambuStudio)
    Me.gbBambuStudio.Location = New System.Drawing.Point(17, 17)
    Me.gbBambuStudio.Margin = New System.Windows.Forms.Padding(2)
    Me.gbBambuStudio.Name = "gbBambuStudio"
    Me.gbBambuStudio.Padding = New System.Windows.Forms.Padding(2)
    Me.gbBambuStudio.Size = New System.Drawing.Size(781, 80)
    Me.gbBambuStudio.TabIndex = 48
    Me.gbBambuStudio.TabStop = False
    Me.gbBambuStudio.Text = "BambuStudio"
    '
    'pbBambuLab
    '
    Me.pbBambuLab.Image = My.Resources.Resources.bambulab
    Me.pbBambuLab.Location = New System.Drawing.Point(14, 25)
    Me.pbBambuLab.Margin = New System.Windows.Forms.Padding(2)
    Me.pbBambuLab.Name = "pbBambuLab"
    Me.pbBambuLab.Size = New System.Drawing.Size(43, 43)
    Me.pbBambuLab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.pbBambuLab.TabIndex = 37
    Me.pbBambuLab.TabStop = False
    '
    'lblPathToBambu
    '
    Me.lblPathToBambu.AutoSize = True
    Me.lblPathToBambu.Location = New System.Drawing.Point(61, 25)
    Me.lblPathToBambu.Name = "lblPathToBambu"
    Me.lblPathToBambu.Size = New System.Drawing.Size(198, 13)
    Me.lblPathToBambu.TabIndex = 36
    Me.lblPathToBambu.Text = "Pfad zur Anwendung (bambu-studio.exe)"
    '
    'btnSetPathToBambu
    '
    Me.btnSetPathToBambu.Image = My.Resources.Resources.Folder_16x16
    Me.btnSetPathToBambu.Location = New System.Drawing.Point(552, 35)
    Me.btnSetPathToBambu.Name = "btnSetPathToBambu"
    Me.btnSetPathToBambu.Size = New System.Drawing.Size(75, 23)
    Me.btnSetPathToBambu.TabIndex = 34
    Me.btnSetPathToBambu.UseVisualStyleBackColor = True
    '
    'btnGetDefaultBambuPath
    '
    Me.btnGetDefaultBambuPath.Image = CType(resources.GetObject("btnGetDefaultBambuPath.Image"), System.Drawing.Image)
    Me.btnGetDefaultBambuPath.Location = New System.Drawing.Point(472, 35)
    Me.btnGetDefaultBambuPath.Name = "btnGetDefaultBambuPath"
    Me.btnGetDefaultBambuPath.Size = New System.Drawing.Size(75, 23)
    Me.btnGetDefaultBambuPath.TabIndex = 33
    Me.btnGetDefaultBambuPath.UseVisualStyleBackColor = True
    '
    'txtPathToBambu
    '
    Me.txtPathToBambu.Location = New System.Drawing.Point(64, 37)
    Me.txtPathToBambu.Name = "txtPathToBambu"
    Me.txtPathToBambu.ReadOnly = True
    Me.txtPathToBambu.Size = New System.Drawing.Size(404, 20)
    Me.txtPathToBambu.TabIndex = 32
    '
    'btnUseBambuStudio
    '
    Me.btnUseBambuStudio.Location = New System.Drawing.Point(631, 26)
    Me.btnUseBambuStudio.Margin = New System.Windows.Forms.Padding(2)
    Me.btnUseBambuStudio.Name = "btnUseBambuStudio"
    Me.btnUseBambuStudio.Size = New System.Drawing.Size(141, 41)
    Me.btnUseBambuStudio.TabIndex = 0
    Me.btnUseBambuStudio.Text = "In BambuStudio öffnen"
    Me.btnUseBambuStudio.UseVisualStyleBackColor = True
    '
    'frmPart3DPrint
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.ClientSize = New System.Drawing.Size(852, 652)
    Me.Controls.Add(Me.pnlPart3DPrint)
    Me.Controls.Add(Me.pnlBottomFrame)
    Me.Controls.Add(Me.pnlTopPanel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Margin = New System.Windows.Forms.Padding(2)
    Me.Name = "frmPart3DPrint"
    Me.ShowIcon = False
    Me.Text = "Part3DPrint"
    Me.pnlTopPanel.ResumeLayout(False)
    Me.pnlTopPanel.PerformLayout()
    CType(Me.picSWXHelper, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlBottomFrame.ResumeLayout(False)
    Me.pnlPart3DPrint.ResumeLayout(False)
    Me.gbSaveDestination.ResumeLayout(False)
    Me.gbSaveDestination.PerformLayout()
    Me.gbSelectSlicer.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbBambuStudio.ResumeLayout(False)
    Me.gbBambuStudio.PerformLayout()
    CType(Me.pbBambuLab, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

End Sub
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picSWXHelper As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBottomFrame As Panel
    Friend WithEvents btnBackToMenu As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents ofdSearchSlicerPath As OpenFileDialog
    Friend WithEvents pnlPart3DPrint As Panel
    Friend WithEvents gbSaveDestination As GroupBox
    Friend WithEvents gbSelectSlicer As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents lblPathToIdeaMaker As Label
    Friend WithEvents btnSetPathToIdeaMaker As Button
    Friend WithEvents btnGetDefaultIdeaMakerPath As Button
    Friend WithEvents txtPathToIdeaMaker As TextBox
    Friend WithEvents btnUseIdeaMaker As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblPathToCura As Label
    Friend WithEvents btnSetPathToCura As Button
    Friend WithEvents txtPathToCura As TextBox
    Friend WithEvents btnUseCura As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblPathToOrca As Label
    Friend WithEvents btnSetPathToOrcaSlicer As Button
    Friend WithEvents btnGetDefaultOrcaPath As Button
    Friend WithEvents txtPathToOrca As TextBox
    Friend WithEvents btnUseOrcaSlicer As Button
    Friend WithEvents gbBambuStudio As GroupBox
    Friend WithEvents pbBambuLab As PictureBox
    Friend WithEvents lblPathToBambu As Label
    Friend WithEvents btnSetPathToBambu As Button
    Friend WithEvents btnGetDefaultBambuPath As Button
    Friend WithEvents txtPathToBambu As TextBox
    Friend WithEvents btnUseBambuStudio As Button
    Friend WithEvents btnUsePathFromUsersettings As Button
    Friend WithEvents chkUsePart3DPrintFolder As CheckBox
    Friend WithEvents lblSavePath As Label
    Friend WithEvents btnSelectNewDestinationFolder As Button
    Friend WithEvents btnUseModelPath As Button
    Friend WithEvents txtFolderPath As TextBox
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents chkSaveSettings As CheckBox
End Class
