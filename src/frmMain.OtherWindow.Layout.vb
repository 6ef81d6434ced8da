Imports System.IO
Imports Westwind.Utilities

Imports NorthernApex
Imports NorthernApex.RFID
Imports NorthernApex.RFID.EPCglobal

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lnkUnregistered = New System.Windows.Forms.LinkLabel
        Me.trunkRegisteredToggle = New System.Windows.Forms.TabPage
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.trunkRegisteredTabs = New System.Windows.Forms.TabControl
        Me.trunkRegistered = New System.Windows.Forms.TabPage
        Me.trunkUnregisteredTabs = New System.Windows.Forms.TabControl
        Me.trunkUnregistered = New System.Windows.Forms.TabPage
        Me.lnkViewLog = New System.Windows.Forms.LinkLabel
        Me.lnkSettings = New System.Windows.Forms.LinkLabel
        Me.lblReleaseVersion = New System.Windows.Forms.LinkLabel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel6 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel7 = New System.Windows.Forms.StatusBarPanel
        Me.Sb = New System.Windows.Forms.StatusStrip
        Me.mainPanel1 = New System.Windows.Forms.StatusStrip
        Me.mainPanel2 = New System.Windows.Forms.StatusStrip
        Me.mtxt_Bib = New System.Windows.Forms.MaskedTextBox
        Me.lblBib = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ExcelSplash = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.progRFIDErase = New System.Windows.Forms.ProgressBar
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnRFIDErase = New System.Windows.Forms.Button
        Me.btnRFIDCustom = New System.Windows.Forms.Button
        Me.progTagSearch = New System.Windows.Forms.ProgressBar
        Me.progErrorList = New System.Windows.Forms.ProgressBar
        Me.lblPrintStatus = New System.Windows.Forms.Label
        Me.dgErrorList = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblCellPWM = New System.Windows.Forms.Label
        Me.mtxt_Transponder = New System.Windows.Forms.MaskedTextBox
        Me.dgRFID = New System.Windows.Forms.DataGridView
        Me.Col1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Col2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRFIDEraseOK = New System.Windows.Forms.DataGridViewImageColumn
        Me.Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblLooseTransponder = New System.Windows.Forms.Label
        Me.lblRFID = New System.Windows.Forms.Label
        Me.lblBibList = New System.Windows.Forms.Label
        Me.lblPrint1 = New System.Windows.Forms.Label
        Me.lblReceipt = New System.Windows.Forms.Label
        Me.dgExcel = New System.Windows.Forms.DataGridView
        Me.colBib = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTransponder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblLooseBib = New System.Windows.Forms.Label
        Me.lblStatus1 = New System.Windows.Forms.Label
        Me.lblExcel = New System.Windows.Forms.Label
        Me.lblECounter = New System.Windows.Forms.Label
        Me.lblBCounter = New System.Windows.Forms.Label
        Me.lblCCounter = New System.Windows.Forms.Label
        Me.lblLooseNumber = New System.Windows.Forms.Label
        Me.progExcel = New System.Windows.Forms.ProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblHardReset = New System.Windows.Forms.Label
        Me.txtLanguage = New System.Windows.Forms.ComboBox
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewSession = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeperator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSubmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLoadSession = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveSession = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRecent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.BibToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBibManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMassBibEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBibPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcelReport = New System.Windows.Forms.ToolStripMenuItem
        Me.RFIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRFIDManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReportSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.GenerateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLossReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReportBugs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuForceRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShowConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFeatureShowcase = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuVisitSite = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCheckWebUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAboutSoftware = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.lstViewNOK = New System.Windows.Forms.ListView
        Me.colMainTag = New System.Windows.Forms.ColumnHeader
        Me.colBib_ = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.lstUnregistered = New System.Windows.Forms.ListView
        Me.colUnregistered_Tag = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.colSource = New System.Windows.Forms.ColumnHeader
        Me.lblErrorReadCount = New System.Windows.Forms.Label
        Me.lblUnregisteredCount = New System.Windows.Forms.Label
        Me.StatusToolStrip = New System.Windows.Forms.StatusStrip
        Me.StatusMessagesButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.sbcGauge = New System.Windows.Forms.ToolStripProgressBar
        Me.sblblNote = New System.Windows.Forms.ToolStripStatusLabel
        Me.sbPrinterStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.sblblAccess = New System.Windows.Forms.ToolStripStatusLabel
        Me.sblblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.sblblCheckTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.sblblProcessStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.HeaderToolStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.sbcInterface = New System.Windows.Forms.ToolStripDropDownButton
        Me.tbrReadMode = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuReadModeFixed = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReadModeLimited = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReadModeMobile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsUSB = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuNA3seriesCECapable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNA3seriesBlockPrinterCapable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNA3seriesStandard = New System.Windows.Forms.ToolStripMenuItem
        Me.SubNA3series = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNA2series = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMyBarcodePrinters = New System.Windows.Forms.ToolStripMenuItem
        Me.tsDefaultPrinterSep = New System.Windows.Forms.ToolStripSeparator
        Me.tsbStartMenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.TsbtnStartNewSession = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TsbtnLoadSession = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnSaveSession = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TsbtnExit = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnBibManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnMassBibEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnBibPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnExcelReport = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnRFIDManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnReportSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnReportGeneration = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnLossReporting = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnReportBugs = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbEnableConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tstForceUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.TsbtnShowConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.tstSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tstHelpFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tstFeatureShowcase = New System.Windows.Forms.ToolStripMenuItem
        Me.tstSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tstVisitWebsite = New System.Windows.Forms.ToolStripMenuItem
        Me.tstSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tstCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.tstAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.trunkRegisteredToggle.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ExcelSplash.SuspendLayout()
        CType(Me.dgErrorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgRFID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.StatusToolStrip.SuspendLayout()
        Me.HeaderToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel1.Icon = CType(resources.GetObject("StatusBarPanel1.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel1.ToolTipText = "Security Tag"
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel2.Icon = CType(resources.GetObject("StatusBarPanel2.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel2.ToolTipText = "RFID and Barcode Information"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Size = New System.Drawing.Size(1092, 749)
        Me.SplitContainer1.SplitterDistance = 606
        Me.SplitContainer1.TabIndex = 7
        '
        'lnkUnregistered
        '
        Me.lnkUnregistered.ActiveLinkColor = System.Drawing.Color.Black
        Me.lnkUnregistered.AutoSize = True
        Me.lnkUnregistered.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUnregistered.LinkColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lnkUnregistered.Location = New System.Drawing.Point(7, 13)
        Me.lnkUnregistered.Name = "lnkUnregistered"
        Me.lnkUnregistered.Size = New System.Drawing.Size(111, 13)
        Me.lnkUnregistered.TabIndex = 1
        Me.lnkUnregistered.TabStop = True
        Me.lnkUnregistered.Text = "Unregistered Tags"
        '
        'trunkRegisteredToggle
        '
        Me.trunkRegisteredToggle.Controls.Add(Me.SplitContainer2)
        Me.trunkRegisteredToggle.Location = New System.Drawing.Point(4, 22)
        Me.trunkRegisteredToggle.Name = "trunkRegisteredToggle"
        Me.trunkRegisteredToggle.Padding = New System.Windows.Forms.Padding(3)
        Me.trunkRegisteredToggle.Size = New System.Drawing.Size(360, 184)
        Me.trunkRegisteredToggle.TabIndex = 1
        Me.trunkRegisteredToggle.Text = "Registered"
        Me.trunkRegisteredToggle.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.trunkRegisteredTabs)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.trunkUnregisteredTabs)
        Me.SplitContainer2.Size = New System.Drawing.Size(354, 178)
        Me.SplitContainer2.SplitterDistance = 245
        Me.SplitContainer2.TabIndex = 0
        '
        'trunkRegisteredTabs
        '
        Me.trunkRegisteredTabs.Controls.Add(Me.trunkRegistered)
        Me.trunkRegisteredTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trunkRegisteredTabs.Name = "trunkRegisteredTabs"
        '
        'trunkUnregisteredTabs
        '
        Me.trunkUnregisteredTabs.Controls.Add(Me.trunkUnregistered)
        Me.trunkUnregisteredTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trunkUnregisteredTabs.Name = "trunkUnregisteredTabs"
        '
        'trunkRegistered
        '
        Me.trunkRegistered.Location = New System.Drawing.Point(4, 22)
        Me.trunkRegistered.Name = "trunkRegistered"
        Me.trunkRegistered.Padding = New System.Windows.Forms.Padding(3)
        Me.trunkRegistered.Size = New System.Drawing.Size(237, 152)
        Me.trunkRegistered.TabIndex = 0
        Me.trunkRegistered.Text = "Bibs"
        Me.trunkRegistered.UseVisualStyleBackColor = True
        '
        'trunkUnregistered
        '
        Me.trunkUnregistered.Location = New System.Drawing.Point(4, 22)
        Me.trunkUnregistered.Name = "trunkUnregistered"
        Me.trunkUnregistered.Padding = New System.Windows.Forms.Padding(3)
        Me.trunkUnregistered.Size = New System.Drawing.Size(99, 160)
        Me.trunkUnregistered.TabIndex = 0
        Me.trunkUnregistered.Text = "Looses"
        Me.trunkUnregistered.UseVisualStyleBackColor = True
        '
        'lnkViewLog
        '
        Me.lnkViewLog.ActiveLinkColor = System.Drawing.Color.Black
        Me.lnkViewLog.AutoSize = True
        Me.lnkViewLog.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkViewLog.LinkColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lnkViewLog.Location = New System.Drawing.Point(259, 3)
        Me.lnkViewLog.Name = "lnkViewLog"
        Me.lnkViewLog.Size = New System.Drawing.Size(101, 15)
        Me.lnkViewLog.TabIndex = 3
        Me.lnkViewLog.TabStop = True
        Me.lnkViewLog.Text = "View Activity Log"
        '
        'lnkSettings
        '
        Me.lnkSettings.ActiveLinkColor = System.Drawing.Color.Black
        Me.lnkSettings.AutoSize = True
        Me.lnkSettings.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSettings.LinkColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lnkSettings.Location = New System.Drawing.Point(150, 2)
        Me.lnkSettings.Name = "lnkSettings"
        Me.lnkSettings.Size = New System.Drawing.Size(103, 16)
        Me.lnkSettings.TabIndex = 2
        Me.lnkSettings.TabStop = True
        Me.lnkSettings.Text = "Session Settings"
        '
        'lblReleaseVersion
        '
        Me.lblReleaseVersion.ActiveLinkColor = System.Drawing.Color.Black
        Me.lblReleaseVersion.AutoSize = True
        Me.lblReleaseVersion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseVersion.LinkColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lblReleaseVersion.Location = New System.Drawing.Point(964, 2)
        Me.lblReleaseVersion.Name = "lblReleaseVersion"
        Me.lblReleaseVersion.Size = New System.Drawing.Size(58, 17)
        Me.lblReleaseVersion.TabIndex = 7
        Me.lblReleaseVersion.TabStop = True
        Me.lblReleaseVersion.Text = "Release"
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel4.Icon = CType(resources.GetObject("StatusBarPanel4.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel4.ToolTipText = "Printer"
        '
        'StatusBarPanel5
        '
        Me.StatusBarPanel5.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel5.Icon = CType(resources.GetObject("StatusBarPanel5.Icon"), System.Drawing.Icon)
        '
        'StatusBarPanel6
        '
        Me.StatusBarPanel6.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel6.Width = 300
        '
        'StatusBarPanel7
        '
        Me.StatusBarPanel7.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel7.Width = 500
        '
        'Sb
        '
        Me.Sb.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Sb.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Sb.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Sb.Location = New System.Drawing.Point(0, 771)
        Me.Sb.Name = "Sb"
        Me.Sb.Size = New System.Drawing.Size(1092, 7)
        Me.Sb.SizingGrip = False
        Me.Sb.TabIndex = 5
        Me.Sb.Text = "StatusStrip1"
        '
        'mainPanel1
        '
        Me.mainPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.mainPanel1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.mainPanel1.Location = New System.Drawing.Point(0, 0)
        Me.mainPanel1.Name = "mainPanel1"
        Me.mainPanel1.Size = New System.Drawing.Size(25, 568)
        Me.mainPanel1.SizingGrip = False
        Me.mainPanel1.TabIndex = 1
        Me.mainPanel1.Text = "StatusStrip1"
        '
        'mainPanel2
        '
        Me.mainPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.mainPanel2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.mainPanel2.Location = New System.Drawing.Point(0, 0)
        Me.mainPanel2.Name = "mainPanel2"
        Me.mainPanel2.Size = New System.Drawing.Size(388, 25)
        Me.mainPanel2.SizingGrip = False
        Me.mainPanel2.TabIndex = 2
        Me.mainPanel2.Text = "StatusStrip1"
        '
        'mtxt_Bib
        '
        Me.mtxt_Bib.BackColor = System.Drawing.Color.Lavender
        Me.mtxt_Bib.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt_Bib.Location = New System.Drawing.Point(72, 75)
        Me.mtxt_Bib.Name = "mtxt_Bib"
        Me.mtxt_Bib.Size = New System.Drawing.Size(175, 13)
        Me.mtxt_Bib.TabIndex = 1
        '
        'lblBib
        '
        Me.lblBib.Location = New System.Drawing.Point(7, 75)
        Me.lblBib.Name = "lblBib"
        Me.lblBib.Size = New System.Drawing.Size(59, 13)
        Me.lblBib.TabIndex = 0
        Me.lblBib.Text = "Bib #"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.Location = New System.Drawing.Point(72, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(72, 2)
        Me.Panel1.TabIndex = 62
        '
        'ExcelSplash
        '
        Me.ExcelSplash.Controls.Add(Me.Label11)
        Me.ExcelSplash.Controls.Add(Me.progRFIDErase)
        Me.ExcelSplash.Controls.Add(Me.Label20)
        Me.ExcelSplash.Controls.Add(Me.btnRFIDErase)
        Me.ExcelSplash.Controls.Add(Me.btnRFIDCustom)
        Me.ExcelSplash.Controls.Add(Me.progTagSearch)
        Me.ExcelSplash.Controls.Add(Me.progErrorList)
        Me.ExcelSplash.Controls.Add(Me.lblPrintStatus)
        Me.ExcelSplash.Controls.Add(Me.dgErrorList)
        Me.ExcelSplash.Controls.Add(Me.lblCellPWM)
        Me.ExcelSplash.Controls.Add(Me.mtxt_Transponder)
        Me.ExcelSplash.Controls.Add(Me.dgRFID)
        Me.ExcelSplash.Controls.Add(Me.lblLooseTransponder)
        Me.ExcelSplash.Controls.Add(Me.lblRFID)
        Me.ExcelSplash.Controls.Add(Me.lblBibList)
        Me.ExcelSplash.Controls.Add(Me.lblPrint1)
        Me.ExcelSplash.Controls.Add(Me.lblReceipt)
        Me.ExcelSplash.Controls.Add(Me.dgExcel)
        Me.ExcelSplash.Controls.Add(Me.lblLooseBib)
        Me.ExcelSplash.Controls.Add(Me.lblStatus1)
        Me.ExcelSplash.Controls.Add(Me.lblExcel)
        Me.ExcelSplash.Controls.Add(Me.lblECounter)
        Me.ExcelSplash.Controls.Add(Me.lblBCounter)
        Me.ExcelSplash.Controls.Add(Me.lblCCounter)
        Me.ExcelSplash.Controls.Add(Me.lblLooseNumber)
        Me.ExcelSplash.Controls.Add(Me.progExcel)
        Me.ExcelSplash.Location = New System.Drawing.Point(0, 0)
        Me.ExcelSplash.Name = "ExcelSplash"
        Me.ExcelSplash.Size = New System.Drawing.Size(364, 568)
        Me.ExcelSplash.TabIndex = 34
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(244, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 12)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "View Errors"
        '
        'progRFIDErase
        '
        Me.progRFIDErase.Location = New System.Drawing.Point(72, 184)
        Me.progRFIDErase.Name = "progRFIDErase"
        Me.progRFIDErase.Size = New System.Drawing.Size(76, 16)
        Me.progRFIDErase.TabIndex = 71
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(46, 184)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 70
        Me.Label20.Text = "Out:"
        '
        'btnRFIDErase
        '
        Me.btnRFIDErase.Location = New System.Drawing.Point(6, 156)
        Me.btnRFIDErase.Name = "btnRFIDErase"
        Me.btnRFIDErase.Size = New System.Drawing.Size(62, 24)
        Me.btnRFIDErase.TabIndex = 68
        Me.btnRFIDErase.Text = "Erase"
        Me.btnRFIDErase.UseVisualStyleBackColor = True
        '
        'btnRFIDCustom
        '
        Me.btnRFIDCustom.Location = New System.Drawing.Point(6, 126)
        Me.btnRFIDCustom.Name = "btnRFIDCustom"
        Me.btnRFIDCustom.Size = New System.Drawing.Size(62, 24)
        Me.btnRFIDCustom.TabIndex = 67
        Me.btnRFIDCustom.Text = "Write"
        Me.btnRFIDCustom.UseVisualStyleBackColor = True
        '
        'progTagSearch
        '
        Me.progTagSearch.Location = New System.Drawing.Point(251, 367)
        Me.progTagSearch.Name = "progTagSearch"
        Me.progTagSearch.Size = New System.Drawing.Size(51, 16)
        Me.progTagSearch.TabIndex = 50
        '
        'progErrorList
        '
        Me.progErrorList.Location = New System.Drawing.Point(251, 151)
        Me.progErrorList.Name = "progErrorList"
        Me.progErrorList.Size = New System.Drawing.Size(51, 16)
        Me.progErrorList.Step = 1
        Me.progErrorList.TabIndex = 49
        '
        'lblPrintStatus
        '
        Me.lblPrintStatus.AutoSize = True
        Me.lblPrintStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lblPrintStatus.ForeColor = System.Drawing.Color.Red
        Me.lblPrintStatus.Location = New System.Drawing.Point(70, 518)
        Me.lblPrintStatus.Name = "lblPrintStatus"
        Me.lblPrintStatus.Size = New System.Drawing.Size(73, 11)
        Me.lblPrintStatus.TabIndex = 9
        Me.lblPrintStatus.Text = "FAILED"
        '
        'dgErrorList
        '
        Me.dgErrorList.AllowUserToAddRows = False
        Me.dgErrorList.AllowUserToDeleteRows = False
        Me.dgErrorList.AllowUserToResizeRows = False
        Me.dgErrorList.BackgroundColor = System.Drawing.Color.White
        Me.dgErrorList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgErrorList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Single
        Me.dgErrorList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgErrorList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgErrorList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgErrorList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgErrorList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgErrorList.Location = New System.Drawing.Point(251, 169)
        Me.dgErrorList.MultiSelect = False
        Me.dgErrorList.Name = "dgErrorList"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgErrorList.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgErrorList.RowHeadersVisible = False
        Me.dgErrorList.RowHeadersWidth = 30
        Me.dgErrorList.RowTemplate.Height = 17
        Me.dgErrorList.RowTemplate.ReadOnly = True
        Me.dgErrorList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgErrorList.ShowCellErrors = False
        Me.dgErrorList.ShowEditingIcon = False
        Me.dgErrorList.ShowRowErrors = False
        Me.dgErrorList.Size = New System.Drawing.Size(104, 184)
        Me.dgErrorList.TabIndex = 46
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bib"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 3
        '
        'lblCellPWM
        '
        Me.lblCellPWM.Location = New System.Drawing.Point(9, 84)
        Me.lblCellPWM.Name = "lblCellPWM"
        Me.lblCellPWM.Size = New System.Drawing.Size(59, 13)
        Me.lblCellPWM.TabIndex = 45
        Me.lblCellPWM.Text = "Write RFID"
        '
        'mtxt_Transponder
        '
        Me.mtxt_Transponder.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.mtxt_Transponder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt_Transponder.Location = New System.Drawing.Point(72, 100)
        Me.mtxt_Transponder.Name = "mtxt_Transponder"
        Me.mtxt_Transponder.Size = New System.Drawing.Size(100, 13)
        Me.mtxt_Transponder.TabIndex = 64
        '
        'dgRFID
        '
        Me.dgRFID.AllowUserToAddRows = False
        Me.dgRFID.AllowUserToDeleteRows = False
        Me.dgRFID.AllowUserToResizeRows = False
        Me.dgRFID.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgRFID.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgRFID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRFID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col1, Me.Col2, Me.Col3, Me.colRFIDEraseOK, Me.Col4})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgRFID.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgRFID.Location = New System.Drawing.Point(72, 117)
        Me.dgRFID.MultiSelect = False
        Me.dgRFID.Name = "dgRFID"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgRFID.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgRFID.RowHeadersVisible = False
        Me.dgRFID.RowHeadersWidth = 30
        Me.dgRFID.RowTemplate.Height = 17
        Me.dgRFID.RowTemplate.ReadOnly = True
        Me.dgRFID.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRFID.ShowCellErrors = False
        Me.dgRFID.ShowEditingIcon = False
        Me.dgRFID.ShowRowErrors = False
        Me.dgRFID.Size = New System.Drawing.Size(174, 63)
        Me.dgRFID.TabIndex = 47
        '
        'Col1
        '
        Me.Col1.HeaderText = ""
        Me.Col1.Name = "Col1"
        Me.Col1.Width = 15
        '
        'Col2
        '
        Me.Col2.HeaderText = "Order"
        Me.Col2.Name = "Col2"
        Me.Col2.Visible = False
        Me.Col2.Width = 15
        '
        'Col3
        '
        Me.Col3.HeaderText = "Transponder"
        Me.Col3.Name = "Col3"
        Me.Col3.Width = 90
        '
        'colRFIDEraseOK
        '
        Me.colRFIDEraseOK.HeaderText = ""
        Me.colRFIDEraseOK.Name = "colRFIDEraseOK"
        Me.colRFIDEraseOK.Width = 15
        '
        'Col4
        '
        Me.Col4.HeaderText = "Column1"
        Me.Col4.Name = "Col4"
        Me.Col4.ReadOnly = True
        Me.Col4.Visible = False
        Me.Col4.Width = 3
        '
        'lblLooseTransponder
        '
        Me.lblLooseTransponder.Location = New System.Drawing.Point(16, 100)
        Me.lblLooseTransponder.Name = "lblLooseTransponder"
        Me.lblLooseTransponder.Size = New System.Drawing.Size(52, 12)
        Me.lblLooseTransponder.TabIndex = 65
        Me.lblLooseTransponder.Text = "Tx#:"
        '
        'lblRFID
        '
        Me.lblRFID.AutoSize = True
        Me.lblRFID.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFID.Location = New System.Drawing.Point(6, 5)
        Me.lblRFID.Name = "lblRFID"
        Me.lblRFID.Size = New System.Drawing.Size(44, 12)
        Me.lblRFID.TabIndex = 62
        Me.lblRFID.Text = "Trunk"
        '
        'lblBibList
        '
        Me.lblBibList.AutoSize = True
        Me.lblBibList.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBibList.Location = New System.Drawing.Point(77, 550)
        Me.lblBibList.Name = "lblBibList"
        Me.lblBibList.Size = New System.Drawing.Size(45, 12)
        Me.lblBibList.TabIndex = 30
        Me.lblBibList.Text = "BibList"
        Me.lblBibList.UseMnemonic = False
        '
        'lblPrint1
        '
        Me.lblPrint1.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrint1.Location = New System.Drawing.Point(14, 518)
        Me.lblPrint1.Name = "lblPrint1"
        Me.lblPrint1.Size = New System.Drawing.Size(50, 12)
        Me.lblPrint1.TabIndex = 29
        Me.lblPrint1.Text = "Print Bib #"
        '
        'lblReceipt
        '
        Me.lblReceipt.AutoSize = True
        Me.lblReceipt.Font = New System.Drawing.Font("Segoe UI Semibold", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lblReceipt.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblReceipt.Location = New System.Drawing.Point(70, 531)
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Size = New System.Drawing.Size(77, 11)
        Me.lblReceipt.TabIndex = 11
        Me.lblReceipt.Text = "COMPLETE"
        '
        'dgExcel
        '
        Me.dgExcel.AllowUserToAddRows = False
        Me.dgExcel.AllowUserToDeleteRows = False
        Me.dgExcel.AllowUserToResizeRows = False
        Me.dgExcel.BackgroundColor = System.Drawing.Color.White
        Me.dgExcel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgExcel.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Single
        Me.dgExcel.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgExcel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgExcel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBib, Me.colTransponder})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgExcel.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgExcel.Location = New System.Drawing.Point(7, 218)
        Me.dgExcel.MultiSelect = False
        Me.dgExcel.Name = "dgExcel"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgExcel.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgExcel.RowHeadersVisible = False
        Me.dgExcel.RowHeadersWidth = 30
        Me.dgExcel.RowTemplate.Height = 17
        Me.dgExcel.RowTemplate.ReadOnly = True
        Me.dgExcel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgExcel.ShowCellErrors = False
        Me.dgExcel.ShowEditingIcon = False
        Me.dgExcel.ShowRowErrors = False
        Me.dgExcel.Size = New System.Drawing.Size(234, 284)
        Me.dgExcel.TabIndex = 48
        '
        'colBib
        '
        Me.colBib.HeaderText = "Bib"
        Me.colBib.Name = "colBib"
        Me.colBib.Width = 75
        '
        'colTransponder
        '
        Me.colTransponder.HeaderText = "Transponder"
        Me.colTransponder.Name = "colTransponder"
        Me.colTransponder.Width = 135
        '
        'lblLooseBib
        '
        Me.lblLooseBib.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLooseBib.Location = New System.Drawing.Point(283, 510)
        Me.lblLooseBib.Name = "lblLooseBib"
        Me.lblLooseBib.Size = New System.Drawing.Size(67, 12)
        Me.lblLooseBib.TabIndex = 38
        Me.lblLooseBib.Text = "Found Bibs"
        Me.lblLooseBib.UseMnemonic = False
        '
        'lblStatus1
        '
        Me.lblStatus1.AutoSize = True
        Me.lblStatus1.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus1.Location = New System.Drawing.Point(85, 5)
        Me.lblStatus1.Name = "lblStatus1"
        Me.lblStatus1.Size = New System.Drawing.Size(42, 12)
        Me.lblStatus1.TabIndex = 33
        Me.lblStatus1.Text = "Status"
        '
        'lblExcel
        '
        Me.lblExcel.AutoSize = True
        Me.lblExcel.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcel.Location = New System.Drawing.Point(9, 206)
        Me.lblExcel.Name = "lblExcel"
        Me.lblExcel.Size = New System.Drawing.Size(54, 12)
        Me.lblExcel.TabIndex = 41
        Me.lblExcel.Text = "Bib Queue"
        '
        'lblECounter
        '
        Me.lblECounter.AutoSize = True
        Me.lblECounter.Location = New System.Drawing.Point(7, 225)
        Me.lblECounter.Name = "lblECounter"
        Me.lblECounter.Size = New System.Drawing.Size(0, 13)
        Me.lblECounter.TabIndex = 52
        '
        'lblBCounter
        '
        Me.lblBCounter.AllowDrop = True
        Me.lblBCounter.AutoSize = True
        Me.lblBCounter.Location = New System.Drawing.Point(7, 85)
        Me.lblBCounter.Name = "lblBCounter"
        Me.lblBCounter.Size = New System.Drawing.Size(0, 13)
        Me.lblBCounter.TabIndex = 54
        '
        'lblCCounter
        '
        Me.lblCCounter.AllowDrop = True
        Me.lblCCounter.AutoSize = True
        Me.lblCCounter.Location = New System.Drawing.Point(253, 189)
        Me.lblCCounter.Name = "lblCCounter"
        Me.lblCCounter.Size = New System.Drawing.Size(0, 13)
        Me.lblCCounter.TabIndex = 55
        '
        'lblLooseNumber
        '
        Me.lblLooseNumber.AutoSize = True
        Me.lblLooseNumber.Location = New System.Drawing.Point(285, 523)
        Me.lblLooseNumber.Name = "lblLooseNumber"
        Me.lblLooseNumber.Size = New System.Drawing.Size(0, 13)
        Me.lblLooseNumber.TabIndex = 58
        '
        'progExcel
        '
        Me.progExcel.Location = New System.Drawing.Point(7, 191)
        Me.progExcel.Name = "progExcel"
        Me.progExcel.RightToLeftLayout = True
        Me.progExcel.Size = New System.Drawing.Size(51, 16)
        Me.progExcel.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progExcel.TabIndex = 31
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblHardReset)
        Me.Panel2.Controls.Add(Me.txtLanguage)
        Me.Panel2.Controls.Add(Me.mnuMain)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1092, 31)
        Me.Panel2.TabIndex = 1
        '
        'lblHardReset
        '
        Me.lblHardReset.AutoSize = True
        Me.lblHardReset.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHardReset.Location = New System.Drawing.Point(315, 30)
        Me.lblHardReset.Name = "lblHardReset"
        Me.lblHardReset.Size = New System.Drawing.Size(64, 17)
        Me.lblHardReset.TabIndex = 73
        Me.lblHardReset.TabStop = True
        Me.lblHardReset.Text = "Hard Reset"
        Me.lblHardReset.Visible = False
        '
        'txtLanguage
        '
        Me.txtLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtLanguage.Items.AddRange(New Object() {"EN", "DE", "FR"})
        Me.txtLanguage.Location = New System.Drawing.Point(1002, 26)
        Me.txtLanguage.Name = "txtLanguage"
        Me.txtLanguage.Size = New System.Drawing.Size(73, 21)
        Me.txtLanguage.TabIndex = 72
        '
        'mnuMain
        '
        Me.mnuMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.BibToolStripMenuItem, Me.RFIDToolStripMenuItem, Me.ReportToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1092, 28)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewSession, Me.mnuSeperator1, Me.mnuFileSubmenu, Me.mnuSeparator1, Me.mnuRecent, Me.mnuSeparator2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 24)
        Me.mnuFile.Text = "File"
        '
        'mnuNewSession
        '
        Me.mnuNewSession.Image = Global.Tag_Initializer.My.Resources.Resources.new_32
        Me.mnuNewSession.Name = "mnuNewSession"
        Me.mnuNewSession.Size = New System.Drawing.Size(180, 22)
        Me.mnuNewSession.Text = "New Session"
        '
        'mnuSeperator1
        '
        Me.mnuSeperator1.Name = "mnuSeperator1"
        Me.mnuSeperator1.Size = New System.Drawing.Size(177, 6)
        '
        'mnuFileSubmenu
        '
        Me.mnuFileSubmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadSession, Me.mnuSaveSession})
        Me.mnuFileSubmenu.Image = Global.Tag_Initializer.My.Resources.Resources.Save
        Me.mnuFileSubmenu.Name = "mnuFileSubmenu"
        Me.mnuFileSubmenu.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileSubmenu.Text = "Save/Load Session"
        '
        'mnuLoadSession
        '
        Me.mnuLoadSession.Image = Global.Tag_Initializer.My.Resources.Resources.MenuOpen_32
        Me.mnuLoadSession.Name = "mnuLoadSession"
        Me.mnuLoadSession.Size = New System.Drawing.Size(126, 22)
        Me.mnuLoadSession.Text = "Load"
        '
        'mnuSaveSession
        '
        Me.mnuSaveSession.Image = Global.Tag_Initializer.My.Resources.Resources.MenuSave_32
        Me.mnuSaveSession.Name = "mnuSaveSession"
        Me.mnuSaveSession.Size = New System.Drawing.Size(126, 22)
        Me.mnuSaveSession.Text = "Save"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'mnuRecent
        '
        Me.mnuRecent.Image = Global.Tag_Initializer.My.Resources.Resources.Framework_32
        Me.mnuRecent.Name = "mnuRecent"
        Me.mnuRecent.Size = New System.Drawing.Size(180, 22)
        Me.mnuRecent.Text = "Recent"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Image = Global.Tag_Initializer.My.Resources.Resources.MenuClose_32
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(180, 22)
        Me.mnuExit.Text = "Exit"
        '
        'BibToolStripMenuItem
        '
        Me.BibToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBibManagement, Me.mnuMassBibEdit, Me.mnuBibPrint, Me.mnuExcelReport})
        Me.BibToolStripMenuItem.Name = "BibToolStripMenuItem"
        Me.BibToolStripMenuItem.Size = New System.Drawing.Size(35, 24)
        Me.BibToolStripMenuItem.Text = "Bib"
        '
        'mnuBibManagement
        '
        Me.mnuBibManagement.Image = Global.Tag_Initializer.My.Resources.Resources.bibmanagement_32
        Me.mnuBibManagement.Name = "mnuBibManagement"
        Me.mnuBibManagement.Size = New System.Drawing.Size(159, 22)
        Me.mnuBibManagement.Text = "Bib Management"
        '
        'mnuMassBibEdit
        '
        Me.mnuMassBibEdit.Image = Global.Tag_Initializer.My.Resources.Resources.spreadsheet_32
        Me.mnuMassBibEdit.Name = "mnuMassBibEdit"
        Me.mnuMassBibEdit.Size = New System.Drawing.Size(159, 22)
        Me.mnuMassBibEdit.Text = "Mass Bib Edit"
        '
        'mnuBibPrint
        '
        Me.mnuBibPrint.Image = Global.Tag_Initializer.My.Resources.Resources.print_32
        Me.mnuBibPrint.Name = "mnuBibPrint"
        Me.mnuBibPrint.Size = New System.Drawing.Size(159, 22)
        Me.mnuBibPrint.Text = "Bib Print"
        '
        'mnuExcelReport
        '
        Me.mnuExcelReport.Image = Global.Tag_Initializer.My.Resources.Resources.excel_large_x16
        Me.mnuExcelReport.Name = "mnuExcelReport"
        Me.mnuExcelReport.Size = New System.Drawing.Size(159, 22)
        Me.mnuExcelReport.Text = "Excel Report"
        '
        'RFIDToolStripMenuItem
        '
        Me.RFIDToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRFIDManagement})
        Me.RFIDToolStripMenuItem.Name = "RFIDToolStripMenuItem"
        Me.RFIDToolStripMenuItem.Size = New System.Drawing.Size(47, 24)
        Me.RFIDToolStripMenuItem.Text = "RFID"
        '
        'mnuRFIDManagement
        '
        Me.mnuRFIDManagement.Image = Global.Tag_Initializer.My.Resources.Resources.RFID_manage_32
        Me.mnuRFIDManagement.Name = "mnuRFIDManagement"
        Me.mnuRFIDManagement.Size = New System.Drawing.Size(146, 22)
        Me.mnuRFIDManagement.Text = "RFID Management"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportSettings, Me.GenerateToolStripMenuItem, Me.ToolStripMenuItem1, Me.mnuLossReport, Me.mnuReportBugs, Me.ToolStripMenuItem2, Me.mnuForceRefresh, Me.mnuShowConsole})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(58, 24)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'mnuReportSettings
        '
        Me.mnuReportSettings.Image = Global.Tag_Initializer.My.Resources.Resources.report_settings_32
        Me.mnuReportSettings.Name = "mnuReportSettings"
        Me.mnuReportSettings.Size = New System.Drawing.Size(136, 22)
        Me.mnuReportSettings.Text = "Settings"
        '
        'GenerateToolStripMenuItem
        '
        Me.GenerateToolStripMenuItem.Image = Global.Tag_Initializer.My.Resources.Resources.report_generation_32
        Me.GenerateToolStripMenuItem.Name = "GenerateToolStripMenuItem"
        Me.GenerateToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.GenerateToolStripMenuItem.Text = "Generate"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        'mnuLossReport
        '
        Me.mnuLossReport.Image = Global.Tag_Initializer.My.Resources.Resources.loss_report_shield_32
        Me.mnuLossReport.Name = "mnuLossReport"
        Me.mnuLossReport.Size = New System.Drawing.Size(136, 22)
        Me.mnuLossReport.Text = "Loss Report"
        '
        'mnuReportBugs
        '
        Me.mnuReportBugs.Image = Global.Tag_Initializer.My.Resources.Resources.report_bugs_16
        Me.mnuReportBugs.Name = "mnuReportBugs"
        Me.mnuReportBugs.Size = New System.Drawing.Size(136, 22)
        Me.mnuReportBugs.Text = "Report Bugs"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 6)
        '
        'mnuForceRefresh
        '
        Me.mnuForceRefresh.Image = Global.Tag_Initializer.My.Resources.Resources.ForceRefresh_32
        Me.mnuForceRefresh.Name = "mnuForceRefresh"
        Me.mnuForceRefresh.Size = New System.Drawing.Size(136, 22)
        Me.mnuForceRefresh.Text = "Force Update"
        '
        'mnuShowConsole
        '
        Me.mnuShowConsole.Image = Global.Tag_Initializer.My.Resources.Resources.ActivityConsole_32
        Me.mnuShowConsole.Name = "mnuShowConsole"
        Me.mnuShowConsole.Size = New System.Drawing.Size(136, 22)
        Me.mnuShowConsole.Text = "Console"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpFile, Me.ToolStripMenuItem3, Me.mnuFeatureShowcase, Me.ToolStripMenuItem4, Me.mnuVisitSite, Me.ToolStripMenuItem5, Me.mnuCheckWebUpdate, Me.mnuAboutSoftware})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'mnuHelpFile
        '
        Me.mnuHelpFile.Image = Global.Tag_Initializer.My.Resources.Resources.help_32
        Me.mnuHelpFile.Name = "mnuHelpFile"
        Me.mnuHelpFile.Size = New System.Drawing.Size(271, 22)
        Me.mnuHelpFile.Text = "Help File"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(268, 6)
        '
        'mnuFeatureShowcase
        '
        Me.mnuFeatureShowcase.Name = "mnuFeatureShowcase"
        Me.mnuFeatureShowcase.Size = New System.Drawing.Size(271, 22)
        Me.mnuFeatureShowcase.Text = "Feature Showcase"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(268, 6)
        '
        'mnuVisitSite
        '
        Me.mnuVisitSite.Name = "mnuVisitSite"
        Me.mnuVisitSite.Size = New System.Drawing.Size(271, 22)
        Me.mnuVisitSite.Text = "Visit Web-Site"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(268, 6)
        '
        'mnuCheckWebUpdate
        '
        Me.mnuCheckWebUpdate.Name = "mnuCheckWebUpdate"
        Me.mnuCheckWebUpdate.Size = New System.Drawing.Size(271, 22)
        Me.mnuCheckWebUpdate.Text = "Check for Updates"
        '
        'mnuAboutSoftware
        '
        Me.mnuAboutSoftware.Name = "mnuAboutSoftware"
        Me.mnuAboutSoftware.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuAboutSoftware.Size = New System.Drawing.Size(271, 22)
        Me.mnuAboutSoftware.Text = "About"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 31)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer3.Size = New System.Drawing.Size(1092, 740)
        Me.SplitContainer3.SplitterDistance = 360
        Me.SplitContainer3.TabIndex = 208
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.lstViewNOK)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.lstUnregistered)
        Me.SplitContainer4.Size = New System.Drawing.Size(358, 738)
        Me.SplitContainer4.SplitterDistance = 328
        Me.SplitContainer4.TabIndex = 0
        '
        'lstViewNOK
        '
        Me.lstViewNOK.BackgroundImage = CType(resources.GetObject("lstViewNOK.BackgroundImage"), System.Drawing.Image)
        Me.lstViewNOK.BackgroundImageTiled = True
        Me.lstViewNOK.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMainTag, Me.colBib_, Me.colStatus})
        Me.lstViewNOK.FullRowSelect = True
        Me.lstViewNOK.GridLines = True
        Me.lstViewNOK.Location = New System.Drawing.Point(66, 27)
        Me.lstViewNOK.Name = "lstViewNOK"
        Me.lstViewNOK.Size = New System.Drawing.Size(220, 158)
        Me.lstViewNOK.TabIndex = 2
        Me.lstViewNOK.UseCompatibleStateImageBehavior = False
        Me.lstViewNOK.View = System.Windows.Forms.View.Details
        '
        'colMainTag
        '
        Me.colMainTag.Text = "Tag"
        '
        'colBib_
        '
        Me.colBib_.Text = "Bib"
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        '
        'lstUnregistered
        '
        Me.lstUnregistered.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUnregistered_Tag, Me.ColumnHeader1, Me.colSource})
        Me.lstUnregistered.FullRowSelect = True
        Me.lstUnregistered.GridLines = True
        Me.lstUnregistered.Location = New System.Drawing.Point(66, 17)
        Me.lstUnregistered.Name = "lstUnregistered"
        Me.lstUnregistered.Size = New System.Drawing.Size(220, 264)
        Me.lstUnregistered.TabIndex = 1
        Me.lstUnregistered.UseCompatibleStateImageBehavior = False
        Me.lstUnregistered.View = System.Windows.Forms.View.Details
        '
        'colUnregistered_Tag
        '
        Me.colUnregistered_Tag.Text = "Tag"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Status"
        Me.ColumnHeader1.Width = 40
        '
        'colSource
        '
        Me.colSource.Text = "Source"
        Me.colSource.Width = 40
        '
        'lblErrorReadCount
        '
        Me.lblErrorReadCount.AutoSize = True
        Me.lblErrorReadCount.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorReadCount.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblErrorReadCount.Location = New System.Drawing.Point(7, 2)
        Me.lblErrorReadCount.Name = "lblErrorReadCount"
        Me.lblErrorReadCount.Size = New System.Drawing.Size(0, 13)
        Me.lblErrorReadCount.TabIndex = 73
        '
        'lblUnregisteredCount
        '
        Me.lblUnregisteredCount.AutoSize = True
        Me.lblUnregisteredCount.BackColor = System.Drawing.Color.Transparent
        Me.lblUnregisteredCount.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUnregisteredCount.Location = New System.Drawing.Point(8, 3)
        Me.lblUnregisteredCount.Name = "lblUnregisteredCount"
        Me.lblUnregisteredCount.Size = New System.Drawing.Size(0, 13)
        Me.lblUnregisteredCount.TabIndex = 71
        '
        'StatusToolStrip
        '
        Me.StatusToolStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.StatusToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMessagesButton, Me.sbcGauge, Me.sblblNote, Me.sbPrinterStatus, Me.sblblAccess, Me.sblblStatus, Me.sblblCheckTime, Me.sblblProcessStatus})
        Me.StatusToolStrip.Location = New System.Drawing.Point(0, 749)
        Me.StatusToolStrip.Name = "StatusToolStrip"
        Me.StatusToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.StatusToolStrip.Size = New System.Drawing.Size(1092, 29)
        Me.StatusToolStrip.TabIndex = 209
        Me.StatusToolStrip.Text = "StatusStrip2"
        '
        'StatusMessagesButton
        '
        Me.StatusMessagesButton.ForeColor = System.Drawing.Color.Black
        Me.StatusMessagesButton.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusMessagesButton.Name = "StatusMessagesButton"
        Me.StatusMessagesButton.Size = New System.Drawing.Size(112, 27)
        Me.StatusMessagesButton.Text = "System Messages"
        '
        'sbcGauge
        '
        Me.sbcGauge.Name = "sbcGauge"
        Me.sbcGauge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcGauge.Size = New System.Drawing.Size(120, 23)
        '
        'sblblNote
        '
        Me.sblblNote.Name = "sblblNote"
        Me.sblblNote.Size = New System.Drawing.Size(135, 24)
        Me.sblblNote.Text = "Monitoring Processes..."
        '
        'sbPrinterStatus
        '
        Me.sbPrinterStatus.AutoSize = False
        Me.sbPrinterStatus.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sbPrinterStatus.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.sbPrinterStatus.Margin = New System.Windows.Forms.Padding(1, -5, 1, 0)
        Me.sbPrinterStatus.Name = "sbPrinterStatus"
        Me.sbPrinterStatus.Size = New System.Drawing.Size(200, 20)
        Me.sbPrinterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sblblAccess
        '
        Me.sblblAccess.AutoSize = False
        Me.sblblAccess.Name = "sblblAccess"
        Me.sblblAccess.Size = New System.Drawing.Size(120, 17)
        '
        'sblblStatus
        '
        Me.sblblStatus.AutoSize = False
        Me.sblblStatus.Name = "sblblStatus"
        Me.sblblStatus.Size = New System.Drawing.Size(120, 17)
        '
        'sblblCheckTime
        '
        Me.sblblCheckTime.AutoSize = False
        Me.sblblCheckTime.Name = "sblblCheckTime"
        Me.sblblCheckTime.Size = New System.Drawing.Size(120, 17)
        '
        'sblblProcessStatus
        '
        Me.sblblProcessStatus.Name = "sblblProcessStatus"
        Me.sblblProcessStatus.Size = New System.Drawing.Size(109, 24)
        Me.sblblProcessStatus.Text = "Check Results: --"
        '
        'HeaderToolStrip
        '
        Me.HeaderToolStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HeaderToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.HeaderToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.sbcInterface, Me.tbrReadMode, Me.tsUSB, Me.tsDefaultPrinterSep, Me.tsbStartMenu})
        Me.HeaderToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.HeaderToolStrip.Name = "HeaderToolStrip"
        Me.HeaderToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.HeaderToolStrip.Size = New System.Drawing.Size(1092, 29)
        Me.HeaderToolStrip.TabIndex = 1
        Me.HeaderToolStrip.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(215, 24)
        Me.ToolStripStatusLabel1.Text = "Super Droopy Mega Tag Duplicator"
        '
        'sbcInterface
        '
        Me.sbcInterface.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.sbcInterface.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sbcInterface.Name = "sbcInterface"
        Me.sbcInterface.Size = New System.Drawing.Size(172, 27)
        Me.sbcInterface.Text = "Transponder Interface"
        '
        'tbrReadMode
        '
        Me.tbrReadMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbrReadMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReadModeFixed, Me.mnuReadModeLimited, Me.mnuReadModeMobile})
        Me.tbrReadMode.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbrReadMode.Name = "tbrReadMode"
        Me.tbrReadMode.Size = New System.Drawing.Size(121, 27)
        Me.tbrReadMode.Text = "Read Mode: Fixed"
        '
        'mnuReadModeFixed
        '
        Me.mnuReadModeFixed.Checked = True
        Me.mnuReadModeFixed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuReadModeFixed.Name = "mnuReadModeFixed"
        Me.mnuReadModeFixed.Size = New System.Drawing.Size(121, 22)
        Me.mnuReadModeFixed.Text = "Fixed"
        '
        'mnuReadModeLimited
        '
        Me.mnuReadModeLimited.Name = "mnuReadModeLimited"
        Me.mnuReadModeLimited.Size = New System.Drawing.Size(121, 22)
        Me.mnuReadModeLimited.Text = "Limited"
        '
        'mnuReadModeMobile
        '
        Me.mnuReadModeMobile.Name = "mnuReadModeMobile"
        Me.mnuReadModeMobile.Size = New System.Drawing.Size(121, 22)
        Me.mnuReadModeMobile.Text = "Mobile"
        '
        'tsUSB
        '
        Me.tsUSB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNA3seriesCECapable, Me.mnuNA3seriesBlockPrinterCapable, Me.mnuNA3seriesStandard, Me.SubNA3series, Me.mnuNA2series, Me.mnuMyBarcodePrinters})
        Me.tsUSB.Image = CType(resources.GetObject("tsUSB.Image"), System.Drawing.Image)
        Me.tsUSB.Name = "tsUSB"
        Me.tsUSB.Size = New System.Drawing.Size(34, 27)
        Me.tsUSB.Text = "-"
        '
        'mnuNA3seriesCECapable
        '
        Me.mnuNA3seriesCECapable.Image = Global.Tag_Initializer.My.Resources.Resources.cincoze_logo_small
        Me.mnuNA3seriesCECapable.Name = "mnuNA3seriesCECapable"
        Me.mnuNA3seriesCECapable.Size = New System.Drawing.Size(207, 22)
        Me.mnuNA3seriesCECapable.Text = "NA3000 Series (70Mhz)"
        '
        'mnuNA3seriesBlockPrinterCapable
        '
        Me.mnuNA3seriesBlockPrinterCapable.Image = Global.Tag_Initializer.My.Resources.Resources.cincoze_logo_small
        Me.mnuNA3seriesBlockPrinterCapable.Name = "mnuNA3seriesBlockPrinterCapable"
        Me.mnuNA3seriesBlockPrinterCapable.Size = New System.Drawing.Size(207, 22)
        Me.mnuNA3seriesBlockPrinterCapable.Text = "NA3000 Series (100Mhz)"
        '
        'mnuNA3seriesStandard
        '
        Me.mnuNA3seriesStandard.Image = Global.Tag_Initializer.My.Resources.Resources.cincoze_logo_small
        Me.mnuNA3seriesStandard.Name = "mnuNA3seriesStandard"
        Me.mnuNA3seriesStandard.Size = New System.Drawing.Size(207, 22)
        Me.mnuNA3seriesStandard.Text = "NA300 Series"
        '
        'SubNA3series
        '
        Me.SubNA3series.Image = Global.Tag_Initializer.My.Resources.Resources.cincoze_logo_small
        Me.SubNA3series.Name = "SubNA3series"
        Me.SubNA3series.Size = New System.Drawing.Size(207, 22)
        Me.SubNA3series.Text = "NA800 Series"
        '
        'mnuNA2series
        '
        Me.mnuNA2series.Image = CType(resources.GetObject("mnuNA2series.Image"), System.Drawing.Image)
        Me.mnuNA2series.Name = "mnuNA2series"
        Me.mnuNA2series.Size = New System.Drawing.Size(207, 22)
        Me.mnuNA2series.Text = "NA200 Series"
        '
        'mnuMyBarcodePrinters
        '
        Me.mnuMyBarcodePrinters.Image = Global.Tag_Initializer.My.Resources.Resources.USB
        Me.mnuMyBarcodePrinters.Name = "mnuMyBarcodePrinters"
        Me.mnuMyBarcodePrinters.Size = New System.Drawing.Size(207, 22)
        Me.mnuMyBarcodePrinters.Text = "My Accessories"
        '
        'tsDefaultPrinterSep
        '
        Me.tsDefaultPrinterSep.Name = "tsDefaultPrinterSep"
        Me.tsDefaultPrinterSep.Size = New System.Drawing.Size(0, 29)
        '
        'tsbStartMenu
        '
        Me.tsbStartMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tsbStartMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbtnStartNewSession, Me.tsbSeparator1, Me.TsbtnLoadSession, Me.TsbtnSaveSession, Me.TsbtnSeparator2, Me.TsbtnExit, Me.TsbtnBibManagement, Me.TsbtnMassBibEdit, Me.TsbtnBibPrint, Me.TsbtnExcelReport, Me.TsbtnRFIDManagement, Me.TsbtnReportSettings, Me.TsbtnReportGeneration, Me.TsbtnLossReporting, Me.TsbtnReportBugs, Me.tsbEnableConsole, Me.tsbSeparator2, Me.tstForceUpdate, Me.TsbtnShowConsole, Me.tstSeparator4, Me.tstHelpFile, Me.tstFeatureShowcase, Me.tstSeparator5, Me.tstVisitWebsite, Me.tstSeparator6, Me.tstCheckForUpdates, Me.tstAbout})
        Me.tsbStartMenu.ForeColor = System.Drawing.Color.Black
        Me.tsbStartMenu.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbStartMenu.Name = "tsbStartMenu"
        Me.tsbStartMenu.Size = New System.Drawing.Size(136, 27)
        Me.tsbStartMenu.Text = "Launch Menu"
        '
        'TsbtnStartNewSession
        '
        Me.TsbtnStartNewSession.Image = CType(resources.GetObject("TsbtnStartNewSession.Image"), System.Drawing.Image)
        Me.TsbtnStartNewSession.Name = "TsbtnStartNewSession"
        Me.TsbtnStartNewSession.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnStartNewSession.Text = "Start New Session"
        '
        'tsbSeparator1
        '
        Me.tsbSeparator1.Name = "tsbSeparator1"
        Me.tsbSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'TsbtnLoadSession
        '
        Me.TsbtnLoadSession.Image = CType(resources.GetObject("TsbtnLoadSession.Image"), System.Drawing.Image)
        Me.TsbtnLoadSession.Name = "TsbtnLoadSession"
        Me.TsbtnLoadSession.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnLoadSession.Text = "Load Session"
        '
        'TsbtnSaveSession
        '
        Me.TsbtnSaveSession.Image = CType(resources.GetObject("TsbtnSaveSession.Image"), System.Drawing.Image)
        Me.TsbtnSaveSession.Name = "TsbtnSaveSession"
        Me.TsbtnSaveSession.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnSaveSession.Text = "Save Session"
        '
        'TsbtnSeparator2
        '
        Me.TsbtnSeparator2.Name = "TsbtnSeparator2"
        Me.TsbtnSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'TsbtnExit
        '
        Me.TsbtnExit.Image = CType(resources.GetObject("TsbtnExit.Image"), System.Drawing.Image)
        Me.TsbtnExit.Name = "TsbtnExit"
        Me.TsbtnExit.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnExit.Text = "Exit"
        '
        'TsbtnBibManagement
        '
        Me.TsbtnBibManagement.Image = CType(resources.GetObject("TsbtnBibManagement.Image"), System.Drawing.Image)
        Me.TsbtnBibManagement.Name = "TsbtnBibManagement"
        Me.TsbtnBibManagement.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnBibManagement.Text = "Bib Management"
        '
        'TsbtnMassBibEdit
        '
        Me.TsbtnMassBibEdit.Image = CType(resources.GetObject("TsbtnMassBibEdit.Image"), System.Drawing.Image)
        Me.TsbtnMassBibEdit.Name = "TsbtnMassBibEdit"
        Me.TsbtnMassBibEdit.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnMassBibEdit.Text = "Mass Bib Edit"
        '
        'TsbtnBibPrint
        '
        Me.TsbtnBibPrint.Image = CType(resources.GetObject("TsbtnBibPrint.Image"), System.Drawing.Image)
        Me.TsbtnBibPrint.Name = "TsbtnBibPrint"
        Me.TsbtnBibPrint.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnBibPrint.Text = "Bib Printing"
        '
        'TsbtnExcelReport
        '
        Me.TsbtnExcelReport.Image = Global.Tag_Initializer.My.Resources.Resources.excel_large_x16
        Me.TsbtnExcelReport.Name = "TsbtnExcelReport"
        Me.TsbtnExcelReport.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnExcelReport.Text = "Excel Report"
        '
        'TsbtnRFIDManagement
        '
        Me.TsbtnRFIDManagement.Image = CType(resources.GetObject("TsbtnRFIDManagement.Image"), System.Drawing.Image)
        Me.TsbtnRFIDManagement.Name = "TsbtnRFIDManagement"
        Me.TsbtnRFIDManagement.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnRFIDManagement.Text = "RFID Management"
        '
        'TsbtnReportSettings
        '
        Me.TsbtnReportSettings.Image = CType(resources.GetObject("TsbtnReportSettings.Image"), System.Drawing.Image)
        Me.TsbtnReportSettings.Name = "TsbtnReportSettings"
        Me.TsbtnReportSettings.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnReportSettings.Text = "Report Settings"
        '
        'TsbtnReportGeneration
        '
        Me.TsbtnReportGeneration.Image = CType(resources.GetObject("TsbtnReportGeneration.Image"), System.Drawing.Image)
        Me.TsbtnReportGeneration.Name = "TsbtnReportGeneration"
        Me.TsbtnReportGeneration.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnReportGeneration.Text = "Report Generation"
        '
        'TsbtnLossReporting
        '
        Me.TsbtnLossReporting.Image = CType(resources.GetObject("TsbtnLossReporting.Image"), System.Drawing.Image)
        Me.TsbtnLossReporting.Name = "TsbtnLossReporting"
        Me.TsbtnLossReporting.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnLossReporting.Text = "Loss Reports"
        '
        'TsbtnReportBugs
        '
        Me.TsbtnReportBugs.Image = CType(resources.GetObject("TsbtnReportBugs.Image"), System.Drawing.Image)
        Me.TsbtnReportBugs.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TsbtnReportBugs.Name = "TsbtnReportBugs"
        Me.TsbtnReportBugs.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnReportBugs.Text = "Report Bugs"
        '
        'tsbEnableConsole
        '
        Me.tsbEnableConsole.Image = CType(resources.GetObject("tsbEnableConsole.Image"), System.Drawing.Image)
        Me.tsbEnableConsole.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbEnableConsole.Name = "tsbEnableConsole"
        Me.tsbEnableConsole.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsbEnableConsole.Size = New System.Drawing.Size(180, 22)
        Me.tsbEnableConsole.Text = "Enable Console"
        '
        'tsbSeparator2
        '
        Me.tsbSeparator2.Name = "tsbSeparator2"
        Me.tsbSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'tstForceUpdate
        '
        Me.tstForceUpdate.Image = CType(resources.GetObject("tstForceUpdate.Image"), System.Drawing.Image)
        Me.tstForceUpdate.Name = "tstForceUpdate"
        Me.tstForceUpdate.Size = New System.Drawing.Size(180, 22)
        Me.tstForceUpdate.Text = "Force Software Update"
        '
        'TsbtnShowConsole
        '
        Me.TsbtnShowConsole.Image = CType(resources.GetObject("TsbtnShowConsole.Image"), System.Drawing.Image)
        Me.TsbtnShowConsole.Name = "TsbtnShowConsole"
        Me.TsbtnShowConsole.Size = New System.Drawing.Size(180, 22)
        Me.TsbtnShowConsole.Text = "Show Console"
        '
        'tstSeparator4
        '
        Me.tstSeparator4.Name = "tstSeparator4"
        Me.tstSeparator4.Size = New System.Drawing.Size(177, 6)
        '
        'tstHelpFile
        '
        Me.tstHelpFile.Image = CType(resources.GetObject("tstHelpFile.Image"), System.Drawing.Image)
        Me.tstHelpFile.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tstHelpFile.Name = "tstHelpFile"
        Me.tstHelpFile.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tstHelpFile.Size = New System.Drawing.Size(180, 22)
        Me.tstHelpFile.Text = "Help File"
        '
        'tstFeatureShowcase
        '
        Me.tstFeatureShowcase.Name = "tstFeatureShowcase"
        Me.tstFeatureShowcase.Size = New System.Drawing.Size(180, 22)
        Me.tstFeatureShowcase.Text = "Feature Showcase"
        '
        'tstSeparator5
        '
        Me.tstSeparator5.Name = "tstSeparator5"
        Me.tstSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        'tstVisitWebsite
        '
        Me.tstVisitWebsite.Name = "tstVisitWebsite"
        Me.tstVisitWebsite.Size = New System.Drawing.Size(180, 22)
        Me.tstVisitWebsite.Text = "Visit Web-Site"
        '
        'tstSeparator6
        '
        Me.tstSeparator6.Name = "tstSeparator6"
        Me.tstSeparator6.Size = New System.Drawing.Size(177, 6)
        '
        'tstCheckForUpdates
        '
        Me.tstCheckForUpdates.Name = "tstCheckForUpdates"
        Me.tstCheckForUpdates.Size = New System.Drawing.Size(180, 22)
        Me.tstCheckForUpdates.Text = "Check for Updates"
        '
        'tstAbout
        '
        Me.tstAbout.Image = CType(resources.GetObject("tstAbout.Image"), System.Drawing.Image)
        Me.tstAbout.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tstAbout.Name = "tstAbout"
        Me.tstAbout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tstAbout.Size = New System.Drawing.Size(180, 22)
        Me.tstAbout.Text = "About"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1092, 778)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Controls.Add(Me.HeaderToolStrip)
        Me.Controls.Add(Me.StatusToolStrip)
        Me.Controls.Add(Me.Sb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1100, 812)
        Me.MinimumSize = New System.Drawing.Size(1100, 812)
        Me.Name = "frmMain"
        Me.trunkRegisteredToggle.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ExcelSplash.ResumeLayout(False)
        Me.ExcelSplash.PerformLayout()
        CType(Me.dgErrorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgRFID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.StatusToolStrip.ResumeLayout(False)
        Me.StatusToolStrip.PerformLayout()
        Me.HeaderToolStrip.ResumeLayout(False)
        Me.HeaderToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' These fields are Friend WithEvents so Handles clauses can bind to them. Assigning a new
    ''' instance to one moves those handlers off the old control and onto the new one.
    ''' </summary>
    Friend WithEvents trunkRegisteredToggle As System.Windows.Forms.TabPage
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lnkUnregistered As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewLog As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSettings As System.Windows.Forms.LinkLabel
    Friend WithEvents lblReleaseVersion As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel5 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel6 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel7 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' Sb is added to the form's Controls after StatusToolStrip, and WinForms docks later-added
    ''' controls first. Sb therefore takes the very bottom edge, with StatusToolStrip just above it,
    ''' since a StatusStrip docks to the bottom by default. It is 7 pixels high and holds no items
    ''' here.
    ''' </summary>
    Friend WithEvents Sb As System.Windows.Forms.StatusStrip
    Friend WithEvents mainPanel1 As System.Windows.Forms.StatusStrip
    Friend WithEvents mainPanel2 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' No Mask is set, so the box accepts free text until code assigns one.
    ''' </summary>
    Friend WithEvents mtxt_Bib As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBib As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Its children are placed by absolute Location inside its 364 by 568 area and keep the default
    ''' top-left anchor. Moving one means editing its coordinates, and resizing the panel does not
    ''' move them.
    ''' </summary>
    Friend WithEvents ExcelSplash As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents progRFIDErase As System.Windows.Forms.ProgressBar
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnRFIDErase As System.Windows.Forms.Button
    Friend WithEvents btnRFIDCustom As System.Windows.Forms.Button
    Friend WithEvents progTagSearch As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Step is 1, so each PerformStep adds one. The other progress bars keep the default Step of
    ''' 10.
    ''' </summary>
    Friend WithEvents progErrorList As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Starts with the red text FAILED, while lblReceipt just below it starts as a green COMPLETE.
    ''' Both show from load until code changes their text or visibility.
    ''' </summary>
    Friend WithEvents lblPrintStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' Users cannot add, delete or resize rows, and the row template is read-only. Rows come only
    ''' from code, in the columns Bib, Tag and a hidden third.
    ''' </summary>
    Friend WithEvents dgErrorList As System.Windows.Forms.DataGridView
    Friend WithEvents lblCellPWM As System.Windows.Forms.Label
    Friend WithEvents mtxt_Transponder As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Columns are added in the order Col1, Col2, Col3, colRFIDEraseOK, Col4. Col2 and Col4 are
    ''' hidden, so code that indexes cells by position must still count them.
    ''' </summary>
    Friend WithEvents dgRFID As System.Windows.Forms.DataGridView
    Friend WithEvents lblLooseTransponder As System.Windows.Forms.Label
    Friend WithEvents lblRFID As System.Windows.Forms.Label
    ''' <summary>
    ''' UseMnemonic is off here and on lblLooseBib, so an ampersand in text set at run time shows as
    ''' itself instead of underlining the next character.
    ''' </summary>
    Friend WithEvents lblBibList As System.Windows.Forms.Label
    Friend WithEvents lblPrint1 As System.Windows.Forms.Label
    Friend WithEvents lblReceipt As System.Windows.Forms.Label
    ''' <summary>
    ''' Copying to the clipboard includes the header text here. dgErrorList copies without it.
    ''' </summary>
    Friend WithEvents dgExcel As System.Windows.Forms.DataGridView
    Friend WithEvents lblLooseBib As System.Windows.Forms.Label
    Friend WithEvents lblStatus1 As System.Windows.Forms.Label
    Friend WithEvents lblExcel As System.Windows.Forms.Label
    ''' <summary>
    ''' AutoSize with no text gives this label zero width, so it takes no space until code assigns
    ''' Text. lblBCounter, lblCCounter and lblLooseNumber start the same way.
    ''' </summary>
    Friend WithEvents lblECounter As System.Windows.Forms.Label
    ''' <summary>
    ''' AllowDrop is on here and on lblCCounter, so these two labels can raise DragEnter and
    ''' DragDrop. The other labels are not drop targets.
    ''' </summary>
    Friend WithEvents lblBCounter As System.Windows.Forms.Label
    Friend WithEvents lblCCounter As System.Windows.Forms.Label
    Friend WithEvents lblLooseNumber As System.Windows.Forms.Label
    Friend WithEvents progExcel As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Docked to the top of SplitContainer3's right panel at a height of 31, it holds mnuMain,
    ''' txtLanguage and lblHardReset. mnuMain is 28 high, which leaves 3 pixels of the panel below
    ''' the menu.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This menu sits inside Panel2 in the right panel of SplitContainer3, not at the top of the
    ''' form. HeaderToolStrip holds the top edge.
    ''' </summary>
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Entries run New Session, a separator, the Save/Load submenu, a separator, Recent, a
    ''' separator, then Exit. mnuSeperator1 and mnuSeparator1 are two distinct separator fields.
    ''' </summary>
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeperator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileSubmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Has no child items in the designer, so any recent entries have to be added to its
    ''' DropDownItems at run time. Until then it opens nothing.
    ''' </summary>
    Friend WithEvents mnuRecent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BibToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBibManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMassBibEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBibPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcelReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RFIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRFIDManagement As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Groups Settings and Generate, then Loss Report and Report Bugs, then Force Update and
    ''' Console. ToolStripMenuItem1 and ToolStripMenuItem2 are the separators between the groups,
    ''' not menu items.
    ''' </summary>
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLossReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportBugs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuForceRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowConsole As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem3, 4 and 5 are separators despite their names. Of the five real entries,
    ''' only Help File carries an image.
    ''' </summary>
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFeatureShowcase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuVisitSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckWebUpdate As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Ctrl+A is also assigned to tstAbout in the Launch Menu. Changing the key here leaves that
    ''' item's shortcut as it is.
    ''' </summary>
    Friend WithEvents mnuAboutSoftware As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The splitter sits at 360 of 1092 pixels. The left side holds the two tag lists and the right
    ''' side holds Panel2 with the menu. The form's minimum and maximum size are both 1100 by 812,
    ''' so these widths do not change with the window.
    ''' </summary>
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The horizontal split gives lstViewNOK the top 328 of 738 pixels and lstUnregistered the
    ''' rest.
    ''' </summary>
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' SubItems run Tag, Bib, Status here but Tag, Status, Source in lstUnregistered. The same
    ''' index means a different field in each list.
    ''' </summary>
    Friend WithEvents lstViewNOK As System.Windows.Forms.ListView
    ''' <summary>
    ''' colMainTag, colBib_ and colStatus keep the default ColumnHeader width of 60, so together
    ''' they span 180 of the list's 220 pixels.
    ''' </summary>
    Friend WithEvents colMainTag As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBib_ As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Like lstViewNOK, it has a fixed Location and Size rather than a Dock, so it keeps 220 by 264
    ''' pixels whatever its SplitContainer4 panel measures. Unlike lstViewNOK, it has no background
    ''' image.
    ''' </summary>
    Friend WithEvents lstUnregistered As System.Windows.Forms.ListView
    ''' <summary>
    ''' The Tag column's default 60 plus 40 for Status and 40 for Source gives 140 of the list's 220
    ''' pixels.
    ''' </summary>
    Friend WithEvents colUnregistered_Tag As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSource As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblErrorReadCount As System.Windows.Forms.Label
    Friend WithEvents lblUnregisteredCount As System.Windows.Forms.Label
    ''' <summary>
    ''' Items run System Messages, the gauge, the note, printer status, three fixed 120-pixel
    ''' labels, then the check-results label. The 10-pixel right padding keeps the last item off the
    ''' edge.
    ''' </summary>
    Friend WithEvents StatusToolStrip As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Has no drop-down items in the designer. Anything it lists is added to DropDownItems at run
    ''' time.
    ''' </summary>
    Friend WithEvents StatusMessagesButton As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Minimum and Maximum are not set, so the defaults of 0 and 100 apply.
    ''' </summary>
    Friend WithEvents sbcGauge As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents sblblNote As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' AutoSize is off and the size is fixed at 200 by 20. Long printer text is cut off rather than
    ''' widening the strip, and the -5 top margin raises the label within the strip.
    ''' </summary>
    Friend WithEvents sbPrinterStatus As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' sblblAccess, sblblStatus and sblblCheckTime have AutoSize off, no text and a fixed 120 by 17
    ''' size. Text set later is clipped to that width instead of shifting the items to their right.
    ''' </summary>
    Friend WithEvents sblblAccess As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblblCheckTime As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' AutoSize stays on here, so its width follows the text, starting from Check Results: --, and
    ''' pushes nothing but the strip's right padding.
    ''' </summary>
    Friend WithEvents sblblProcessStatus As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Added to the form after SplitContainer3, so it docks to the top before SplitContainer3 fills
    ''' the remaining space. With the Add order reversed, the fill container would claim the area
    ''' first and the header would overlap it.
    ''' </summary>
    Friend WithEvents HeaderToolStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Has no drop-down items in the designer, unlike tbrReadMode and tsUSB beside it.
    ''' </summary>
    Friend WithEvents sbcInterface As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrReadMode As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' This item starts checked, and tbrReadMode starts with the text "Read Mode: Fixed". The two
    ''' are set separately, so changing the default mode means changing both.
    ''' </summary>
    Friend WithEvents mnuReadModeFixed As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CheckOnClick is not set on any of the three read-mode items, so a click does not move the
    ''' check mark. Code has to clear the old item's Checked and set the chosen one.
    ''' </summary>
    Friend WithEvents mnuReadModeLimited As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadModeMobile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shows only its image and the text "-" in the header. Its six entries are four items sharing
    ''' one logo, the NA200 Series item and My Accessories.
    ''' </summary>
    Friend WithEvents tsUSB As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuNA3seriesCECapable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNA3seriesBlockPrinterCapable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNA3seriesStandard As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its text reads NA800 Series, while mnuNA3seriesStandard reads NA300 Series, so find these
    ''' items by field rather than by the number in their text.
    ''' </summary>
    Friend WithEvents SubNA3series As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNA2series As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMyBarcodePrinters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsDefaultPrinterSep As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Launch Menu repeats the main menu entries as separate ToolStripMenuItem objects. Setting
    ''' Enabled, Visible or Checked on one item does not change its twin in mnuMain.
    ''' </summary>
    Friend WithEvents tsbStartMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TsbtnStartNewSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbtnLoadSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnSaveSession As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Unlike File &gt; Exit in mnuMain, Exit here is followed directly by Bib Management with no
    ''' separator. Load and Save also appear as flat entries rather than under a submenu.
    ''' </summary>
    Friend WithEvents TsbtnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnBibManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnMassBibEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnBibPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnExcelReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnRFIDManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnReportSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnReportGeneration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnLossReporting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnReportBugs As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Ctrl+H is registered only here. mnuMain has no Enable Console entry, only Console under
    ''' Report.
    ''' </summary>
    Friend WithEvents tsbEnableConsole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstForceUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbtnShowConsole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' F1 is bound only here. mnuHelpFile in mnuMain has no shortcut key.
    ''' </summary>
    Friend WithEvents tstHelpFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstFeatureShowcase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstVisitWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstCheckForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstAbout As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Splits its 354-pixel width at 245, giving the Bibs tab control the left side and the Looses
    ''' tab control the rest. It sits inside trunkRegisteredToggle with 3 pixels of padding on each
    ''' side.
    ''' </summary>
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Docked Fill with no size of its own, so it always matches its SplitContainer2 panel.
    ''' trunkUnregisteredTabs is set up the same way.
    ''' </summary>
    Friend WithEvents trunkRegisteredTabs As System.Windows.Forms.TabControl
    Friend WithEvents trunkRegistered As System.Windows.Forms.TabPage
    Friend WithEvents trunkUnregisteredTabs As System.Windows.Forms.TabControl
    Friend WithEvents trunkUnregistered As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Hidden at start; it shows only once code sets Visible.
    ''' </summary>
    Friend WithEvents lblHardReset As System.Windows.Forms.Label
    ''' <summary>
    ''' DropDownList limits the choice to EN, DE or FR. No item is selected here, so SelectedIndex
    ''' is -1 until code or the user picks one.
    ''' </summary>
    Friend WithEvents txtLanguage As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Col1 and Col2 are checkbox columns, so their cell values are check states rather than text.
    ''' Col2, headed Order, is the hidden one.
    ''' </summary>
    Friend WithEvents Col1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' The visible dgRFID columns are Col1, Col3 and colRFIDEraseOK, at 15 + 90 + 15 = 120 pixels.
    ''' That fits inside the grid's 174 without horizontal scrolling.
    ''' </summary>
    Friend WithEvents Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' At index 3 of dgRFID, after Col1, Col2 and Col3, this is an image column, so code writing a
    ''' result here assigns an Image rather than a string.
    ''' </summary>
    Friend WithEvents colRFIDEraseOK As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' colBib at 75 and colTransponder at 135 make 210 pixels, inside dgExcel's 234 with row
    ''' headers hidden. Both columns show without a horizontal scroll bar.
    ''' </summary>
    Friend WithEvents colBib As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTransponder As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Bib at 40 and Tag at 70 make 110 pixels, more than dgErrorList's 104-pixel width. Part of
    ''' the Tag column therefore lies beyond the visible area and the grid scrolls sideways.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Hidden, read-only and 3 pixels wide, like Col4 in dgRFID. As the third column it keeps index
    ''' 2 even though it never shows.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the Status column of lstUnregistered, second in its Columns at width 40. It does not
    ''' belong to lstViewNOK.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader

#End Region

End Class
