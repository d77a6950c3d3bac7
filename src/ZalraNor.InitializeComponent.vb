Imports System.IO
Imports System.Drawing.Printing
Partial Public Class ZalraNor

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZalraNor))
        Me.ColourDialog = New System.Windows.Forms.ColorDialog
        Me.gbVersion = New System.Windows.Forms.GroupBox
        Me.lblPath = New System.Windows.Forms.Label
        Me.lblIniVersion = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbMultiLayerClipboard = New System.Windows.Forms.CheckBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.cbMouseWheelZoom = New System.Windows.Forms.CheckBox
        Me.lblStripeColor = New System.Windows.Forms.Label
        Me.btnStripeColor = New System.Windows.Forms.Button
        Me.lblSelectionColor = New System.Windows.Forms.Label
        Me.btnSelectionColor = New System.Windows.Forms.Button
        Me.lblDeactivationColor = New System.Windows.Forms.Label
        Me.btnDeactivationColor = New System.Windows.Forms.Button
        Me.lblMaskTransparency = New System.Windows.Forms.Label
        Me.nMaskTrans = New System.Windows.Forms.NumericUpDown
        Me.lblMaskColor = New System.Windows.Forms.Label
        Me.btnMaskColor = New System.Windows.Forms.Button
        Me.cbColorLinePopUp = New System.Windows.Forms.CheckBox
        Me.cbBitmapFillBehaviour = New System.Windows.Forms.CheckBox
        Me.cbTransparencyBecomesCurrent = New System.Windows.Forms.CheckBox
        Me.lblGuidesColor = New System.Windows.Forms.Label
        Me.btnColour = New System.Windows.Forms.Button
        Me.cbCreateCusp = New System.Windows.Forms.CheckBox
        Me.cbCreateCurve = New System.Windows.Forms.CheckBox
        Me.cbHighQualityAA = New System.Windows.Forms.CheckBox
        Me.cbAllPagesTheSame = New System.Windows.Forms.CheckBox
        Me.cbPressureMode = New System.Windows.Forms.CheckBox
        Me.cbHarderToDock = New System.Windows.Forms.CheckBox
        Me.cbLoadCurrentAttributes = New System.Windows.Forms.CheckBox
        Me.cbZoomToFit = New System.Windows.Forms.CheckBox
        Me.cbMakeBak = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbCreateBitmapDPI = New System.Windows.Forms.ComboBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RecentlyOpenedFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.gbSelectionBlobs = New System.Windows.Forms.GroupBox
        Me.lblUnselectedBlobs = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.nUnselectedBlobs = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSelectedBlobs = New System.Windows.Forms.Label
        Me.nSelectedBlobs = New System.Windows.Forms.NumericUpDown
        Me.gbMSSelectedBlobs = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblMSUnselectedBlobs = New System.Windows.Forms.Label
        Me.nMSunselectedBlobs = New System.Windows.Forms.NumericUpDown
        Me.lblMSselectedBlobs = New System.Windows.Forms.Label
        Me.nMSselectedBlobs = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.gbFontList = New System.Windows.Forms.GroupBox
        Me.cbSmartQuotes = New System.Windows.Forms.CheckBox
        Me.cbLivePreview = New System.Windows.Forms.CheckBox
        Me.cbInstantPreview = New System.Windows.Forms.CheckBox
        Me.cbListTypeIcon = New System.Windows.Forms.CheckBox
        Me.cbListSubMenus = New System.Windows.Forms.CheckBox
        Me.cbListInFonts = New System.Windows.Forms.CheckBox
        Me.cbListTopSection = New System.Windows.Forms.CheckBox
        Me.cbListFullNames = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nFillBlobHitDetect = New System.Windows.Forms.NumericUpDown
        Me.nFreehandEndHitDetect = New System.Windows.Forms.NumericUpDown
        Me.nupArrow3 = New System.Windows.Forms.NumericUpDown
        Me.nupArrow2 = New System.Windows.Forms.NumericUpDown
        Me.nupArrow1 = New System.Windows.Forms.NumericUpDown
        Me.nupArrow4 = New System.Windows.Forms.NumericUpDown
        Me.cmdReset = New System.Windows.Forms.Button
        Me.FTPConnectionType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.nFTPConnectTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.nFTPConnectRetries = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.nFTPSendTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.label23 = New System.Windows.Forms.Label
        Me.nFTPDataSendTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.nFTPPutFileAttempts = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.nFTPDataReceiveTimeout = New System.Windows.Forms.NumericUpDown
        Me.FTPReceiveTimeout = New System.Windows.Forms.Label
        Me.nFTPReceiveTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.cbFTPTrace = New System.Windows.Forms.CheckBox
        Me.cbResizeToPixelSize = New System.Windows.Forms.CheckBox
        Me.cboMaxImportPixelSize = New System.Windows.Forms.ComboBox
        Me.cbFreehandPtrCrosshair = New System.Windows.Forms.CheckBox
        Me.lblAutoJoinDelay = New System.Windows.Forms.Label
        Me.cbAutoDeselectFreehand = New System.Windows.Forms.CheckBox
        Me.pbArrow4 = New System.Windows.Forms.PictureBox
        Me.pbArrow3 = New System.Windows.Forms.PictureBox
        Me.pbArrow2 = New System.Windows.Forms.PictureBox
        Me.pbArrow1 = New System.Windows.Forms.PictureBox
        Me.MyVersion = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Load = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Load_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Save_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.File_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.File_Print_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.File_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentlyOpenedFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignClipArtGalleryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FillsGalleryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Help_About = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.gbFillBlobHitDetect = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.gbFreehandEndHitDetect = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.nAutoJoinDelay = New System.Windows.Forms.NumericUpDown
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.gbArrows = New System.Windows.Forms.GroupBox
        Me.gbFTP = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label22 = New System.Windows.Forms.Label
        Me.gbImportPixelSize = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.tabBlobs = New System.Windows.Forms.TabPage
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.tabText = New System.Windows.Forms.TabPage
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.tabBitmap = New System.Windows.Forms.TabPage
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.nExportJPEGCompression = New System.Windows.Forms.NumericUpDown
        Me.tabArrowScale = New System.Windows.Forms.TabPage
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.tabFTP = New System.Windows.Forms.TabPage
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.tabAbout = New System.Windows.Forms.TabPage
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cbLaunchSelected = New System.Windows.Forms.CheckBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.gbVersion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nMaskTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.gbSelectionBlobs.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nUnselectedBlobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSelectedBlobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMSSelectedBlobs.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nMSunselectedBlobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nMSselectedBlobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFontList.SuspendLayout()
        CType(Me.nFillBlobHitDetect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFreehandEndHitDetect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupArrow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupArrow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupArrow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupArrow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPConnectTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPConnectRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPSendTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPDataSendTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPPutFileAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPDataReceiveTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFTPReceiveTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbArrow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbArrow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbArrow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbArrow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.gbFillBlobHitDetect.SuspendLayout()
        Me.gbFreehandEndHitDetect.SuspendLayout()
        CType(Me.nAutoJoinDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.gbArrows.SuspendLayout()
        Me.gbFTP.SuspendLayout()
        Me.gbImportPixelSize.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabBlobs.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabText.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBitmap.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.nExportJPEGCompression, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabArrowScale.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFTP.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAbout.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbVersion
        '
        Me.gbVersion.Controls.Add(Me.lblPath)
        Me.gbVersion.Controls.Add(Me.lblIniVersion)
        Me.gbVersion.Controls.Add(Me.Label2)
        Me.gbVersion.Controls.Add(Me.lblVersion)
        Me.gbVersion.Controls.Add(Me.Label1)
        Me.gbVersion.Location = New System.Drawing.Point(7, 329)
        Me.gbVersion.Name = "gbVersion"
        Me.gbVersion.Size = New System.Drawing.Size(420, 41)
        Me.gbVersion.TabIndex = 15
        Me.gbVersion.TabStop = False
        Me.gbVersion.Text = "Version Information"
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(152, 18)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(0, 13)
        Me.lblPath.TabIndex = 5
        Me.lblPath.Visible = False
        '
        'lblIniVersion
        '
        Me.lblIniVersion.AutoSize = True
        Me.lblIniVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIniVersion.Location = New System.Drawing.Point(283, 16)
        Me.lblIniVersion.Name = "lblIniVersion"
        Me.lblIniVersion.Size = New System.Drawing.Size(58, 15)
        Me.lblIniVersion.TabIndex = 3
        Me.lblIniVersion.Text = "Ini Version"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(193, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ini File Version"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVersion.Location = New System.Drawing.Point(100, 16)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(44, 15)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Major Version"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbMultiLayerClipboard)
        Me.GroupBox1.Controls.Add(Me.PictureBox11)
        Me.GroupBox1.Controls.Add(Me.cbMouseWheelZoom)
        Me.GroupBox1.Controls.Add(Me.lblStripeColor)
        Me.GroupBox1.Controls.Add(Me.btnStripeColor)
        Me.GroupBox1.Controls.Add(Me.lblSelectionColor)
        Me.GroupBox1.Controls.Add(Me.btnSelectionColor)
        Me.GroupBox1.Controls.Add(Me.lblDeactivationColor)
        Me.GroupBox1.Controls.Add(Me.btnDeactivationColor)
        Me.GroupBox1.Controls.Add(Me.lblMaskTransparency)
        Me.GroupBox1.Controls.Add(Me.nMaskTrans)
        Me.GroupBox1.Controls.Add(Me.lblMaskColor)
        Me.GroupBox1.Controls.Add(Me.btnMaskColor)
        Me.GroupBox1.Controls.Add(Me.cbColorLinePopUp)
        Me.GroupBox1.Controls.Add(Me.cbBitmapFillBehaviour)
        Me.GroupBox1.Controls.Add(Me.cbTransparencyBecomesCurrent)
        Me.GroupBox1.Controls.Add(Me.lblGuidesColor)
        Me.GroupBox1.Controls.Add(Me.btnColour)
        Me.GroupBox1.Controls.Add(Me.cbCreateCusp)
        Me.GroupBox1.Controls.Add(Me.cbCreateCurve)
        Me.GroupBox1.Controls.Add(Me.cbHighQualityAA)
        Me.GroupBox1.Controls.Add(Me.cbAllPagesTheSame)
        Me.GroupBox1.Controls.Add(Me.cbPressureMode)
        Me.GroupBox1.Controls.Add(Me.cbHarderToDock)
        Me.GroupBox1.Controls.Add(Me.cbLoadCurrentAttributes)
        Me.GroupBox1.Controls.Add(Me.cbZoomToFit)
        Me.GroupBox1.Controls.Add(Me.cbMakeBak)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 317)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Options"
        '
        'cbMultiLayerClipboard
        '
        Me.cbMultiLayerClipboard.AutoSize = True
        Me.cbMultiLayerClipboard.Location = New System.Drawing.Point(226, 47)
        Me.cbMultiLayerClipboard.Name = "cbMultiLayerClipboard"
        Me.cbMultiLayerClipboard.Size = New System.Drawing.Size(121, 17)
        Me.cbMultiLayerClipboard.TabIndex = 26
        Me.cbMultiLayerClipboard.Text = "MultiLayer Clipboard"
        Me.cbMultiLayerClipboard.UseVisualStyleBackColor = True
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox11.Location = New System.Drawing.Point(341, 286)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 25
        Me.PictureBox11.TabStop = False
        '
        'cbMouseWheelZoom
        '
        Me.cbMouseWheelZoom.AutoSize = True
        Me.cbMouseWheelZoom.Location = New System.Drawing.Point(18, 290)
        Me.cbMouseWheelZoom.Name = "cbMouseWheelZoom"
        Me.cbMouseWheelZoom.Size = New System.Drawing.Size(122, 17)
        Me.cbMouseWheelZoom.TabIndex = 23
        Me.cbMouseWheelZoom.Text = "Mouse Wheel Zoom"
        Me.ToolTip1.SetToolTip(Me.cbMouseWheelZoom, "Checked Mouse Wheel Zooms" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unChecked Mouse Wheel Scrolls" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cbMouseWheelZoom.UseVisualStyleBackColor = True
        '
        'lblStripeColor
        '
        Me.lblStripeColor.AutoSize = True
        Me.lblStripeColor.Location = New System.Drawing.Point(272, 229)
        Me.lblStripeColor.Name = "lblStripeColor"
        Me.lblStripeColor.Size = New System.Drawing.Size(73, 26)
        Me.lblStripeColor.TabIndex = 22
        Me.lblStripeColor.Text = "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stripe Color"
        Me.ToolTip1.SetToolTip(Me.lblStripeColor, "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Alternate line colour.")
        '
        'btnStripeColor
        '
        Me.btnStripeColor.Location = New System.Drawing.Point(226, 229)
        Me.btnStripeColor.Name = "btnStripeColor"
        Me.btnStripeColor.Size = New System.Drawing.Size(40, 28)
        Me.btnStripeColor.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.btnStripeColor, "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Alternate line colour.")
        Me.btnStripeColor.UseVisualStyleBackColor = True
        '
        'lblSelectionColor
        '
        Me.lblSelectionColor.AutoSize = True
        Me.lblSelectionColor.Location = New System.Drawing.Point(272, 185)
        Me.lblSelectionColor.Name = "lblSelectionColor"
        Me.lblSelectionColor.Size = New System.Drawing.Size(78, 26)
        Me.lblSelectionColor.TabIndex = 20
        Me.lblSelectionColor.Text = "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selection Color"
        Me.ToolTip1.SetToolTip(Me.lblSelectionColor, "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected Layer or object.")
        '
        'btnSelectionColor
        '
        Me.btnSelectionColor.Location = New System.Drawing.Point(226, 185)
        Me.btnSelectionColor.Name = "btnSelectionColor"
        Me.btnSelectionColor.Size = New System.Drawing.Size(40, 28)
        Me.btnSelectionColor.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.btnSelectionColor, "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected Layer or object.")
        Me.btnSelectionColor.UseVisualStyleBackColor = True
        '
        'lblDeactivationColor
        '
        Me.lblDeactivationColor.AutoSize = True
        Me.lblDeactivationColor.Location = New System.Drawing.Point(272, 141)
        Me.lblDeactivationColor.Name = "lblDeactivationColor"
        Me.lblDeactivationColor.Size = New System.Drawing.Size(94, 26)
        Me.lblDeactivationColor.TabIndex = 18
        Me.lblDeactivationColor.Text = "Object Gallery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deactivation Color"
        Me.ToolTip1.SetToolTip(Me.lblDeactivationColor, "Object Gallery locked " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or hidden object.")
        '
        'btnDeactivationColor
        '
        Me.btnDeactivationColor.Location = New System.Drawing.Point(226, 141)
        Me.btnDeactivationColor.Name = "btnDeactivationColor"
        Me.btnDeactivationColor.Size = New System.Drawing.Size(40, 28)
        Me.btnDeactivationColor.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.btnDeactivationColor, "Object Gallery locked " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or hidden object.")
        Me.btnDeactivationColor.UseVisualStyleBackColor = True
        '
        'lblMaskTransparency
        '
        Me.lblMaskTransparency.AutoSize = True
        Me.lblMaskTransparency.Location = New System.Drawing.Point(272, 104)
        Me.lblMaskTransparency.Name = "lblMaskTransparency"
        Me.lblMaskTransparency.Size = New System.Drawing.Size(101, 13)
        Me.lblMaskTransparency.TabIndex = 16
        Me.lblMaskTransparency.Text = "Mask Transparency"
        Me.ToolTip1.SetToolTip(Me.lblMaskTransparency, "Set Mask Transparency")
        '
        'nMaskTrans
        '
        Me.nMaskTrans.Location = New System.Drawing.Point(226, 102)
        Me.nMaskTrans.Name = "nMaskTrans"
        Me.nMaskTrans.Size = New System.Drawing.Size(40, 20)
        Me.nMaskTrans.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.nMaskTrans, "Mask Transparency in Percent")
        '
        'lblMaskColor
        '
        Me.lblMaskColor.AutoSize = True
        Me.lblMaskColor.Location = New System.Drawing.Point(272, 76)
        Me.lblMaskColor.Name = "lblMaskColor"
        Me.lblMaskColor.Size = New System.Drawing.Size(60, 13)
        Me.lblMaskColor.TabIndex = 14
        Me.lblMaskColor.Text = "Mask Color"
        '
        'btnMaskColor
        '
        Me.btnMaskColor.Location = New System.Drawing.Point(226, 68)
        Me.btnMaskColor.Name = "btnMaskColor"
        Me.btnMaskColor.Size = New System.Drawing.Size(40, 28)
        Me.btnMaskColor.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnMaskColor, "Set the Mask Color")
        Me.btnMaskColor.UseVisualStyleBackColor = True
        '
        'cbColorLinePopUp
        '
        Me.cbColorLinePopUp.AutoSize = True
        Me.cbColorLinePopUp.Location = New System.Drawing.Point(18, 47)
        Me.cbColorLinePopUp.Name = "cbColorLinePopUp"
        Me.cbColorLinePopUp.Size = New System.Drawing.Size(139, 17)
        Me.cbColorLinePopUp.TabIndex = 1
        Me.cbColorLinePopUp.Tag = "\\Options\\ColourLine;PopupMenu"
        Me.cbColorLinePopUp.Text = "Color Line PopUp Menu"
        Me.ToolTip1.SetToolTip(Me.cbColorLinePopUp, "Ticked enables Popup menu.")
        Me.cbColorLinePopUp.UseVisualStyleBackColor = True
        '
        'cbBitmapFillBehaviour
        '
        Me.cbBitmapFillBehaviour.AutoSize = True
        Me.cbBitmapFillBehaviour.Location = New System.Drawing.Point(18, 179)
        Me.cbBitmapFillBehaviour.Name = "cbBitmapFillBehaviour"
        Me.cbBitmapFillBehaviour.Size = New System.Drawing.Size(154, 17)
        Me.cbBitmapFillBehaviour.TabIndex = 7
        Me.cbBitmapFillBehaviour.Tag = "\\Options\\Dragging;SmartDropBehaviour?\\Options\\Attributes;ForceGeometryFitShapeDr" & _
            "op"
        Me.cbBitmapFillBehaviour.Text = "Retain Bitmap Fill Attributes"
        Me.ToolTip1.SetToolTip(Me.cbBitmapFillBehaviour, "Retain current bitmap fill size and rotation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when dropping a new bitmap fil" & _
                "l into the shape.")
        Me.cbBitmapFillBehaviour.UseVisualStyleBackColor = True
        '
        'cbTransparencyBecomesCurrent
        '
        Me.cbTransparencyBecomesCurrent.AutoSize = True
        Me.cbTransparencyBecomesCurrent.Location = New System.Drawing.Point(18, 245)
        Me.cbTransparencyBecomesCurrent.Name = "cbTransparencyBecomesCurrent"
        Me.cbTransparencyBecomesCurrent.Size = New System.Drawing.Size(175, 17)
        Me.cbTransparencyBecomesCurrent.TabIndex = 10
        Me.cbTransparencyBecomesCurrent.Tag = "\\Options\\Attributes;TransparencyBecomesCurrent"
        Me.cbTransparencyBecomesCurrent.Text = "Transparency Becomes Current"
        Me.ToolTip1.SetToolTip(Me.cbTransparencyBecomesCurrent, "Include Transparency" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Current Attributes")
        Me.cbTransparencyBecomesCurrent.UseVisualStyleBackColor = True
        '
        'lblGuidesColor
        '
        Me.lblGuidesColor.AutoSize = True
        Me.lblGuidesColor.Location = New System.Drawing.Point(269, 22)
        Me.lblGuidesColor.Name = "lblGuidesColor"
        Me.lblGuidesColor.Size = New System.Drawing.Size(67, 13)
        Me.lblGuidesColor.TabIndex = 12
        Me.lblGuidesColor.Text = "Guides Color"
        Me.ToolTip1.SetToolTip(Me.lblGuidesColor, "Set the Color of the Guide Lines")
        '
        'btnColour
        '
        Me.btnColour.BackColor = System.Drawing.Color.Red
        Me.btnColour.Location = New System.Drawing.Point(226, 13)
        Me.btnColour.Name = "btnColour"
        Me.btnColour.Size = New System.Drawing.Size(40, 28)
        Me.btnColour.TabIndex = 12
        Me.btnColour.Tag = "\\Options\\Layers;GuideLayerRed:GuideLayerGreen:GuideLayerBlue"
        Me.ToolTip1.SetToolTip(Me.btnColour, "Set the Color of the Guide Lines")
        Me.btnColour.UseVisualStyleBackColor = False
        '
        'cbCreateCusp
        '
        Me.cbCreateCusp.AutoSize = True
        Me.cbCreateCusp.Location = New System.Drawing.Point(18, 223)
        Me.cbCreateCusp.Name = "cbCreateCusp"
        Me.cbCreateCusp.Size = New System.Drawing.Size(148, 17)
        Me.cbCreateCusp.TabIndex = 9
        Me.cbCreateCusp.Tag = "\\Options\\ShapeEditorTool;CreateCusp"
        Me.cbCreateCusp.Text = "Shape Editor Create Cusp"
        Me.ToolTip1.SetToolTip(Me.cbCreateCusp, "Create Cusp (sharp) nodes with Shape Editor Tool.")
        Me.cbCreateCusp.UseVisualStyleBackColor = True
        '
        'cbCreateCurve
        '
        Me.cbCreateCurve.AutoSize = True
        Me.cbCreateCurve.Location = New System.Drawing.Point(18, 201)
        Me.cbCreateCurve.Name = "cbCreateCurve"
        Me.cbCreateCurve.Size = New System.Drawing.Size(152, 17)
        Me.cbCreateCurve.TabIndex = 8
        Me.cbCreateCurve.Tag = "\\Options\\ShapeEditorTool;CreateCurved"
        Me.cbCreateCurve.Text = "Shape Editor Create Curve"
        Me.ToolTip1.SetToolTip(Me.cbCreateCurve, "Create curved lines  with Shape Editor Tool")
        Me.cbCreateCurve.UseVisualStyleBackColor = True
        '
        'cbHighQualityAA
        '
        Me.cbHighQualityAA.AutoSize = True
        Me.cbHighQualityAA.Location = New System.Drawing.Point(18, 91)
        Me.cbHighQualityAA.Name = "cbHighQualityAA"
        Me.cbHighQualityAA.Size = New System.Drawing.Size(140, 17)
        Me.cbHighQualityAA.TabIndex = 3
        Me.cbHighQualityAA.Tag = "\\Options\\Rendering;HighQualityAA"
        Me.cbHighQualityAA.Text = "High Quality AntiAliasing"
        Me.ToolTip1.SetToolTip(Me.cbHighQualityAA, "Ticked enables High Quality Antialiasing")
        Me.cbHighQualityAA.UseVisualStyleBackColor = True
        '
        'cbAllPagesTheSame
        '
        Me.cbAllPagesTheSame.AutoSize = True
        Me.cbAllPagesTheSame.Location = New System.Drawing.Point(18, 25)
        Me.cbAllPagesTheSame.Name = "cbAllPagesTheSame"
        Me.cbAllPagesTheSame.Size = New System.Drawing.Size(118, 17)
        Me.cbAllPagesTheSame.TabIndex = 0
        Me.cbAllPagesTheSame.Tag = "\\Options\\Preferences;AllPagesTheSame"
        Me.cbAllPagesTheSame.Text = "All Pages the Same"
        Me.ToolTip1.SetToolTip(Me.cbAllPagesTheSame, "Ticked enables all Pages the Same")
        Me.cbAllPagesTheSame.UseVisualStyleBackColor = True
        '
        'cbPressureMode
        '
        Me.cbPressureMode.AutoSize = True
        Me.cbPressureMode.Location = New System.Drawing.Point(18, 157)
        Me.cbPressureMode.Name = "cbPressureMode"
        Me.cbPressureMode.Size = New System.Drawing.Size(159, 17)
        Me.cbPressureMode.TabIndex = 6
        Me.cbPressureMode.Tag = "\\Options\\PenSupport;PressureMode"
        Me.cbPressureMode.Text = "Pen Support Pressure Mode"
        Me.ToolTip1.SetToolTip(Me.cbPressureMode, "Ticked enables pressure profiles" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Stokes ")
        Me.cbPressureMode.UseVisualStyleBackColor = True
        '
        'cbHarderToDock
        '
        Me.cbHarderToDock.AutoSize = True
        Me.cbHarderToDock.Location = New System.Drawing.Point(18, 69)
        Me.cbHarderToDock.Name = "cbHarderToDock"
        Me.cbHarderToDock.Size = New System.Drawing.Size(142, 17)
        Me.cbHarderToDock.TabIndex = 2
        Me.cbHarderToDock.Tag = "\\Options\\Galleries;HarderToDock"
        Me.cbHarderToDock.Text = "Galleries Harder to Dock"
        Me.ToolTip1.SetToolTip(Me.cbHarderToDock, "Ticked makes Galleries harder to Dock" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hold down Control Key to Dock Gal" & _
                "leries")
        Me.cbHarderToDock.UseVisualStyleBackColor = True
        '
        'cbLoadCurrentAttributes
        '
        Me.cbLoadCurrentAttributes.AutoSize = True
        Me.cbLoadCurrentAttributes.Location = New System.Drawing.Point(18, 113)
        Me.cbLoadCurrentAttributes.Name = "cbLoadCurrentAttributes"
        Me.cbLoadCurrentAttributes.Size = New System.Drawing.Size(134, 17)
        Me.cbLoadCurrentAttributes.TabIndex = 4
        Me.cbLoadCurrentAttributes.Tag = "\\Options\\Filters;LoadCurrentAttributes"
        Me.cbLoadCurrentAttributes.Text = "Load Current Attributes"
        Me.ToolTip1.SetToolTip(Me.cbLoadCurrentAttributes, "Ticked enables loading and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setting attributes that were" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "c" & _
                "urrent when the file was saved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cbLoadCurrentAttributes.UseVisualStyleBackColor = True
        '
        'cbZoomToFit
        '
        Me.cbZoomToFit.AutoSize = True
        Me.cbZoomToFit.Location = New System.Drawing.Point(18, 267)
        Me.cbZoomToFit.Name = "cbZoomToFit"
        Me.cbZoomToFit.Size = New System.Drawing.Size(123, 17)
        Me.cbZoomToFit.TabIndex = 11
        Me.cbZoomToFit.Tag = "\\Options\\Filters;ZoomToFitOnImport"
        Me.cbZoomToFit.Text = "Zoom to fit on Import"
        Me.ToolTip1.SetToolTip(Me.cbZoomToFit, "Zoom out or in to display full size  Imported image.")
        Me.cbZoomToFit.UseVisualStyleBackColor = True
        '
        'cbMakeBak
        '
        Me.cbMakeBak.AutoSize = True
        Me.cbMakeBak.Location = New System.Drawing.Point(18, 135)
        Me.cbMakeBak.Name = "cbMakeBak"
        Me.cbMakeBak.Size = New System.Drawing.Size(101, 17)
        Me.cbMakeBak.TabIndex = 5
        Me.cbMakeBak.Tag = "\\Options\\Filters;MakeBakFiles"
        Me.cbMakeBak.Text = "Make .bak Files"
        Me.ToolTip1.SetToolTip(Me.cbMakeBak, "Ticked enables creation of .bak files " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during a save")
        Me.cbMakeBak.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(74, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Default Bitmap DPI"
        Me.ToolTip1.SetToolTip(Me.Label7, "Default DPI for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Create Bitmap Copy")
        '
        'cbCreateBitmapDPI
        '
        Me.cbCreateBitmapDPI.AutoCompleteCustomSource.AddRange(New String() {"50", "72", "75", "96", "100", "150", "200", "250", "300", "600", "1200"})
        Me.cbCreateBitmapDPI.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbCreateBitmapDPI.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbCreateBitmapDPI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cbCreateBitmapDPI.FormattingEnabled = True
        Me.cbCreateBitmapDPI.Items.AddRange(New Object() {"50", "72", "75", "96", "100", "150", "200", "250", "300", "600", "1200"})
        Me.cbCreateBitmapDPI.Location = New System.Drawing.Point(9, 15)
        Me.cbCreateBitmapDPI.Name = "cbCreateBitmapDPI"
        Me.cbCreateBitmapDPI.Size = New System.Drawing.Size(60, 21)
        Me.cbCreateBitmapDPI.TabIndex = 22
        Me.cbCreateBitmapDPI.Tag = "\\Options\\Filters;CreateBitmapDPI"
        Me.ToolTip1.SetToolTip(Me.cbCreateBitmapDPI, "Default DPI for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Create Bitmap Copy")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentlyOpenedFiles})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 26)
        '
        'RecentlyOpenedFiles
        '
        Me.RecentlyOpenedFiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RecentlyOpenedFiles.Name = "RecentlyOpenedFiles"
        Me.RecentlyOpenedFiles.Size = New System.Drawing.Size(190, 22)
        Me.RecentlyOpenedFiles.Text = "Recently Opened Files"
        '
        'gbSelectionBlobs
        '
        Me.gbSelectionBlobs.Controls.Add(Me.lblUnselectedBlobs)
        Me.gbSelectionBlobs.Controls.Add(Me.PictureBox1)
        Me.gbSelectionBlobs.Controls.Add(Me.nUnselectedBlobs)
        Me.gbSelectionBlobs.Controls.Add(Me.Label3)
        Me.gbSelectionBlobs.Controls.Add(Me.Label4)
        Me.gbSelectionBlobs.Controls.Add(Me.lblSelectedBlobs)
        Me.gbSelectionBlobs.Controls.Add(Me.nSelectedBlobs)
        Me.gbSelectionBlobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSelectionBlobs.Location = New System.Drawing.Point(3, 6)
        Me.gbSelectionBlobs.Name = "gbSelectionBlobs"
        Me.gbSelectionBlobs.Size = New System.Drawing.Size(211, 144)
        Me.gbSelectionBlobs.TabIndex = 6
        Me.gbSelectionBlobs.TabStop = False
        Me.gbSelectionBlobs.Text = "Selection Blobs"
        '
        'lblUnselectedBlobs
        '
        Me.lblUnselectedBlobs.BackColor = System.Drawing.Color.Black
        Me.lblUnselectedBlobs.Location = New System.Drawing.Point(180, 28)
        Me.lblUnselectedBlobs.Name = "lblUnselectedBlobs"
        Me.lblUnselectedBlobs.Size = New System.Drawing.Size(6, 6)
        Me.lblUnselectedBlobs.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.selected_unselected
        Me.PictureBox1.Location = New System.Drawing.Point(19, 54)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 78)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Shows Shape Editor Tool blobs")
        '
        'nUnselectedBlobs
        '
        Me.nUnselectedBlobs.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nUnselectedBlobs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.nUnselectedBlobs.Location = New System.Drawing.Point(127, 28)
        Me.nUnselectedBlobs.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nUnselectedBlobs.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nUnselectedBlobs.Name = "nUnselectedBlobs"
        Me.nUnselectedBlobs.Size = New System.Drawing.Size(47, 20)
        Me.nUnselectedBlobs.TabIndex = 4
        Me.nUnselectedBlobs.Tag = "\\Options\\Selection Blob Sizes;UnSelected Blobs"
        Me.ToolTip1.SetToolTip(Me.nUnselectedBlobs, "Set the size of unselected blobs")
        Me.nUnselectedBlobs.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(121, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Unselected"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Selected"
        '
        'lblSelectedBlobs
        '
        Me.lblSelectedBlobs.BackColor = System.Drawing.Color.Black
        Me.lblSelectedBlobs.Location = New System.Drawing.Point(65, 30)
        Me.lblSelectedBlobs.Name = "lblSelectedBlobs"
        Me.lblSelectedBlobs.Size = New System.Drawing.Size(6, 6)
        Me.lblSelectedBlobs.TabIndex = 1
        '
        'nSelectedBlobs
        '
        Me.nSelectedBlobs.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nSelectedBlobs.Location = New System.Drawing.Point(7, 29)
        Me.nSelectedBlobs.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nSelectedBlobs.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nSelectedBlobs.Name = "nSelectedBlobs"
        Me.nSelectedBlobs.Size = New System.Drawing.Size(43, 20)
        Me.nSelectedBlobs.TabIndex = 0
        Me.nSelectedBlobs.Tag = "\\Options\\Selection Blob Sizes;Selected Blobs"
        Me.ToolTip1.SetToolTip(Me.nSelectedBlobs, "Set size of Selected Blobs")
        Me.nSelectedBlobs.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'gbMSSelectedBlobs
        '
        Me.gbMSSelectedBlobs.Controls.Add(Me.PictureBox2)
        Me.gbMSSelectedBlobs.Controls.Add(Me.lblMSUnselectedBlobs)
        Me.gbMSSelectedBlobs.Controls.Add(Me.nMSunselectedBlobs)
        Me.gbMSSelectedBlobs.Controls.Add(Me.lblMSselectedBlobs)
        Me.gbMSSelectedBlobs.Controls.Add(Me.nMSselectedBlobs)
        Me.gbMSSelectedBlobs.Controls.Add(Me.Label6)
        Me.gbMSSelectedBlobs.Controls.Add(Me.Label5)
        Me.gbMSSelectedBlobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMSSelectedBlobs.Location = New System.Drawing.Point(3, 164)
        Me.gbMSSelectedBlobs.Name = "gbMSSelectedBlobs"
        Me.gbMSSelectedBlobs.Size = New System.Drawing.Size(211, 151)
        Me.gbMSSelectedBlobs.TabIndex = 7
        Me.gbMSSelectedBlobs.TabStop = False
        Me.gbMSSelectedBlobs.Text = "Multi Stage Selection Blobs"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.multistage
        Me.PictureBox2.Location = New System.Drawing.Point(19, 61)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(161, 80)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Shows Fill Tool blobs")
        '
        'lblMSUnselectedBlobs
        '
        Me.lblMSUnselectedBlobs.BackColor = System.Drawing.Color.Black
        Me.lblMSUnselectedBlobs.Location = New System.Drawing.Point(183, 27)
        Me.lblMSUnselectedBlobs.Name = "lblMSUnselectedBlobs"
        Me.lblMSUnselectedBlobs.Size = New System.Drawing.Size(6, 6)
        Me.lblMSUnselectedBlobs.TabIndex = 9
        '
        'nMSunselectedBlobs
        '
        Me.nMSunselectedBlobs.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nMSunselectedBlobs.Location = New System.Drawing.Point(127, 27)
        Me.nMSunselectedBlobs.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nMSunselectedBlobs.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nMSunselectedBlobs.Name = "nMSunselectedBlobs"
        Me.nMSunselectedBlobs.Size = New System.Drawing.Size(50, 20)
        Me.nMSunselectedBlobs.TabIndex = 8
        Me.nMSunselectedBlobs.Tag = "\\Options\\Selection Blob Sizes;Multi Stage UnSelected Blobs"
        Me.ToolTip1.SetToolTip(Me.nMSunselectedBlobs, "Set the size of unselected blobs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with multiple selected objects.")
        Me.nMSunselectedBlobs.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblMSselectedBlobs
        '
        Me.lblMSselectedBlobs.BackColor = System.Drawing.Color.Black
        Me.lblMSselectedBlobs.Location = New System.Drawing.Point(63, 29)
        Me.lblMSselectedBlobs.Name = "lblMSselectedBlobs"
        Me.lblMSselectedBlobs.Size = New System.Drawing.Size(6, 6)
        Me.lblMSselectedBlobs.TabIndex = 7
        '
        'nMSselectedBlobs
        '
        Me.nMSselectedBlobs.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nMSselectedBlobs.Location = New System.Drawing.Point(7, 28)
        Me.nMSselectedBlobs.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nMSselectedBlobs.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nMSselectedBlobs.Name = "nMSselectedBlobs"
        Me.nMSselectedBlobs.Size = New System.Drawing.Size(43, 20)
        Me.nMSselectedBlobs.TabIndex = 6
        Me.nMSselectedBlobs.Tag = "\\Options\\Selection Blob Sizes;Multi Stage Selected Blobs"
        Me.ToolTip1.SetToolTip(Me.nMSselectedBlobs, "Set the size of Selected blobs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with multiple selected objects." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.nMSselectedBlobs.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(118, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Unselected"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Selected"
        '
        'gbFontList
        '
        Me.gbFontList.Controls.Add(Me.cbSmartQuotes)
        Me.gbFontList.Controls.Add(Me.cbLivePreview)
        Me.gbFontList.Controls.Add(Me.cbInstantPreview)
        Me.gbFontList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFontList.Location = New System.Drawing.Point(221, 196)
        Me.gbFontList.Name = "gbFontList"
        Me.gbFontList.Size = New System.Drawing.Size(200, 97)
        Me.gbFontList.TabIndex = 10
        Me.gbFontList.TabStop = False
        '
        'cbSmartQuotes
        '
        Me.cbSmartQuotes.AutoSize = True
        Me.cbSmartQuotes.Location = New System.Drawing.Point(40, 67)
        Me.cbSmartQuotes.Name = "cbSmartQuotes"
        Me.cbSmartQuotes.Size = New System.Drawing.Size(90, 17)
        Me.cbSmartQuotes.TabIndex = 14
        Me.cbSmartQuotes.Tag = "\\Options\\TextTool;UseSmartQuotes"
        Me.cbSmartQuotes.Text = "Smart Quotes"
        Me.ToolTip1.SetToolTip(Me.cbSmartQuotes, "Use True Quotes in Text")
        Me.cbSmartQuotes.UseVisualStyleBackColor = True
        '
        'cbLivePreview
        '
        Me.cbLivePreview.AutoSize = True
        Me.cbLivePreview.Location = New System.Drawing.Point(40, 43)
        Me.cbLivePreview.Name = "cbLivePreview"
        Me.cbLivePreview.Size = New System.Drawing.Size(87, 17)
        Me.cbLivePreview.TabIndex = 13
        Me.cbLivePreview.Tag = "\\Options\\TextTool;LivePreview"
        Me.cbLivePreview.Text = "Live Preview"
        Me.ToolTip1.SetToolTip(Me.cbLivePreview, "Display ""Live"" preview of font" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in selected text within the docum" & _
                "ent.")
        Me.cbLivePreview.UseVisualStyleBackColor = True
        '
        'cbInstantPreview
        '
        Me.cbInstantPreview.AutoSize = True
        Me.cbInstantPreview.Location = New System.Drawing.Point(40, 19)
        Me.cbInstantPreview.Name = "cbInstantPreview"
        Me.cbInstantPreview.Size = New System.Drawing.Size(99, 17)
        Me.cbInstantPreview.TabIndex = 12
        Me.cbInstantPreview.Tag = "\\Options\\TextTool;InstantPreview"
        Me.cbInstantPreview.Text = "Instant Preview"
        Me.ToolTip1.SetToolTip(Me.cbInstantPreview, "Display Preview with out " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the slight ""hover"" delay.")
        Me.cbInstantPreview.UseVisualStyleBackColor = True
        '
        'cbListTypeIcon
        '
        Me.cbListTypeIcon.AutoSize = True
        Me.cbListTypeIcon.Location = New System.Drawing.Point(40, 19)
        Me.cbListTypeIcon.Name = "cbListTypeIcon"
        Me.cbListTypeIcon.Size = New System.Drawing.Size(104, 17)
        Me.cbListTypeIcon.TabIndex = 11
        Me.cbListTypeIcon.Tag = "\\Options\\TextTool;FontListTypeIcons"
        Me.cbListTypeIcon.Text = "Show Type Icon"
        Me.ToolTip1.SetToolTip(Me.cbListTypeIcon, "Display Icon in Font List" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "indicating the type of font.")
        Me.cbListTypeIcon.UseVisualStyleBackColor = True
        '
        'cbListSubMenus
        '
        Me.cbListSubMenus.AutoSize = True
        Me.cbListSubMenus.Location = New System.Drawing.Point(45, 19)
        Me.cbListSubMenus.Name = "cbListSubMenus"
        Me.cbListSubMenus.Size = New System.Drawing.Size(99, 17)
        Me.cbListSubMenus.TabIndex = 9
        Me.cbListSubMenus.Tag = "\\Options\\TextTool;FontListSubMenus"
        Me.cbListSubMenus.Text = "List Sub Menus"
        Me.ToolTip1.SetToolTip(Me.cbListSubMenus, "Display submenus for Fonts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that support multiple weights" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and styles.")
        Me.cbListSubMenus.UseVisualStyleBackColor = True
        '
        'cbListInFonts
        '
        Me.cbListInFonts.AutoSize = True
        Me.cbListInFonts.Location = New System.Drawing.Point(40, 14)
        Me.cbListInFonts.Name = "cbListInFonts"
        Me.cbListInFonts.Size = New System.Drawing.Size(101, 17)
        Me.cbListInFonts.TabIndex = 8
        Me.cbListInFonts.Tag = "\\Options\\TextTool;FontListInFonts"
        Me.cbListInFonts.Text = "List Using Fonts"
        Me.ToolTip1.SetToolTip(Me.cbListInFonts, "Display the font name using the font itself.")
        Me.cbListInFonts.UseVisualStyleBackColor = True
        '
        'cbListTopSection
        '
        Me.cbListTopSection.AutoSize = True
        Me.cbListTopSection.Location = New System.Drawing.Point(45, 19)
        Me.cbListTopSection.Name = "cbListTopSection"
        Me.cbListTopSection.Size = New System.Drawing.Size(103, 17)
        Me.cbListTopSection.TabIndex = 10
        Me.cbListTopSection.Tag = "\\Options\\TextTool;FontListTopSection"
        Me.cbListTopSection.Text = "List Top Section"
        Me.ToolTip1.SetToolTip(Me.cbListTopSection, "List Fonts used in the current document" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the Top Section of the font li" & _
                "st.")
        Me.cbListTopSection.UseVisualStyleBackColor = True
        '
        'cbListFullNames
        '
        Me.cbListFullNames.AutoSize = True
        Me.cbListFullNames.Location = New System.Drawing.Point(45, 19)
        Me.cbListFullNames.Name = "cbListFullNames"
        Me.cbListFullNames.Size = New System.Drawing.Size(97, 17)
        Me.cbListFullNames.TabIndex = 7
        Me.cbListFullNames.Tag = "\\Options\\TextTool;FontListFullNames"
        Me.cbListFullNames.Text = "List Full Names"
        Me.ToolTip1.SetToolTip(Me.cbListFullNames, "Display Full Font Name in the Font List")
        Me.cbListFullNames.UseVisualStyleBackColor = True
        '
        'nFillBlobHitDetect
        '
        Me.nFillBlobHitDetect.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFillBlobHitDetect.Location = New System.Drawing.Point(7, 27)
        Me.nFillBlobHitDetect.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFillBlobHitDetect.Name = "nFillBlobHitDetect"
        Me.nFillBlobHitDetect.Size = New System.Drawing.Size(43, 20)
        Me.nFillBlobHitDetect.TabIndex = 0
        Me.nFillBlobHitDetect.Tag = "\\Options\\Selection Blob Sizes;Fill Blobs Hit-detect"
        Me.ToolTip1.SetToolTip(Me.nFillBlobHitDetect, "Fill Blobs Hit Detect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "distance in pixels.")
        Me.nFillBlobHitDetect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nFreehandEndHitDetect
        '
        Me.nFreehandEndHitDetect.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFreehandEndHitDetect.Location = New System.Drawing.Point(7, 31)
        Me.nFreehandEndHitDetect.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFreehandEndHitDetect.Name = "nFreehandEndHitDetect"
        Me.nFreehandEndHitDetect.Size = New System.Drawing.Size(50, 20)
        Me.nFreehandEndHitDetect.TabIndex = 0
        Me.nFreehandEndHitDetect.Tag = "\\Options\\Selection Blob Sizes;Freehand end Hit-detect"
        Me.ToolTip1.SetToolTip(Me.nFreehandEndHitDetect, "Freehand and Brush Tool End Hit Detect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "distance in pixels.")
        Me.nFreehandEndHitDetect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupArrow3
        '
        Me.nupArrow3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nupArrow3.Location = New System.Drawing.Point(243, 64)
        Me.nupArrow3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupArrow3.Name = "nupArrow3"
        Me.nupArrow3.Size = New System.Drawing.Size(49, 20)
        Me.nupArrow3.TabIndex = 2
        Me.nupArrow3.Tag = "\\Options\\Displays;ArrowScale3"
        Me.ToolTip1.SetToolTip(Me.nupArrow3, "Arrow Scale 3 value")
        Me.nupArrow3.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'nupArrow2
        '
        Me.nupArrow2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nupArrow2.Location = New System.Drawing.Point(131, 64)
        Me.nupArrow2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupArrow2.Name = "nupArrow2"
        Me.nupArrow2.Size = New System.Drawing.Size(49, 20)
        Me.nupArrow2.TabIndex = 1
        Me.nupArrow2.Tag = "\\Options\\Displays;ArrowScale2"
        Me.ToolTip1.SetToolTip(Me.nupArrow2, "Arrow Scale 2 value")
        Me.nupArrow2.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'nupArrow1
        '
        Me.nupArrow1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nupArrow1.Location = New System.Drawing.Point(25, 64)
        Me.nupArrow1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupArrow1.Name = "nupArrow1"
        Me.nupArrow1.Size = New System.Drawing.Size(49, 20)
        Me.nupArrow1.TabIndex = 0
        Me.nupArrow1.Tag = "\\Options\\Displays;ArrowScale1"
        Me.ToolTip1.SetToolTip(Me.nupArrow1, "Arrow Scale 1 value")
        Me.nupArrow1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nupArrow4
        '
        Me.nupArrow4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nupArrow4.Location = New System.Drawing.Point(348, 64)
        Me.nupArrow4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupArrow4.Name = "nupArrow4"
        Me.nupArrow4.Size = New System.Drawing.Size(49, 20)
        Me.nupArrow4.TabIndex = 39
        Me.nupArrow4.Tag = "\\Options\\Displays;ArrowScale4"
        Me.ToolTip1.SetToolTip(Me.nupArrow4, "Arrow Scale 4 value")
        Me.nupArrow4.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.Color.Silver
        Me.cmdReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.Location = New System.Drawing.Point(12, 452)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(143, 23)
        Me.cmdReset.TabIndex = 13
        Me.cmdReset.Text = "Reset to Defaults"
        Me.ToolTip1.SetToolTip(Me.cmdReset, "Reset values to their" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "initial install defaults")
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'FTPConnectionType
        '
        Me.FTPConnectionType.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FTPConnectionType.FormattingEnabled = True
        Me.FTPConnectionType.Items.AddRange(New Object() {"Passive FTP = 0", "Active FTP = 1", "Auto Detect = 2"})
        Me.FTPConnectionType.Location = New System.Drawing.Point(143, 13)
        Me.FTPConnectionType.Name = "FTPConnectionType"
        Me.FTPConnectionType.Size = New System.Drawing.Size(129, 21)
        Me.FTPConnectionType.TabIndex = 1
        Me.FTPConnectionType.Tag = "\\Options\\Publish;FTPConnectionType"
        Me.ToolTip1.SetToolTip(Me.FTPConnectionType, "Select FTP connection type:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Passive, Active, or Auto Detect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "FTP Connection Type"
        Me.ToolTip1.SetToolTip(Me.Label9, "Select FTP connection type:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Passive, Active, or Auto Detect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "FTP Connection Timeout"
        Me.ToolTip1.SetToolTip(Me.Label10, "Select the number of seconds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a Connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt.")
        '
        'nFTPConnectTimeout
        '
        Me.nFTPConnectTimeout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPConnectTimeout.Location = New System.Drawing.Point(143, 40)
        Me.nFTPConnectTimeout.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nFTPConnectTimeout.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nFTPConnectTimeout.Name = "nFTPConnectTimeout"
        Me.nFTPConnectTimeout.Size = New System.Drawing.Size(37, 20)
        Me.nFTPConnectTimeout.TabIndex = 2
        Me.nFTPConnectTimeout.Tag = "\\Options\\Publish;FTPConnectTimeout"
        Me.ToolTip1.SetToolTip(Me.nFTPConnectTimeout, "Select the number of seconds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a Connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt.")
        Me.nFTPConnectTimeout.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(183, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Seconds"
        Me.ToolTip1.SetToolTip(Me.Label11, "Select the number of seconds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a Connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt.")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "FTP Connection Retries"
        Me.ToolTip1.SetToolTip(Me.Label12, "Number of times to try" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connecting before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "terminating the connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'nFTPConnectRetries
        '
        Me.nFTPConnectRetries.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPConnectRetries.Location = New System.Drawing.Point(143, 64)
        Me.nFTPConnectRetries.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPConnectRetries.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nFTPConnectRetries.Name = "nFTPConnectRetries"
        Me.nFTPConnectRetries.Size = New System.Drawing.Size(37, 20)
        Me.nFTPConnectRetries.TabIndex = 3
        Me.nFTPConnectRetries.Tag = "\\Options\\Publish;FTPConnectRetries"
        Me.ToolTip1.SetToolTip(Me.nFTPConnectRetries, "Number of times to try" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connecting before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "terminating the connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.nFTPConnectRetries.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(183, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Attempts"
        Me.ToolTip1.SetToolTip(Me.Label13, "Number of times to try" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connecting before" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "terminating the connection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "FTP Send Timeout"
        Me.ToolTip1.SetToolTip(Me.Label14, "Number of seconds before a send attempt times out.")
        '
        'nFTPSendTimeout
        '
        Me.nFTPSendTimeout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPSendTimeout.Location = New System.Drawing.Point(143, 88)
        Me.nFTPSendTimeout.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPSendTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFTPSendTimeout.Name = "nFTPSendTimeout"
        Me.nFTPSendTimeout.Size = New System.Drawing.Size(37, 20)
        Me.nFTPSendTimeout.TabIndex = 4
        Me.nFTPSendTimeout.Tag = "\\Options\\Publish;FTPSendTimeout"
        Me.ToolTip1.SetToolTip(Me.nFTPSendTimeout, "Number of seconds before a send attempt times out.")
        Me.nFTPSendTimeout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(183, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Seconds"
        Me.ToolTip1.SetToolTip(Me.Label15, "Number of seconds before a send attempt times out.")
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(6, 116)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(122, 13)
        Me.label23.TabIndex = 5
        Me.label23.Text = "FTP Data Send Timeout"
        Me.ToolTip1.SetToolTip(Me.label23, "Number of seconds to wait before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "timing out a send operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'nFTPDataSendTimeout
        '
        Me.nFTPDataSendTimeout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPDataSendTimeout.Location = New System.Drawing.Point(143, 112)
        Me.nFTPDataSendTimeout.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPDataSendTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFTPDataSendTimeout.Name = "nFTPDataSendTimeout"
        Me.nFTPDataSendTimeout.Size = New System.Drawing.Size(37, 20)
        Me.nFTPDataSendTimeout.TabIndex = 5
        Me.nFTPDataSendTimeout.Tag = "\\Options\\Publish;FTPDataSendTimeout"
        Me.ToolTip1.SetToolTip(Me.nFTPDataSendTimeout, "Number of seconds to wait before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "timing out a send operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.nFTPDataSendTimeout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(183, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Seconds"
        Me.ToolTip1.SetToolTip(Me.Label16, "Number of seconds to wait before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "timing out a send operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 140)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "FTP Put File Retries"
        Me.ToolTip1.SetToolTip(Me.Label17, "Number of times to attempt to send a file.")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(183, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Attempts"
        Me.ToolTip1.SetToolTip(Me.Label18, "Number of times to attempt to send a file.")
        '
        'nFTPPutFileAttempts
        '
        Me.nFTPPutFileAttempts.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPPutFileAttempts.Location = New System.Drawing.Point(143, 136)
        Me.nFTPPutFileAttempts.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPPutFileAttempts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFTPPutFileAttempts.Name = "nFTPPutFileAttempts"
        Me.nFTPPutFileAttempts.Size = New System.Drawing.Size(37, 20)
        Me.nFTPPutFileAttempts.TabIndex = 6
        Me.nFTPPutFileAttempts.Tag = "\\Options\\Publish;FTPPutFileAttempts"
        Me.ToolTip1.SetToolTip(Me.nFTPPutFileAttempts, "Number of times to attempt to send a file.")
        Me.nFTPPutFileAttempts.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(183, 188)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Seconds"
        Me.ToolTip1.SetToolTip(Me.Label19, "Number of secends to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive operation.")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(137, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "FTP Data Receive Timeout"
        Me.ToolTip1.SetToolTip(Me.Label20, "Number of secends to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive operation.")
        '
        'nFTPDataReceiveTimeout
        '
        Me.nFTPDataReceiveTimeout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPDataReceiveTimeout.Location = New System.Drawing.Point(143, 184)
        Me.nFTPDataReceiveTimeout.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPDataReceiveTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFTPDataReceiveTimeout.Name = "nFTPDataReceiveTimeout"
        Me.nFTPDataReceiveTimeout.Size = New System.Drawing.Size(37, 20)
        Me.nFTPDataReceiveTimeout.TabIndex = 8
        Me.nFTPDataReceiveTimeout.Tag = "\\Options\\Publish;FTPDataReceiveTimeout"
        Me.ToolTip1.SetToolTip(Me.nFTPDataReceiveTimeout, "Number of secends to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive operation.")
        Me.nFTPDataReceiveTimeout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FTPReceiveTimeout
        '
        Me.FTPReceiveTimeout.AutoSize = True
        Me.FTPReceiveTimeout.Location = New System.Drawing.Point(6, 164)
        Me.FTPReceiveTimeout.Name = "FTPReceiveTimeout"
        Me.FTPReceiveTimeout.Size = New System.Drawing.Size(111, 13)
        Me.FTPReceiveTimeout.TabIndex = 7
        Me.FTPReceiveTimeout.Text = "FTP Receive Timeout"
        Me.ToolTip1.SetToolTip(Me.FTPReceiveTimeout, "Number of seconds to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'nFTPReceiveTimeout
        '
        Me.nFTPReceiveTimeout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nFTPReceiveTimeout.Location = New System.Drawing.Point(143, 160)
        Me.nFTPReceiveTimeout.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nFTPReceiveTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFTPReceiveTimeout.Name = "nFTPReceiveTimeout"
        Me.nFTPReceiveTimeout.Size = New System.Drawing.Size(37, 20)
        Me.nFTPReceiveTimeout.TabIndex = 7
        Me.nFTPReceiveTimeout.Tag = "\\Options\\Publish;FTPReceiveTimeout"
        Me.ToolTip1.SetToolTip(Me.nFTPReceiveTimeout, "Number of seconds to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.nFTPReceiveTimeout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(183, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Seconds"
        Me.ToolTip1.SetToolTip(Me.Label21, "Number of seconds to wait" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before timing out a receive" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'cbFTPTrace
        '
        Me.cbFTPTrace.AutoSize = True
        Me.cbFTPTrace.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cbFTPTrace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFTPTrace.Location = New System.Drawing.Point(6, 208)
        Me.cbFTPTrace.Name = "cbFTPTrace"
        Me.cbFTPTrace.Size = New System.Drawing.Size(129, 17)
        Me.cbFTPTrace.TabIndex = 9
        Me.cbFTPTrace.Tag = "\\Options\\Publish;FTPTrace"
        Me.cbFTPTrace.Text = "FTP Trace Enable"
        Me.ToolTip1.SetToolTip(Me.cbFTPTrace, "Enable extra debugging info" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to be output during FTP." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FTP verbose mode.")
        Me.cbFTPTrace.UseVisualStyleBackColor = True
        '
        'cbResizeToPixelSize
        '
        Me.cbResizeToPixelSize.AutoSize = True
        Me.cbResizeToPixelSize.Location = New System.Drawing.Point(7, 21)
        Me.cbResizeToPixelSize.Name = "cbResizeToPixelSize"
        Me.cbResizeToPixelSize.Size = New System.Drawing.Size(118, 17)
        Me.cbResizeToPixelSize.TabIndex = 0
        Me.cbResizeToPixelSize.Tag = "\\Options\\Filters;ResizeToPixelSize"
        Me.cbResizeToPixelSize.Text = "Resize to Pixel Size"
        Me.ToolTip1.SetToolTip(Me.cbResizeToPixelSize, "Enable or Disable resizing of imported images." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cbResizeToPixelSize.UseVisualStyleBackColor = True
        '
        'cboMaxImportPixelSize
        '
        Me.cboMaxImportPixelSize.AutoCompleteCustomSource.AddRange(New String() {"100", "200", "300", "400", "500", "600", "800", "1024", "1280", "1440"})
        Me.cboMaxImportPixelSize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboMaxImportPixelSize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMaxImportPixelSize.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cboMaxImportPixelSize.FormattingEnabled = True
        Me.cboMaxImportPixelSize.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "800", "1024", "1280", "1440"})
        Me.cboMaxImportPixelSize.Location = New System.Drawing.Point(153, 19)
        Me.cboMaxImportPixelSize.Name = "cboMaxImportPixelSize"
        Me.cboMaxImportPixelSize.Size = New System.Drawing.Size(68, 21)
        Me.cboMaxImportPixelSize.TabIndex = 1
        Me.cboMaxImportPixelSize.Tag = "\\Options\\Filters;MaxImportPixelSize"
        Me.ToolTip1.SetToolTip(Me.cboMaxImportPixelSize, "Max Import Pixel Size")
        '
        'cbFreehandPtrCrosshair
        '
        Me.cbFreehandPtrCrosshair.AutoSize = True
        Me.cbFreehandPtrCrosshair.Location = New System.Drawing.Point(277, 332)
        Me.cbFreehandPtrCrosshair.Name = "cbFreehandPtrCrosshair"
        Me.cbFreehandPtrCrosshair.Size = New System.Drawing.Size(102, 17)
        Me.cbFreehandPtrCrosshair.TabIndex = 13
        Me.cbFreehandPtrCrosshair.Text = "Crosshair Cursor"
        Me.ToolTip1.SetToolTip(Me.cbFreehandPtrCrosshair, "Use Crosshair cursor for Freehand Tool")
        Me.cbFreehandPtrCrosshair.UseVisualStyleBackColor = True
        '
        'lblAutoJoinDelay
        '
        Me.lblAutoJoinDelay.AutoSize = True
        Me.lblAutoJoinDelay.Location = New System.Drawing.Point(185, 334)
        Me.lblAutoJoinDelay.Name = "lblAutoJoinDelay"
        Me.lblAutoJoinDelay.Size = New System.Drawing.Size(81, 13)
        Me.lblAutoJoinDelay.TabIndex = 12
        Me.lblAutoJoinDelay.Text = "Auto Join Delay"
        Me.ToolTip1.SetToolTip(Me.lblAutoJoinDelay, "Auto Join Delay" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Number of milliseconds " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to delay auto joining of lines.")
        '
        'cbAutoDeselectFreehand
        '
        Me.cbAutoDeselectFreehand.AutoSize = True
        Me.cbAutoDeselectFreehand.Location = New System.Drawing.Point(17, 334)
        Me.cbAutoDeselectFreehand.Name = "cbAutoDeselectFreehand"
        Me.cbAutoDeselectFreehand.Size = New System.Drawing.Size(93, 17)
        Me.cbAutoDeselectFreehand.TabIndex = 10
        Me.cbAutoDeselectFreehand.Text = "Auto Deselect"
        Me.ToolTip1.SetToolTip(Me.cbAutoDeselectFreehand, "Auto Deselect Freehand Tool lines")
        Me.cbAutoDeselectFreehand.UseVisualStyleBackColor = True
        '
        'pbArrow4
        '
        Me.pbArrow4.BackColor = System.Drawing.Color.White
        Me.pbArrow4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbArrow4.Location = New System.Drawing.Point(322, 14)
        Me.pbArrow4.Name = "pbArrow4"
        Me.pbArrow4.Size = New System.Drawing.Size(100, 50)
        Me.pbArrow4.TabIndex = 36
        Me.pbArrow4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbArrow4, "Approximation of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrow Size using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scale 4 value")
        '
        'pbArrow3
        '
        Me.pbArrow3.BackColor = System.Drawing.Color.White
        Me.pbArrow3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbArrow3.Location = New System.Drawing.Point(217, 14)
        Me.pbArrow3.Name = "pbArrow3"
        Me.pbArrow3.Size = New System.Drawing.Size(100, 50)
        Me.pbArrow3.TabIndex = 35
        Me.pbArrow3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbArrow3, "Approximation of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrow Size using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scale 3 value")
        '
        'pbArrow2
        '
        Me.pbArrow2.BackColor = System.Drawing.Color.White
        Me.pbArrow2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbArrow2.Location = New System.Drawing.Point(111, 14)
        Me.pbArrow2.Name = "pbArrow2"
        Me.pbArrow2.Size = New System.Drawing.Size(100, 50)
        Me.pbArrow2.TabIndex = 34
        Me.pbArrow2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbArrow2, "Approximation of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrow Size using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scale 2 value")
        '
        'pbArrow1
        '
        Me.pbArrow1.BackColor = System.Drawing.Color.White
        Me.pbArrow1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbArrow1.Location = New System.Drawing.Point(5, 14)
        Me.pbArrow1.Name = "pbArrow1"
        Me.pbArrow1.Size = New System.Drawing.Size(100, 50)
        Me.pbArrow1.TabIndex = 33
        Me.pbArrow1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbArrow1, "Approximation of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrow Size using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scale 1 value")
        '
        'MyVersion
        '
        Me.MyVersion.AutoSize = True
        Me.MyVersion.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyVersion.Location = New System.Drawing.Point(594, 460)
        Me.MyVersion.Name = "MyVersion"
        Me.MyVersion.Size = New System.Drawing.Size(45, 15)
        Me.MyVersion.TabIndex = 22
        Me.MyVersion.Text = "{0}.{1:00}"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Black", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(495, 449)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 31)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "ZalraNor"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem2, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(674, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File_Load, Me.File_Save, Me.File_Separator1, Me.File_Print, Me.File_Print_Preview, Me.ToolStripSeparator3, Me.File_Exit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'File_Load
        '
        Me.File_Load.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File_Load_Settings})
        Me.File_Load.Name = "File_Load"
        Me.File_Load.Size = New System.Drawing.Size(145, 22)
        Me.File_Load.Text = "&Load"
        '
        'File_Load_Settings
        '
        Me.File_Load_Settings.Name = "File_Load_Settings"
        Me.File_Load_Settings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.File_Load_Settings.Size = New System.Drawing.Size(156, 22)
        Me.File_Load_Settings.Text = "Settings"
        '
        'File_Save
        '
        Me.File_Save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File_Save_Settings})
        Me.File_Save.Name = "File_Save"
        Me.File_Save.Size = New System.Drawing.Size(145, 22)
        Me.File_Save.Text = "&Save"
        '
        'File_Save_Settings
        '
        Me.File_Save_Settings.Name = "File_Save_Settings"
        Me.File_Save_Settings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.File_Save_Settings.Size = New System.Drawing.Size(156, 22)
        Me.File_Save_Settings.Text = "Set&tings"
        '
        'File_Separator1
        '
        Me.File_Separator1.Name = "File_Separator1"
        Me.File_Separator1.Size = New System.Drawing.Size(142, 6)
        '
        'File_Print
        '
        Me.File_Print.Name = "File_Print"
        Me.File_Print.Size = New System.Drawing.Size(145, 22)
        Me.File_Print.Text = "&Print"
        '
        'File_Print_Preview
        '
        Me.File_Print_Preview.Name = "File_Print_Preview"
        Me.File_Print_Preview.Size = New System.Drawing.Size(145, 22)
        Me.File_Print_Preview.Text = "Print_Pre&view"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(142, 6)
        '
        'File_Exit
        '
        Me.File_Exit.Name = "File_Exit"
        Me.File_Exit.Size = New System.Drawing.Size(145, 22)
        Me.File_Exit.Text = "E&xit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentlyOpenedFilesToolStripMenuItem, Me.DesignClipArtGalleryToolStripMenuItem, Me.FillsGalleryToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(48, 20)
        Me.ToolStripMenuItem2.Text = "&Tools"
        '
        'RecentlyOpenedFilesToolStripMenuItem
        '
        Me.RecentlyOpenedFilesToolStripMenuItem.Name = "RecentlyOpenedFilesToolStripMenuItem"
        Me.RecentlyOpenedFilesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RecentlyOpenedFilesToolStripMenuItem.Text = "Recently Opened Files"
        '
        'DesignClipArtGalleryToolStripMenuItem
        '
        Me.DesignClipArtGalleryToolStripMenuItem.Name = "DesignClipArtGalleryToolStripMenuItem"
        Me.DesignClipArtGalleryToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DesignClipArtGalleryToolStripMenuItem.Text = "Design/ClipArt Gallery"
        '
        'FillsGalleryToolStripMenuItem
        '
        Me.FillsGalleryToolStripMenuItem.Name = "FillsGalleryToolStripMenuItem"
        Me.FillsGalleryToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.FillsGalleryToolStripMenuItem.Text = "Fills Gallery"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Help_About})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'Help_About
        '
        Me.Help_About.Name = "Help_About"
        Me.Help_About.Size = New System.Drawing.Size(107, 22)
        Me.Help_About.Text = "&About"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripSeparator1, Me.SaveToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1, Me.ToolbarsToolStripMenuItem1})
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.OpenToolStripMenuItem.Text = "&Load"
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.SettingsToolStripMenuItem1.Text = "Setti&ngs"
        '
        'ToolbarsToolStripMenuItem1
        '
        Me.ToolbarsToolStripMenuItem1.Enabled = False
        Me.ToolbarsToolStripMenuItem1.Name = "ToolbarsToolStripMenuItem1"
        Me.ToolbarsToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ToolbarsToolStripMenuItem1.Text = "Toolbars"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(97, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ToolbarsToolStripMenuItem})
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SettingsToolStripMenuItem.Text = "Settin&gs"
        '
        'ToolbarsToolStripMenuItem
        '
        Me.ToolbarsToolStripMenuItem.Enabled = False
        Me.ToolbarsToolStripMenuItem.Name = "ToolbarsToolStripMenuItem"
        Me.ToolbarsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ToolbarsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ToolbarsToolStripMenuItem.Text = "Toolbars"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(97, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintListToolStripMenuItem, Me.PrintPreviewListToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem1.Text = "List of Tweaks"
        '
        'PrintListToolStripMenuItem
        '
        Me.PrintListToolStripMenuItem.Name = "PrintListToolStripMenuItem"
        Me.PrintListToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PrintListToolStripMenuItem.Text = "Print List"
        '
        'PrintPreviewListToolStripMenuItem
        '
        Me.PrintPreviewListToolStripMenuItem.Name = "PrintPreviewListToolStripMenuItem"
        Me.PrintPreviewListToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PrintPreviewListToolStripMenuItem.Text = "Print Preview List"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'gbFillBlobHitDetect
        '
        Me.gbFillBlobHitDetect.Controls.Add(Me.Label27)
        Me.gbFillBlobHitDetect.Controls.Add(Me.nFillBlobHitDetect)
        Me.gbFillBlobHitDetect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFillBlobHitDetect.Location = New System.Drawing.Point(247, 6)
        Me.gbFillBlobHitDetect.Name = "gbFillBlobHitDetect"
        Me.gbFillBlobHitDetect.Size = New System.Drawing.Size(179, 144)
        Me.gbFillBlobHitDetect.TabIndex = 8
        Me.gbFillBlobHitDetect.TabStop = False
        Me.gbFillBlobHitDetect.Text = "Fill Blobs"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(56, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Hit Detect"
        '
        'gbFreehandEndHitDetect
        '
        Me.gbFreehandEndHitDetect.Controls.Add(Me.Label37)
        Me.gbFreehandEndHitDetect.Controls.Add(Me.nFreehandEndHitDetect)
        Me.gbFreehandEndHitDetect.Location = New System.Drawing.Point(247, 164)
        Me.gbFreehandEndHitDetect.Name = "gbFreehandEndHitDetect"
        Me.gbFreehandEndHitDetect.Size = New System.Drawing.Size(179, 151)
        Me.gbFreehandEndHitDetect.TabIndex = 9
        Me.gbFreehandEndHitDetect.TabStop = False
        Me.gbFreehandEndHitDetect.Text = "Freehand Tool"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(66, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 13)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "End Hit Detect"
        '
        'nAutoJoinDelay
        '
        Me.nAutoJoinDelay.Location = New System.Drawing.Point(134, 332)
        Me.nAutoJoinDelay.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nAutoJoinDelay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nAutoJoinDelay.Name = "nAutoJoinDelay"
        Me.nAutoJoinDelay.Size = New System.Drawing.Size(46, 20)
        Me.nAutoJoinDelay.TabIndex = 11
        Me.nAutoJoinDelay.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cbCreateBitmapDPI)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(211, 45)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Create Bitmap Copy"
        '
        'gbArrows
        '
        Me.gbArrows.Controls.Add(Me.nupArrow4)
        Me.gbArrows.Controls.Add(Me.nupArrow2)
        Me.gbArrows.Controls.Add(Me.nupArrow1)
        Me.gbArrows.Controls.Add(Me.pbArrow4)
        Me.gbArrows.Controls.Add(Me.pbArrow3)
        Me.gbArrows.Controls.Add(Me.pbArrow2)
        Me.gbArrows.Controls.Add(Me.pbArrow1)
        Me.gbArrows.Controls.Add(Me.nupArrow3)
        Me.gbArrows.Location = New System.Drawing.Point(6, 6)
        Me.gbArrows.Name = "gbArrows"
        Me.gbArrows.Size = New System.Drawing.Size(427, 91)
        Me.gbArrows.TabIndex = 12
        Me.gbArrows.TabStop = False
        Me.gbArrows.Text = "Arrow Scale Values"
        '
        'gbFTP
        '
        Me.gbFTP.Controls.Add(Me.LinkLabel1)
        Me.gbFTP.Controls.Add(Me.Label22)
        Me.gbFTP.Controls.Add(Me.cbFTPTrace)
        Me.gbFTP.Controls.Add(Me.Label21)
        Me.gbFTP.Controls.Add(Me.nFTPReceiveTimeout)
        Me.gbFTP.Controls.Add(Me.FTPReceiveTimeout)
        Me.gbFTP.Controls.Add(Me.nFTPDataReceiveTimeout)
        Me.gbFTP.Controls.Add(Me.Label20)
        Me.gbFTP.Controls.Add(Me.Label19)
        Me.gbFTP.Controls.Add(Me.nFTPPutFileAttempts)
        Me.gbFTP.Controls.Add(Me.Label18)
        Me.gbFTP.Controls.Add(Me.Label17)
        Me.gbFTP.Controls.Add(Me.Label16)
        Me.gbFTP.Controls.Add(Me.nFTPDataSendTimeout)
        Me.gbFTP.Controls.Add(Me.label23)
        Me.gbFTP.Controls.Add(Me.Label15)
        Me.gbFTP.Controls.Add(Me.nFTPSendTimeout)
        Me.gbFTP.Controls.Add(Me.Label14)
        Me.gbFTP.Controls.Add(Me.Label13)
        Me.gbFTP.Controls.Add(Me.nFTPConnectRetries)
        Me.gbFTP.Controls.Add(Me.Label12)
        Me.gbFTP.Controls.Add(Me.Label11)
        Me.gbFTP.Controls.Add(Me.nFTPConnectTimeout)
        Me.gbFTP.Controls.Add(Me.Label10)
        Me.gbFTP.Controls.Add(Me.Label9)
        Me.gbFTP.Controls.Add(Me.FTPConnectionType)
        Me.gbFTP.Location = New System.Drawing.Point(6, 6)
        Me.gbFTP.Name = "gbFTP"
        Me.gbFTP.Size = New System.Drawing.Size(280, 277)
        Me.gbFTP.TabIndex = 24
        Me.gbFTP.TabStop = False
        Me.gbFTP.Text = "FTP Options"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 256)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(113, 13)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Download DebugView"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 226)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(232, 32)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "NOTE: DebugView is needed to view and save the FTP Trace data."
        '
        'gbImportPixelSize
        '
        Me.gbImportPixelSize.Controls.Add(Me.Label25)
        Me.gbImportPixelSize.Controls.Add(Me.cboMaxImportPixelSize)
        Me.gbImportPixelSize.Controls.Add(Me.cbResizeToPixelSize)
        Me.gbImportPixelSize.Location = New System.Drawing.Point(6, 69)
        Me.gbImportPixelSize.Name = "gbImportPixelSize"
        Me.gbImportPixelSize.Size = New System.Drawing.Size(280, 48)
        Me.gbImportPixelSize.TabIndex = 25
        Me.gbImportPixelSize.TabStop = False
        Me.gbImportPixelSize.Text = "Max Import Pixel Size"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(227, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Pixels"
        '
        'TabControl2
        '
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl2.Controls.Add(Me.tabGeneral)
        Me.TabControl2.Controls.Add(Me.tabBlobs)
        Me.TabControl2.Controls.Add(Me.tabText)
        Me.TabControl2.Controls.Add(Me.tabBitmap)
        Me.TabControl2.Controls.Add(Me.tabArrowScale)
        Me.TabControl2.Controls.Add(Me.tabFTP)
        Me.TabControl2.Controls.Add(Me.tabAbout)
        Me.TabControl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl2.Location = New System.Drawing.Point(5, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(440, 405)
        Me.TabControl2.TabIndex = 0
        '
        'tabGeneral
        '
        Me.tabGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.tabGeneral.Controls.Add(Me.GroupBox1)
        Me.tabGeneral.Controls.Add(Me.gbVersion)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 25)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(432, 376)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'tabBlobs
        '
        Me.tabBlobs.BackColor = System.Drawing.SystemColors.Control
        Me.tabBlobs.Controls.Add(Me.PictureBox12)
        Me.tabBlobs.Controls.Add(Me.PictureBox5)
        Me.tabBlobs.Controls.Add(Me.PictureBox4)
        Me.tabBlobs.Controls.Add(Me.gbSelectionBlobs)
        Me.tabBlobs.Controls.Add(Me.cbAutoDeselectFreehand)
        Me.tabBlobs.Controls.Add(Me.gbMSSelectedBlobs)
        Me.tabBlobs.Controls.Add(Me.nAutoJoinDelay)
        Me.tabBlobs.Controls.Add(Me.lblAutoJoinDelay)
        Me.tabBlobs.Controls.Add(Me.cbFreehandPtrCrosshair)
        Me.tabBlobs.Controls.Add(Me.gbFillBlobHitDetect)
        Me.tabBlobs.Controls.Add(Me.gbFreehandEndHitDetect)
        Me.tabBlobs.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabBlobs.Location = New System.Drawing.Point(4, 25)
        Me.tabBlobs.Name = "tabBlobs"
        Me.tabBlobs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBlobs.Size = New System.Drawing.Size(432, 376)
        Me.tabBlobs.TabIndex = 1
        Me.tabBlobs.Text = "Blobs"
        Me.tabBlobs.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox12.Location = New System.Drawing.Point(355, 349)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 26
        Me.PictureBox12.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.freehand_blobs
        Me.PictureBox5.Location = New System.Drawing.Point(255, 229)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(154, 72)
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.fill_blobs
        Me.PictureBox4.Location = New System.Drawing.Point(256, 62)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(151, 73)
        Me.PictureBox4.TabIndex = 10
        Me.PictureBox4.TabStop = False
        '
        'tabText
        '
        Me.tabText.BackColor = System.Drawing.SystemColors.Control
        Me.tabText.Controls.Add(Me.PictureBox13)
        Me.tabText.Controls.Add(Me.GroupBox7)
        Me.tabText.Controls.Add(Me.GroupBox6)
        Me.tabText.Controls.Add(Me.GroupBox5)
        Me.tabText.Controls.Add(Me.GroupBox4)
        Me.tabText.Controls.Add(Me.GroupBox3)
        Me.tabText.Controls.Add(Me.Label38)
        Me.tabText.Controls.Add(Me.gbFontList)
        Me.tabText.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabText.Location = New System.Drawing.Point(4, 25)
        Me.tabText.Name = "tabText"
        Me.tabText.Padding = New System.Windows.Forms.Padding(3)
        Me.tabText.Size = New System.Drawing.Size(432, 376)
        Me.tabText.TabIndex = 2
        Me.tabText.Text = "Text"
        Me.tabText.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox13.Location = New System.Drawing.Point(355, 349)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 27
        Me.PictureBox13.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PictureBox10)
        Me.GroupBox7.Controls.Add(Me.cbListInFonts)
        Me.GroupBox7.Location = New System.Drawing.Point(221, 97)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(200, 78)
        Me.GroupBox7.TabIndex = 16
        Me.GroupBox7.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.text_usefonts1
        Me.PictureBox10.Location = New System.Drawing.Point(40, 37)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(87, 34)
        Me.PictureBox10.TabIndex = 9
        Me.PictureBox10.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PictureBox9)
        Me.GroupBox6.Controls.Add(Me.cbListTypeIcon)
        Me.GroupBox6.Location = New System.Drawing.Point(221, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 74)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.text_typeicon1
        Me.PictureBox9.Location = New System.Drawing.Point(40, 42)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(39, 18)
        Me.PictureBox9.TabIndex = 12
        Me.PictureBox9.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PictureBox8)
        Me.GroupBox5.Controls.Add(Me.cbListSubMenus)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 257)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.submenus
        Me.PictureBox8.Location = New System.Drawing.Point(45, 35)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(49, 71)
        Me.PictureBox8.TabIndex = 10
        Me.PictureBox8.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PictureBox7)
        Me.GroupBox4.Controls.Add(Me.cbListTopSection)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 139)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 114)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.topsection
        Me.PictureBox7.Location = New System.Drawing.Point(45, 42)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(135, 58)
        Me.PictureBox7.TabIndex = 11
        Me.PictureBox7.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox6)
        Me.GroupBox3.Controls.Add(Me.cbListFullNames)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 117)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.text_fullnames1
        Me.PictureBox6.Location = New System.Drawing.Point(45, 42)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(122, 67)
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 13)
        Me.Label38.TabIndex = 11
        Me.Label38.Text = "Text Tool Options"
        '
        'tabBitmap
        '
        Me.tabBitmap.BackColor = System.Drawing.SystemColors.Control
        Me.tabBitmap.Controls.Add(Me.PictureBox14)
        Me.tabBitmap.Controls.Add(Me.GroupBox8)
        Me.tabBitmap.Controls.Add(Me.GroupBox2)
        Me.tabBitmap.Controls.Add(Me.gbImportPixelSize)
        Me.tabBitmap.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabBitmap.Location = New System.Drawing.Point(4, 25)
        Me.tabBitmap.Name = "tabBitmap"
        Me.tabBitmap.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBitmap.Size = New System.Drawing.Size(432, 376)
        Me.tabBitmap.TabIndex = 3
        Me.tabBitmap.Text = "Bitmap"
        Me.tabBitmap.UseVisualStyleBackColor = True
        '
        'PictureBox14
        '
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox14.Location = New System.Drawing.Point(355, 349)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 28
        Me.PictureBox14.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.nExportJPEGCompression)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 136)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(134, 45)
        Me.GroupBox8.TabIndex = 26
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "JPG Export Quality"
        '
        'nExportJPEGCompression
        '
        Me.nExportJPEGCompression.Location = New System.Drawing.Point(9, 19)
        Me.nExportJPEGCompression.Name = "nExportJPEGCompression"
        Me.nExportJPEGCompression.Size = New System.Drawing.Size(44, 20)
        Me.nExportJPEGCompression.TabIndex = 0
        '
        'tabArrowScale
        '
        Me.tabArrowScale.BackColor = System.Drawing.SystemColors.Control
        Me.tabArrowScale.Controls.Add(Me.PictureBox15)
        Me.tabArrowScale.Controls.Add(Me.PictureBox3)
        Me.tabArrowScale.Controls.Add(Me.gbArrows)
        Me.tabArrowScale.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabArrowScale.Location = New System.Drawing.Point(4, 25)
        Me.tabArrowScale.Name = "tabArrowScale"
        Me.tabArrowScale.Padding = New System.Windows.Forms.Padding(3)
        Me.tabArrowScale.Size = New System.Drawing.Size(432, 376)
        Me.tabArrowScale.TabIndex = 4
        Me.tabArrowScale.Text = "Arrow Scale"
        Me.tabArrowScale.UseVisualStyleBackColor = True
        '
        'PictureBox15
        '
        Me.PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox15.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox15.Location = New System.Drawing.Point(355, 349)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 29
        Me.PictureBox15.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.arrow_heads
        Me.PictureBox3.Location = New System.Drawing.Point(57, 103)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(309, 131)
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        '
        'tabFTP
        '
        Me.tabFTP.BackColor = System.Drawing.SystemColors.Control
        Me.tabFTP.Controls.Add(Me.PictureBox16)
        Me.tabFTP.Controls.Add(Me.gbFTP)
        Me.tabFTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabFTP.Location = New System.Drawing.Point(4, 25)
        Me.tabFTP.Name = "tabFTP"
        Me.tabFTP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFTP.Size = New System.Drawing.Size(432, 376)
        Me.tabFTP.TabIndex = 5
        Me.tabFTP.Text = "FTP"
        Me.tabFTP.UseVisualStyleBackColor = True
        '
        'PictureBox16
        '
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Image = My.Resources.Resources.btn_donate_SM
        Me.PictureBox16.Location = New System.Drawing.Point(355, 349)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(74, 21)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 30
        Me.PictureBox16.TabStop = False
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.PictureBox17)
        Me.tabAbout.Controls.Add(Me.Label36)
        Me.tabAbout.Controls.Add(Me.LinkLabel3)
        Me.tabAbout.Controls.Add(Me.Label35)
        Me.tabAbout.Controls.Add(Me.Label34)
        Me.tabAbout.Controls.Add(Me.Panel2)
        Me.tabAbout.Controls.Add(Me.LinkLabel2)
        Me.tabAbout.Controls.Add(Me.Label33)
        Me.tabAbout.Controls.Add(Me.Label32)
        Me.tabAbout.Controls.Add(Me.Label24)
        Me.tabAbout.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabAbout.Location = New System.Drawing.Point(4, 25)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAbout.Size = New System.Drawing.Size(432, 376)
        Me.tabAbout.TabIndex = 6
        Me.tabAbout.Text = "About"
        Me.tabAbout.UseVisualStyleBackColor = True
        '
        'PictureBox17
        '
        Me.PictureBox17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox17.Image = My.Resources.Resources.btn_donateCC_LG
        Me.PictureBox17.Location = New System.Drawing.Point(301, 315)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(122, 47)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 43
        Me.PictureBox17.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 232)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(217, 39)
        Me.Label36.TabIndex = 42
        Me.Label36.Text = "John Carter and Alex Morgan thank everyone" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "who have encouraged the continued" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "developement of ZalraNor."
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(6, 198)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(145, 13)
        Me.LinkLabel3.TabIndex = 41
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "http://www.talkgraphics.com"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(225, 130)
        Me.Label35.TabIndex = 40
        Me.Label35.Text = resources.GetString("Label35.Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 53)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(169, 15)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Information and Disclaimer"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Location = New System.Drawing.Point(265, 67)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(161, 144)
        Me.Panel2.TabIndex = 38
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(116, 32)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "guys"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(22, 13)
        Me.Label29.TabIndex = 32
        Me.Label29.Text = "the"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(31, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 13)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "pathfinder and quillpen"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(5, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(154, 80)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "Xara  Web Designer, X, X¹," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Xtreme, and Xtreme Pro Registry Tweaks" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pro" & _
            "gram Code: John Carter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UI Design: Alex Morgan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(35, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(83, 28)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "ZalraNor"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(188, 31)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(108, 13)
        Me.LinkLabel2.TabIndex = 37
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "http://www.xara.com"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(323, 26)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "Xara is a trademark of Xara Group Ltd. For copies of Xara software," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "please contact" & _
            " Xara Group Ltd or visit"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(123, 15)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Acknowledgements"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 308)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(227, 54)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "If you find ZalraNor useful and would like to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "support continued development." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pleas" & _
            "e consider making a donation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "through PayPal by clicking the Donate Button."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl2)
        Me.Panel1.Location = New System.Drawing.Point(223, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(449, 424)
        Me.Panel1.TabIndex = 28
        '
        'TreeView1
        '
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(9, 29)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowLines = False
        Me.TreeView1.ShowPlusMinus = False
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(214, 396)
        Me.TreeView1.TabIndex = 30
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.SaveFileDialog1.Title = "ZalraNor Save Settings"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "txt"
        Me.OpenFileDialog1.FileName = "*.txt"
        Me.OpenFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.OpenFileDialog1.Title = "ZalraNor Load Settings"
        '
        'cbLaunchSelected
        '
        Me.cbLaunchSelected.AutoSize = True
        Me.cbLaunchSelected.Location = New System.Drawing.Point(182, 458)
        Me.cbLaunchSelected.Name = "cbLaunchSelected"
        Me.cbLaunchSelected.Size = New System.Drawing.Size(197, 17)
        Me.cbLaunchSelected.TabIndex = 31
        Me.cbLaunchSelected.Text = "Launch Selected Application on Exit"
        Me.cbLaunchSelected.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(385, 452)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 32
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'ZalraNor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 483)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cbLaunchSelected)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MyVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZalraNor"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalraNor 1.4"
        Me.gbVersion.ResumeLayout(False)
        Me.gbVersion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nMaskTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.gbSelectionBlobs.ResumeLayout(False)
        Me.gbSelectionBlobs.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nUnselectedBlobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSelectedBlobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMSSelectedBlobs.ResumeLayout(False)
        Me.gbMSSelectedBlobs.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nMSunselectedBlobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nMSselectedBlobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFontList.ResumeLayout(False)
        Me.gbFontList.PerformLayout()
        CType(Me.nFillBlobHitDetect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFreehandEndHitDetect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupArrow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupArrow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupArrow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupArrow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPConnectTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPConnectRetries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPSendTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPDataSendTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPPutFileAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPDataReceiveTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFTPReceiveTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbArrow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbArrow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbArrow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbArrow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gbFillBlobHitDetect.ResumeLayout(False)
        Me.gbFillBlobHitDetect.PerformLayout()
        Me.gbFreehandEndHitDetect.ResumeLayout(False)
        Me.gbFreehandEndHitDetect.PerformLayout()
        CType(Me.nAutoJoinDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbArrows.ResumeLayout(False)
        Me.gbFTP.ResumeLayout(False)
        Me.gbFTP.PerformLayout()
        Me.gbImportPixelSize.ResumeLayout(False)
        Me.gbImportPixelSize.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabBlobs.ResumeLayout(False)
        Me.tabBlobs.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabText.ResumeLayout(False)
        Me.tabText.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBitmap.ResumeLayout(False)
        Me.tabBitmap.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.nExportJPEGCompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArrowScale.ResumeLayout(False)
        Me.tabArrowScale.PerformLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFTP.ResumeLayout(False)
        Me.tabFTP.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAbout.ResumeLayout(False)
        Me.tabAbout.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
