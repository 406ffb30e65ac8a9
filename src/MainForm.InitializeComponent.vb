Imports System.Security.Permissions
Imports System.Threading
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports System.Security
Imports System.Management
Imports System.IO  'für Access zu Datateien
Imports System.IO.File 'Zugriff auf Dateiattribute

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblBootTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblUpTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tmrSystemUpTime = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.llParentFolder = New System.Windows.Forms.LinkLabel
        Me.btnInfo = New System.Windows.Forms.Button
        Me.btnMax = New System.Windows.Forms.Button
        Me.btnNormalState = New System.Windows.Forms.Button
        Me.btnMin = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FunktionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.StoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionsInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.LizenzvertragToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.txtFileInfo = New System.Windows.Forms.TextBox
        Me.llCSVFile = New System.Windows.Forms.LinkLabel
        Me.llrefresh = New System.Windows.Forms.LinkLabel
        Me.llExport = New System.Windows.Forms.LinkLabel
        Me.cbAppend = New System.Windows.Forms.CheckBox
        Me.PGProcesses = New System.Windows.Forms.PropertyGrid
        Me.lvTasks = New System.Windows.Forms.ListView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KillSelectedProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeProcessPriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IdleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BelowNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboveNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HighToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.LocalProcessProperties = New System.Windows.Forms.Label
        Me.propertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.lstModules = New System.Windows.Forms.ListBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPRC = New System.Windows.Forms.Label
        Me.tbUtilization = New System.Windows.Forms.TabPage
        Me.lblCPU_LoadingStatus = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.PictureBoxPageFileStatus = New System.Windows.Forms.PictureBox
        Me.llRAMStatus = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.PanelCpuTotalLoad = New System.Windows.Forms.Panel
        Me.LabelCpuTotalLoad = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.PanelMeterCpuTotalLoad = New System.Windows.Forms.Panel
        Me.LabelCPUCount = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.PanelCpu3Load = New System.Windows.Forms.Panel
        Me.PanelMeterCpu3Load = New System.Windows.Forms.Panel
        Me.LabelCpu3Load = New System.Windows.Forms.Label
        Me.Panelback3 = New System.Windows.Forms.Panel
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.PanelCpu2Load = New System.Windows.Forms.Panel
        Me.LabelCpu2Load = New System.Windows.Forms.Label
        Me.PanelMeterCpu2Load = New System.Windows.Forms.Panel
        Me.Panelback2 = New System.Windows.Forms.Panel
        Me.LabelSocket = New System.Windows.Forms.Label
        Me.LabelL2CacheSpeed = New System.Windows.Forms.Label
        Me.LabelL2CacheSize = New System.Windows.Forms.Label
        Me.LabelFsbSpeed = New System.Windows.Forms.Label
        Me.LabelCpuSpeed = New System.Windows.Forms.Label
        Me.LabelName = New System.Windows.Forms.Label
        Me.LabelDescription = New System.Windows.Forms.Label
        Me.LabelManufacturer = New System.Windows.Forms.Label
        Me.LabelNumCpu = New System.Windows.Forms.Label
        Me.GroupBoxCpu1Load = New System.Windows.Forms.GroupBox
        Me.PanelCpu1Load = New System.Windows.Forms.Panel
        Me.PanelMeterCpu1Load = New System.Windows.Forms.Panel
        Me.LabelCpu1Load = New System.Windows.Forms.Label
        Me.PanelBack1 = New System.Windows.Forms.Panel
        Me.GroupBoxCpu0Load = New System.Windows.Forms.GroupBox
        Me.PanelCpu0Load = New System.Windows.Forms.Panel
        Me.PanelMeterCpu0Load = New System.Windows.Forms.Panel
        Me.LabelCpu0Load = New System.Windows.Forms.Label
        Me.PanelBack0 = New System.Windows.Forms.Panel
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.lbPercentagePagefileRam = New System.Windows.Forms.Label
        Me.lbTotalPageFileRAM = New System.Windows.Forms.Label
        Me.pbUsedPagefile = New System.Windows.Forms.ProgressBar
        Me.lbUsedPagefileRAM = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lbPercentageUsedRam = New System.Windows.Forms.Label
        Me.pbUsedRAM = New System.Windows.Forms.ProgressBar
        Me.lbUsedPhysRAM = New System.Windows.Forms.Label
        Me.lbTotalPhysRAM = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.tbPerformanceCounters = New System.Windows.Forms.TabPage
        Me.txtCounterValue = New System.Windows.Forms.TextBox
        Me.txtCounterType = New System.Windows.Forms.TextBox
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.cboCounters = New System.Windows.Forms.ComboBox
        Me.txtBuiltInOrCustom = New System.Windows.Forms.TextBox
        Me.lblBuiltInOrCustom = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCounterHelp = New System.Windows.Forms.TextBox
        Me.lblCounterType = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSelectTimer = New System.Windows.Forms.Label
        Me.btnRefreshCategories = New System.Windows.Forms.Button
        Me.SMART = New System.Windows.Forms.TabPage
        Me.btnRescan = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnRemoveLM = New System.Windows.Forms.Button
        Me.AddToLocalMachine = New System.Windows.Forms.Button
        Me.dgvLM = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnRestoreLM = New System.Windows.Forms.Button
        Me.btnDisableLM = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnRemoveCU = New System.Windows.Forms.Button
        Me.AddToCurrentUser = New System.Windows.Forms.Button
        Me.dgvCU = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ExePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnRestoreCU = New System.Windows.Forms.Button
        Me.btnDisableCU = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.cmdResume = New System.Windows.Forms.LinkLabel
        Me.cmdPause = New System.Windows.Forms.LinkLabel
        Me.cmdStop = New System.Windows.Forms.LinkLabel
        Me.cmdStart = New System.Windows.Forms.LinkLabel
        Me.lvServices = New System.Windows.Forms.ListView
        Me.chName = New System.Windows.Forms.ColumnHeader
        Me.chStatus = New System.Windows.Forms.ColumnHeader
        Me.chSvcType = New System.Windows.Forms.ColumnHeader
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.lbServiceName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.llManual = New System.Windows.Forms.LinkLabel
        Me.llDisabled = New System.Windows.Forms.LinkLabel
        Me.llAuto = New System.Windows.Forms.LinkLabel
        Me.ListViewStarttype = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.tbPrefetch = New System.Windows.Forms.TabPage
        Me.lvPrefetch = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.cbLargeSystemCache = New System.Windows.Forms.CheckBox
        Me.cbDisablePagingExecutive = New System.Windows.Forms.CheckBox
        Me.cbBootOptimize = New System.Windows.Forms.CheckBox
        Me.cbOptimizeComplete = New System.Windows.Forms.CheckBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.llRefreshView = New System.Windows.Forms.LinkLabel
        Me.llClearPrefetchedFiles = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbPrefetch = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbSuperfetch = New System.Windows.Forms.CheckBox
        Me.bgwStatus = New System.ComponentModel.BackgroundWorker
        Me.TopBorder = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PerformanceCounterCpu1 = New System.Diagnostics.PerformanceCounter
        Me.PerformanceCounterCpu0 = New System.Diagnostics.PerformanceCounter
        Me.PerformanceCounterCPU2 = New System.Diagnostics.PerformanceCounter
        Me.PerformanceCounterCPU3 = New System.Diagnostics.PerformanceCounter
        Me.PerformanceCounterCPUTotal = New System.Diagnostics.PerformanceCounter
        Me.TimerCpuLoad = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateUI = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripRegister = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.tbUtilization.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        CType(Me.PictureBoxPageFileStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.PanelCpuTotalLoad.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.PanelCpu3Load.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.PanelCpu2Load.SuspendLayout()
        Me.GroupBoxCpu1Load.SuspendLayout()
        Me.PanelCpu1Load.SuspendLayout()
        Me.GroupBoxCpu0Load.SuspendLayout()
        Me.PanelCpu0Load.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.tbPerformanceCounters.SuspendLayout()
        Me.SMART.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvLM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvCU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tbPrefetch.SuspendLayout()
        Me.TopBorder.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PerformanceCounterCpu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerformanceCounterCpu0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerformanceCounterCPU2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerformanceCounterCPU3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerformanceCounterCPUTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Arrow1_UpRight.png")
        Me.ImageList1.Images.SetKeyName(1, "Arrow1_DownLeft.png")
        Me.ImageList1.Images.SetKeyName(2, "Cancel.png")
        Me.ImageList1.Images.SetKeyName(3, "Applications.png")
        Me.ImageList1.Images.SetKeyName(4, "Info2.png")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.lblBootTime, Me.ToolStripStatusLabel1, Me.lblUpTime, Me.ToolStripStatusLabel2, Me.tsStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 658)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(852, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel3.Text = "Boot-Time:"
        '
        'lblBootTime
        '
        Me.lblBootTime.BackColor = System.Drawing.Color.Transparent
        Me.lblBootTime.Name = "lblBootTime"
        Me.lblBootTime.Size = New System.Drawing.Size(56, 17)
        Me.lblBootTime.Text = "--:--:--:--"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(123, 17)
        Me.ToolStripStatusLabel1.Text = "          System UpTime:"
        '
        'lblUpTime
        '
        Me.lblUpTime.BackColor = System.Drawing.Color.Transparent
        Me.lblUpTime.Name = "lblUpTime"
        Me.lblUpTime.Size = New System.Drawing.Size(56, 17)
        Me.lblUpTime.Text = "--:--:--:--"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(178, 17)
        Me.ToolStripStatusLabel2.Text = "                          Program Status:   "
        '
        'tsStatus
        '
        Me.tsStatus.BackColor = System.Drawing.Color.Transparent
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(357, 17)
        Me.tsStatus.Spring = True
        Me.tsStatus.Text = "Operation complete"
        '
        'tmrSystemUpTime
        '
        Me.tmrSystemUpTime.Enabled = True
        Me.tmrSystemUpTime.Interval = 1000
        '
        'llParentFolder
        '
        Me.llParentFolder.Location = New System.Drawing.Point(280, 5)
        Me.llParentFolder.Name = "llParentFolder"
        Me.llParentFolder.Size = New System.Drawing.Size(550, 16)
        Me.llParentFolder.TabIndex = 58
        Me.llParentFolder.TabStop = True
        Me.llParentFolder.Text = "-"
        Me.llParentFolder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.llParentFolder, "Click to open parent folder")
        '
        'btnInfo
        '
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfo.ImageIndex = 4
        Me.btnInfo.ImageList = Me.ImageList1
        Me.btnInfo.Location = New System.Drawing.Point(1, 2)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(20, 20)
        Me.btnInfo.TabIndex = 8
        Me.btnInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnInfo, "LANVITRO® in the WWW")
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnMax
        '
        Me.btnMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMax.ImageIndex = 0
        Me.btnMax.ImageList = Me.ImageList1
        Me.btnMax.Location = New System.Drawing.Point(77, 2)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Size = New System.Drawing.Size(20, 20)
        Me.btnMax.TabIndex = 5
        Me.btnMax.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnMax, "Windows-State: Maximized")
        Me.btnMax.UseVisualStyleBackColor = True
        '
        'btnNormalState
        '
        Me.btnNormalState.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNormalState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormalState.ImageIndex = 3
        Me.btnNormalState.ImageList = Me.ImageList1
        Me.btnNormalState.Location = New System.Drawing.Point(39, 2)
        Me.btnNormalState.Name = "btnNormalState"
        Me.btnNormalState.Size = New System.Drawing.Size(20, 20)
        Me.btnNormalState.TabIndex = 6
        Me.btnNormalState.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnNormalState, "Windows-State: Normal")
        Me.btnNormalState.UseVisualStyleBackColor = True
        '
        'btnMin
        '
        Me.btnMin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMin.ImageIndex = 1
        Me.btnMin.ImageList = Me.ImageList1
        Me.btnMin.Location = New System.Drawing.Point(58, 2)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(20, 20)
        Me.btnMin.TabIndex = 4
        Me.btnMin.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.btnMin, "Windows-State: Minimized")
        Me.btnMin.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageIndex = 2
        Me.btnClose.ImageList = Me.ImageList1
        Me.btnClose.Location = New System.Drawing.Point(96, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(20, 20)
        Me.btnClose.TabIndex = 3
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnClose, "End Application")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(852, 27)
        Me.Panel2.TabIndex = 5
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.FunktionenToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(852, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ProgramToolStripMenuItem.Text = "Program"
        '
        'EndToolStripMenuItem
        '
        Me.EndToolStripMenuItem.Name = "EndToolStripMenuItem"
        Me.EndToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EndToolStripMenuItem.Text = "End"
        '
        'FunktionenToolStripMenuItem
        '
        Me.FunktionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwaysOnTopToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripRegister, Me.ToolStripMenuItem6})
        Me.FunktionenToolStripMenuItem.Name = "FunktionenToolStripMenuItem"
        Me.FunktionenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.FunktionenToolStripMenuItem.Text = "Functions"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.Checked = True
        Me.AlwaysOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwaysOnTopToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Allways on Top"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(158, 6)
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetPasswordToolStripMenuItem, Me.CheckPasswordToolStripMenuItem, Me.ToolStripMenuItem2, Me.StoreToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'SetPasswordToolStripMenuItem
        '
        Me.SetPasswordToolStripMenuItem.Enabled = False
        Me.SetPasswordToolStripMenuItem.Name = "SetPasswordToolStripMenuItem"
        Me.SetPasswordToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SetPasswordToolStripMenuItem.Text = "Set Password"
        '
        'CheckPasswordToolStripMenuItem
        '
        Me.CheckPasswordToolStripMenuItem.Enabled = False
        Me.CheckPasswordToolStripMenuItem.Name = "CheckPasswordToolStripMenuItem"
        Me.CheckPasswordToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CheckPasswordToolStripMenuItem.Text = "Check Password"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 6)
        '
        'StoreToolStripMenuItem
        '
        Me.StoreToolStripMenuItem.Name = "StoreToolStripMenuItem"
        Me.StoreToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.StoreToolStripMenuItem.Text = "Store"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionsInfoToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripMenuItem4, Me.InfoToolStripMenuItem, Me.ToolStripMenuItem5, Me.LizenzvertragToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem3.Text = "?"
        '
        'VersionsInfoToolStripMenuItem
        '
        Me.VersionsInfoToolStripMenuItem.Name = "VersionsInfoToolStripMenuItem"
        Me.VersionsInfoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.VersionsInfoToolStripMenuItem.Text = "Versions-Info"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(168, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(168, 6)
        '
        'LizenzvertragToolStripMenuItem
        '
        Me.LizenzvertragToolStripMenuItem.Name = "LizenzvertragToolStripMenuItem"
        Me.LizenzvertragToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.LizenzvertragToolStripMenuItem.Text = "Lizenzvertrag"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.tbUtilization)
        Me.TabControl1.Controls.Add(Me.tbPerformanceCounters)
        Me.TabControl1.Controls.Add(Me.SMART)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.tbPrefetch)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(852, 608)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(852, 608)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtFileInfo)
        Me.TabPage5.Controls.Add(Me.llCSVFile)
        Me.TabPage5.Controls.Add(Me.llrefresh)
        Me.TabPage5.Controls.Add(Me.llExport)
        Me.TabPage5.Controls.Add(Me.cbAppend)
        Me.TabPage5.Controls.Add(Me.PGProcesses)
        Me.TabPage5.Controls.Add(Me.lvTasks)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(844, 582)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "   TaskManager"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtFileInfo
        '
        Me.txtFileInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileInfo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFileInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFileInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileInfo.Location = New System.Drawing.Point(2, 504)
        Me.txtFileInfo.Multiline = True
        Me.txtFileInfo.Name = "txtFileInfo"
        Me.txtFileInfo.Size = New System.Drawing.Size(838, 37)
        Me.txtFileInfo.TabIndex = 73
        '
        'llCSVFile
        '
        Me.llCSVFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llCSVFile.AutoSize = True
        Me.llCSVFile.Location = New System.Drawing.Point(6, 548)
        Me.llCSVFile.Name = "llCSVFile"
        Me.llCSVFile.Size = New System.Drawing.Size(10, 13)
        Me.llCSVFile.TabIndex = 72
        Me.llCSVFile.TabStop = True
        Me.llCSVFile.Text = "-"
        '
        'llrefresh
        '
        Me.llrefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llrefresh.AutoSize = True
        Me.llrefresh.Location = New System.Drawing.Point(569, 548)
        Me.llrefresh.Name = "llrefresh"
        Me.llrefresh.Size = New System.Drawing.Size(44, 13)
        Me.llrefresh.TabIndex = 71
        Me.llrefresh.TabStop = True
        Me.llrefresh.Text = "Refresh"
        '
        'llExport
        '
        Me.llExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llExport.AutoSize = True
        Me.llExport.Location = New System.Drawing.Point(639, 548)
        Me.llExport.Name = "llExport"
        Me.llExport.Size = New System.Drawing.Size(98, 13)
        Me.llExport.TabIndex = 70
        Me.llExport.TabStop = True
        Me.llExport.Text = "Export to *.csv -File"
        '
        'cbAppend
        '
        Me.cbAppend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAppend.AutoSize = True
        Me.cbAppend.Location = New System.Drawing.Point(751, 548)
        Me.cbAppend.Name = "cbAppend"
        Me.cbAppend.Size = New System.Drawing.Size(89, 17)
        Me.cbAppend.TabIndex = 69
        Me.cbAppend.Text = "Append Data"
        Me.cbAppend.UseVisualStyleBackColor = True
        '
        'PGProcesses
        '
        Me.PGProcesses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PGProcesses.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PGProcesses.CommandsBackColor = System.Drawing.SystemColors.ControlLight
        Me.PGProcesses.CommandsDisabledLinkColor = System.Drawing.Color.Silver
        Me.PGProcesses.HelpBackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PGProcesses.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.PGProcesses.Location = New System.Drawing.Point(286, 36)
        Me.PGProcesses.Name = "PGProcesses"
        Me.PGProcesses.PropertySort = System.Windows.Forms.PropertySort.Categorized
        Me.PGProcesses.Size = New System.Drawing.Size(554, 462)
        Me.PGProcesses.TabIndex = 64
        '
        'lvTasks
        '
        Me.lvTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvTasks.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvTasks.FullRowSelect = True
        Me.lvTasks.LargeImageList = Me.ImageList1
        Me.lvTasks.Location = New System.Drawing.Point(2, 36)
        Me.lvTasks.Name = "lvTasks"
        Me.lvTasks.Size = New System.Drawing.Size(277, 462)
        Me.lvTasks.SmallImageList = Me.ImageList1
        Me.lvTasks.StateImageList = Me.ImageList1
        Me.lvTasks.TabIndex = 63
        Me.lvTasks.UseCompatibleStateImageBehavior = False
        Me.lvTasks.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KillSelectedProcessToolStripMenuItem, Me.ChangeProcessPriorityToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 48)
        '
        'KillSelectedProcessToolStripMenuItem
        '
        Me.KillSelectedProcessToolStripMenuItem.Name = "KillSelectedProcessToolStripMenuItem"
        Me.KillSelectedProcessToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.KillSelectedProcessToolStripMenuItem.Text = "Stop/Kill   "
        '
        'ChangeProcessPriorityToolStripMenuItem
        '
        Me.ChangeProcessPriorityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IdleToolStripMenuItem, Me.BelowNormalToolStripMenuItem, Me.NormalToolStripMenuItem, Me.AboveNormalToolStripMenuItem, Me.HighToolStripMenuItem, Me.RealToolStripMenuItem})
        Me.ChangeProcessPriorityToolStripMenuItem.Name = "ChangeProcessPriorityToolStripMenuItem"
        Me.ChangeProcessPriorityToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ChangeProcessPriorityToolStripMenuItem.Text = "Change Process Priority"
        '
        'IdleToolStripMenuItem
        '
        Me.IdleToolStripMenuItem.Name = "IdleToolStripMenuItem"
        Me.IdleToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.IdleToolStripMenuItem.Text = "Idle"
        '
        'BelowNormalToolStripMenuItem
        '
        Me.BelowNormalToolStripMenuItem.Name = "BelowNormalToolStripMenuItem"
        Me.BelowNormalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.BelowNormalToolStripMenuItem.Text = "Below Normal"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'AboveNormalToolStripMenuItem
        '
        Me.AboveNormalToolStripMenuItem.Name = "AboveNormalToolStripMenuItem"
        Me.AboveNormalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AboveNormalToolStripMenuItem.Text = "Above Normal"
        '
        'HighToolStripMenuItem
        '
        Me.HighToolStripMenuItem.Name = "HighToolStripMenuItem"
        Me.HighToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.HighToolStripMenuItem.Text = "High"
        '
        'RealToolStripMenuItem
        '
        Me.RealToolStripMenuItem.Name = "RealToolStripMenuItem"
        Me.RealToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RealToolStripMenuItem.Text = "Realtime"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.llParentFolder)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.ForeColor = System.Drawing.SystemColors.Control
        Me.Panel3.Location = New System.Drawing.Point(2, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(838, 25)
        Me.Panel3.TabIndex = 62
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(30, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "-"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.LocalProcessProperties)
        Me.TabPage6.Controls.Add(Me.propertyGrid1)
        Me.TabPage6.Controls.Add(Me.lstModules)
        Me.TabPage6.Controls.Add(Me.Panel5)
        Me.TabPage6.Controls.Add(Me.Panel4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(844, 582)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "          "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'LocalProcessProperties
        '
        Me.LocalProcessProperties.AutoSize = True
        Me.LocalProcessProperties.Location = New System.Drawing.Point(48, 534)
        Me.LocalProcessProperties.Name = "LocalProcessProperties"
        Me.LocalProcessProperties.Size = New System.Drawing.Size(39, 13)
        Me.LocalProcessProperties.TabIndex = 40
        Me.LocalProcessProperties.Text = "Label3"
        Me.LocalProcessProperties.Visible = False
        '
        'propertyGrid1
        '
        Me.propertyGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.propertyGrid1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.propertyGrid1.CommandsDisabledLinkColor = System.Drawing.Color.Silver
        Me.propertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.propertyGrid1.Location = New System.Drawing.Point(279, 42)
        Me.propertyGrid1.Name = "propertyGrid1"
        Me.propertyGrid1.Size = New System.Drawing.Size(559, 458)
        Me.propertyGrid1.TabIndex = 39
        '
        'lstModules
        '
        Me.lstModules.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstModules.FormattingEnabled = True
        Me.lstModules.Location = New System.Drawing.Point(3, 42)
        Me.lstModules.Name = "lstModules"
        Me.lstModules.Size = New System.Drawing.Size(270, 459)
        Me.lstModules.TabIndex = 38
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Location = New System.Drawing.Point(286, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(559, 30)
        Me.Panel5.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(40, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select Module to get more Informatin"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(3, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lblPRC)
        Me.Panel4.Location = New System.Drawing.Point(3, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(270, 30)
        Me.Panel4.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.Location = New System.Drawing.Point(3, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Loaded Modules from:"
        '
        'lblPRC
        '
        Me.lblPRC.AutoSize = True
        Me.lblPRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRC.Location = New System.Drawing.Point(121, 6)
        Me.lblPRC.Name = "lblPRC"
        Me.lblPRC.Size = New System.Drawing.Size(11, 13)
        Me.lblPRC.TabIndex = 7
        Me.lblPRC.Text = "-"
        '
        'tbUtilization
        '
        Me.tbUtilization.Controls.Add(Me.lblCPU_LoadingStatus)
        Me.tbUtilization.Controls.Add(Me.GroupBox22)
        Me.tbUtilization.Controls.Add(Me.GroupBox17)
        Me.tbUtilization.Controls.Add(Me.GroupBox15)
        Me.tbUtilization.Location = New System.Drawing.Point(4, 22)
        Me.tbUtilization.Name = "tbUtilization"
        Me.tbUtilization.Padding = New System.Windows.Forms.Padding(3)
        Me.tbUtilization.Size = New System.Drawing.Size(844, 582)
        Me.tbUtilization.TabIndex = 8
        Me.tbUtilization.Text = "  Utilization  "
        Me.tbUtilization.UseVisualStyleBackColor = True
        '
        'lblCPU_LoadingStatus
        '
        Me.lblCPU_LoadingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPU_LoadingStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCPU_LoadingStatus.Location = New System.Drawing.Point(8, 527)
        Me.lblCPU_LoadingStatus.Name = "lblCPU_LoadingStatus"
        Me.lblCPU_LoadingStatus.Size = New System.Drawing.Size(831, 18)
        Me.lblCPU_LoadingStatus.TabIndex = 34
        Me.lblCPU_LoadingStatus.Text = "-"
        Me.lblCPU_LoadingStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.PictureBoxPageFileStatus)
        Me.GroupBox22.Controls.Add(Me.llRAMStatus)
        Me.GroupBox22.Location = New System.Drawing.Point(5, 133)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(834, 60)
        Me.GroupBox22.TabIndex = 33
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Pagefilestatus"
        '
        'PictureBoxPageFileStatus
        '
        Me.PictureBoxPageFileStatus.Location = New System.Drawing.Point(32, 23)
        Me.PictureBoxPageFileStatus.Name = "PictureBoxPageFileStatus"
        Me.PictureBoxPageFileStatus.Size = New System.Drawing.Size(22, 22)
        Me.PictureBoxPageFileStatus.TabIndex = 23
        Me.PictureBoxPageFileStatus.TabStop = False
        '
        'llRAMStatus
        '
        Me.llRAMStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llRAMStatus.Location = New System.Drawing.Point(108, 20)
        Me.llRAMStatus.Name = "llRAMStatus"
        Me.llRAMStatus.Size = New System.Drawing.Size(698, 32)
        Me.llRAMStatus.TabIndex = 25
        Me.llRAMStatus.Text = "---"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.GroupBox18)
        Me.GroupBox17.Controls.Add(Me.LabelCPUCount)
        Me.GroupBox17.Controls.Add(Me.GroupBox20)
        Me.GroupBox17.Controls.Add(Me.GroupBox21)
        Me.GroupBox17.Controls.Add(Me.LabelSocket)
        Me.GroupBox17.Controls.Add(Me.LabelL2CacheSpeed)
        Me.GroupBox17.Controls.Add(Me.LabelL2CacheSize)
        Me.GroupBox17.Controls.Add(Me.LabelFsbSpeed)
        Me.GroupBox17.Controls.Add(Me.LabelCpuSpeed)
        Me.GroupBox17.Controls.Add(Me.LabelName)
        Me.GroupBox17.Controls.Add(Me.LabelDescription)
        Me.GroupBox17.Controls.Add(Me.LabelManufacturer)
        Me.GroupBox17.Controls.Add(Me.LabelNumCpu)
        Me.GroupBox17.Controls.Add(Me.GroupBoxCpu1Load)
        Me.GroupBox17.Controls.Add(Me.GroupBoxCpu0Load)
        Me.GroupBox17.Location = New System.Drawing.Point(5, 218)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(834, 293)
        Me.GroupBox17.TabIndex = 32
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "CPU"
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox18.Controls.Add(Me.PanelCpuTotalLoad)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(718, 23)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox18.Size = New System.Drawing.Size(103, 249)
        Me.GroupBox18.TabIndex = 27
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = " Load (%) Total"
        '
        'PanelCpuTotalLoad
        '
        Me.PanelCpuTotalLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCpuTotalLoad.BackColor = System.Drawing.Color.Black
        Me.PanelCpuTotalLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCpuTotalLoad.Controls.Add(Me.LabelCpuTotalLoad)
        Me.PanelCpuTotalLoad.Controls.Add(Me.Panel15)
        Me.PanelCpuTotalLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelCpuTotalLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCpuTotalLoad.Location = New System.Drawing.Point(27, 16)
        Me.PanelCpuTotalLoad.Name = "PanelCpuTotalLoad"
        Me.PanelCpuTotalLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelCpuTotalLoad.Size = New System.Drawing.Size(48, 224)
        Me.PanelCpuTotalLoad.TabIndex = 0
        Me.PanelCpuTotalLoad.TabStop = True
        '
        'LabelCpuTotalLoad
        '
        Me.LabelCpuTotalLoad.BackColor = System.Drawing.Color.Black
        Me.LabelCpuTotalLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCpuTotalLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCpuTotalLoad.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.LabelCpuTotalLoad.Location = New System.Drawing.Point(0, 202)
        Me.LabelCpuTotalLoad.Name = "LabelCpuTotalLoad"
        Me.LabelCpuTotalLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCpuTotalLoad.Size = New System.Drawing.Size(48, 17)
        Me.LabelCpuTotalLoad.TabIndex = 1
        Me.LabelCpuTotalLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel15
        '
        Me.Panel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel15.Controls.Add(Me.PanelMeterCpuTotalLoad)
        Me.Panel15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Panel15.Location = New System.Drawing.Point(8, 10)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(28, 185)
        Me.Panel15.TabIndex = 2
        '
        'PanelMeterCpuTotalLoad
        '
        Me.PanelMeterCpuTotalLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMeterCpuTotalLoad.BackColor = System.Drawing.Color.Black
        Me.PanelMeterCpuTotalLoad.Location = New System.Drawing.Point(0, 0)
        Me.PanelMeterCpuTotalLoad.Name = "PanelMeterCpuTotalLoad"
        Me.PanelMeterCpuTotalLoad.Size = New System.Drawing.Size(28, 185)
        Me.PanelMeterCpuTotalLoad.TabIndex = 0
        '
        'LabelCPUCount
        '
        Me.LabelCPUCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCPUCount.AutoEllipsis = True
        Me.LabelCPUCount.ForeColor = System.Drawing.Color.Black
        Me.LabelCPUCount.Location = New System.Drawing.Point(16, 61)
        Me.LabelCPUCount.Name = "LabelCPUCount"
        Me.LabelCPUCount.Size = New System.Drawing.Size(224, 16)
        Me.LabelCPUCount.TabIndex = 26
        Me.LabelCPUCount.Text = "---"
        '
        'GroupBox20
        '
        Me.GroupBox20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox20.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox20.Controls.Add(Me.PanelCpu3Load)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(593, 23)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox20.Size = New System.Drawing.Size(103, 249)
        Me.GroupBox20.TabIndex = 17
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = " Load (%) CPU 3 "
        '
        'PanelCpu3Load
        '
        Me.PanelCpu3Load.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCpu3Load.BackColor = System.Drawing.Color.Black
        Me.PanelCpu3Load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCpu3Load.Controls.Add(Me.PanelMeterCpu3Load)
        Me.PanelCpu3Load.Controls.Add(Me.LabelCpu3Load)
        Me.PanelCpu3Load.Controls.Add(Me.Panelback3)
        Me.PanelCpu3Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelCpu3Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCpu3Load.Location = New System.Drawing.Point(27, 16)
        Me.PanelCpu3Load.Name = "PanelCpu3Load"
        Me.PanelCpu3Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelCpu3Load.Size = New System.Drawing.Size(48, 224)
        Me.PanelCpu3Load.TabIndex = 0
        Me.PanelCpu3Load.TabStop = True
        '
        'PanelMeterCpu3Load
        '
        Me.PanelMeterCpu3Load.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMeterCpu3Load.BackColor = System.Drawing.Color.Black
        Me.PanelMeterCpu3Load.Location = New System.Drawing.Point(8, 10)
        Me.PanelMeterCpu3Load.Name = "PanelMeterCpu3Load"
        Me.PanelMeterCpu3Load.Size = New System.Drawing.Size(28, 185)
        Me.PanelMeterCpu3Load.TabIndex = 0
        '
        'LabelCpu3Load
        '
        Me.LabelCpu3Load.BackColor = System.Drawing.Color.Black
        Me.LabelCpu3Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCpu3Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCpu3Load.ForeColor = System.Drawing.Color.Gold
        Me.LabelCpu3Load.Location = New System.Drawing.Point(0, 202)
        Me.LabelCpu3Load.Name = "LabelCpu3Load"
        Me.LabelCpu3Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCpu3Load.Size = New System.Drawing.Size(48, 17)
        Me.LabelCpu3Load.TabIndex = 1
        Me.LabelCpu3Load.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panelback3
        '
        Me.Panelback3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panelback3.BackColor = System.Drawing.Color.LightGreen
        Me.Panelback3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Panelback3.Location = New System.Drawing.Point(8, 10)
        Me.Panelback3.Name = "Panelback3"
        Me.Panelback3.Size = New System.Drawing.Size(28, 185)
        Me.Panelback3.TabIndex = 2
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox21.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox21.Controls.Add(Me.PanelCpu2Load)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(484, 23)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox21.Size = New System.Drawing.Size(103, 249)
        Me.GroupBox21.TabIndex = 16
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = " Load (%) CPU 2 "
        '
        'PanelCpu2Load
        '
        Me.PanelCpu2Load.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCpu2Load.BackColor = System.Drawing.Color.Black
        Me.PanelCpu2Load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCpu2Load.Controls.Add(Me.LabelCpu2Load)
        Me.PanelCpu2Load.Controls.Add(Me.PanelMeterCpu2Load)
        Me.PanelCpu2Load.Controls.Add(Me.Panelback2)
        Me.PanelCpu2Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelCpu2Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCpu2Load.Location = New System.Drawing.Point(27, 16)
        Me.PanelCpu2Load.Name = "PanelCpu2Load"
        Me.PanelCpu2Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelCpu2Load.Size = New System.Drawing.Size(48, 224)
        Me.PanelCpu2Load.TabIndex = 0
        Me.PanelCpu2Load.TabStop = True
        '
        'LabelCpu2Load
        '
        Me.LabelCpu2Load.BackColor = System.Drawing.Color.Black
        Me.LabelCpu2Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCpu2Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCpu2Load.ForeColor = System.Drawing.Color.Gold
        Me.LabelCpu2Load.Location = New System.Drawing.Point(0, 202)
        Me.LabelCpu2Load.Name = "LabelCpu2Load"
        Me.LabelCpu2Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCpu2Load.Size = New System.Drawing.Size(48, 17)
        Me.LabelCpu2Load.TabIndex = 1
        Me.LabelCpu2Load.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelMeterCpu2Load
        '
        Me.PanelMeterCpu2Load.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMeterCpu2Load.BackColor = System.Drawing.Color.Black
        Me.PanelMeterCpu2Load.Location = New System.Drawing.Point(8, 10)
        Me.PanelMeterCpu2Load.Name = "PanelMeterCpu2Load"
        Me.PanelMeterCpu2Load.Size = New System.Drawing.Size(28, 185)
        Me.PanelMeterCpu2Load.TabIndex = 0
        '
        'Panelback2
        '
        Me.Panelback2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panelback2.BackColor = System.Drawing.Color.LightGreen
        Me.Panelback2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Panelback2.Location = New System.Drawing.Point(8, 10)
        Me.Panelback2.Name = "Panelback2"
        Me.Panelback2.Size = New System.Drawing.Size(28, 185)
        Me.Panelback2.TabIndex = 2
        '
        'LabelSocket
        '
        Me.LabelSocket.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSocket.AutoEllipsis = True
        Me.LabelSocket.ForeColor = System.Drawing.Color.Black
        Me.LabelSocket.Location = New System.Drawing.Point(16, 236)
        Me.LabelSocket.Name = "LabelSocket"
        Me.LabelSocket.Size = New System.Drawing.Size(224, 16)
        Me.LabelSocket.TabIndex = 25
        Me.LabelSocket.Text = "---"
        '
        'LabelL2CacheSpeed
        '
        Me.LabelL2CacheSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelL2CacheSpeed.AutoEllipsis = True
        Me.LabelL2CacheSpeed.ForeColor = System.Drawing.Color.Black
        Me.LabelL2CacheSpeed.Location = New System.Drawing.Point(16, 206)
        Me.LabelL2CacheSpeed.Name = "LabelL2CacheSpeed"
        Me.LabelL2CacheSpeed.Size = New System.Drawing.Size(224, 16)
        Me.LabelL2CacheSpeed.TabIndex = 24
        Me.LabelL2CacheSpeed.Text = "---"
        '
        'LabelL2CacheSize
        '
        Me.LabelL2CacheSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelL2CacheSize.AutoEllipsis = True
        Me.LabelL2CacheSize.ForeColor = System.Drawing.Color.Black
        Me.LabelL2CacheSize.Location = New System.Drawing.Point(16, 186)
        Me.LabelL2CacheSize.Name = "LabelL2CacheSize"
        Me.LabelL2CacheSize.Size = New System.Drawing.Size(224, 16)
        Me.LabelL2CacheSize.TabIndex = 23
        Me.LabelL2CacheSize.Text = "---"
        '
        'LabelFsbSpeed
        '
        Me.LabelFsbSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelFsbSpeed.AutoEllipsis = True
        Me.LabelFsbSpeed.ForeColor = System.Drawing.Color.Black
        Me.LabelFsbSpeed.Location = New System.Drawing.Point(16, 166)
        Me.LabelFsbSpeed.Name = "LabelFsbSpeed"
        Me.LabelFsbSpeed.Size = New System.Drawing.Size(224, 16)
        Me.LabelFsbSpeed.TabIndex = 22
        Me.LabelFsbSpeed.Text = "---"
        '
        'LabelCpuSpeed
        '
        Me.LabelCpuSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCpuSpeed.AutoEllipsis = True
        Me.LabelCpuSpeed.ForeColor = System.Drawing.Color.Black
        Me.LabelCpuSpeed.Location = New System.Drawing.Point(16, 146)
        Me.LabelCpuSpeed.Name = "LabelCpuSpeed"
        Me.LabelCpuSpeed.Size = New System.Drawing.Size(224, 16)
        Me.LabelCpuSpeed.TabIndex = 21
        Me.LabelCpuSpeed.Text = "---"
        '
        'LabelName
        '
        Me.LabelName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelName.AutoEllipsis = True
        Me.LabelName.ForeColor = System.Drawing.Color.Black
        Me.LabelName.Location = New System.Drawing.Point(16, 126)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(224, 16)
        Me.LabelName.TabIndex = 20
        Me.LabelName.Text = "---"
        '
        'LabelDescription
        '
        Me.LabelDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescription.AutoEllipsis = True
        Me.LabelDescription.ForeColor = System.Drawing.Color.Black
        Me.LabelDescription.Location = New System.Drawing.Point(16, 106)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(224, 16)
        Me.LabelDescription.TabIndex = 19
        Me.LabelDescription.Text = "---"
        '
        'LabelManufacturer
        '
        Me.LabelManufacturer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelManufacturer.AutoEllipsis = True
        Me.LabelManufacturer.ForeColor = System.Drawing.Color.Black
        Me.LabelManufacturer.Location = New System.Drawing.Point(16, 86)
        Me.LabelManufacturer.Name = "LabelManufacturer"
        Me.LabelManufacturer.Size = New System.Drawing.Size(224, 16)
        Me.LabelManufacturer.TabIndex = 18
        Me.LabelManufacturer.Text = "---"
        '
        'LabelNumCpu
        '
        Me.LabelNumCpu.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumCpu.AutoEllipsis = True
        Me.LabelNumCpu.ForeColor = System.Drawing.Color.Black
        Me.LabelNumCpu.Location = New System.Drawing.Point(16, 40)
        Me.LabelNumCpu.Name = "LabelNumCpu"
        Me.LabelNumCpu.Size = New System.Drawing.Size(224, 16)
        Me.LabelNumCpu.TabIndex = 17
        Me.LabelNumCpu.Text = "---"
        '
        'GroupBoxCpu1Load
        '
        Me.GroupBoxCpu1Load.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBoxCpu1Load.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxCpu1Load.Controls.Add(Me.PanelCpu1Load)
        Me.GroupBoxCpu1Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCpu1Load.Location = New System.Drawing.Point(375, 23)
        Me.GroupBoxCpu1Load.Name = "GroupBoxCpu1Load"
        Me.GroupBoxCpu1Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBoxCpu1Load.Size = New System.Drawing.Size(103, 249)
        Me.GroupBoxCpu1Load.TabIndex = 16
        Me.GroupBoxCpu1Load.TabStop = False
        Me.GroupBoxCpu1Load.Text = " Load (%) CPU 1"
        '
        'PanelCpu1Load
        '
        Me.PanelCpu1Load.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCpu1Load.BackColor = System.Drawing.Color.Black
        Me.PanelCpu1Load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCpu1Load.Controls.Add(Me.PanelMeterCpu1Load)
        Me.PanelCpu1Load.Controls.Add(Me.LabelCpu1Load)
        Me.PanelCpu1Load.Controls.Add(Me.PanelBack1)
        Me.PanelCpu1Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelCpu1Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCpu1Load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PanelCpu1Load.Location = New System.Drawing.Point(27, 16)
        Me.PanelCpu1Load.Name = "PanelCpu1Load"
        Me.PanelCpu1Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelCpu1Load.Size = New System.Drawing.Size(48, 224)
        Me.PanelCpu1Load.TabIndex = 0
        Me.PanelCpu1Load.TabStop = True
        '
        'PanelMeterCpu1Load
        '
        Me.PanelMeterCpu1Load.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMeterCpu1Load.BackColor = System.Drawing.Color.Black
        Me.PanelMeterCpu1Load.Location = New System.Drawing.Point(8, 10)
        Me.PanelMeterCpu1Load.Name = "PanelMeterCpu1Load"
        Me.PanelMeterCpu1Load.Size = New System.Drawing.Size(28, 185)
        Me.PanelMeterCpu1Load.TabIndex = 0
        '
        'LabelCpu1Load
        '
        Me.LabelCpu1Load.BackColor = System.Drawing.Color.Black
        Me.LabelCpu1Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCpu1Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCpu1Load.ForeColor = System.Drawing.Color.Gold
        Me.LabelCpu1Load.Location = New System.Drawing.Point(0, 202)
        Me.LabelCpu1Load.Name = "LabelCpu1Load"
        Me.LabelCpu1Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCpu1Load.Size = New System.Drawing.Size(48, 17)
        Me.LabelCpu1Load.TabIndex = 1
        Me.LabelCpu1Load.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelBack1
        '
        Me.PanelBack1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBack1.BackColor = System.Drawing.Color.LightGreen
        Me.PanelBack1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PanelBack1.Location = New System.Drawing.Point(8, 10)
        Me.PanelBack1.Name = "PanelBack1"
        Me.PanelBack1.Size = New System.Drawing.Size(28, 185)
        Me.PanelBack1.TabIndex = 2
        '
        'GroupBoxCpu0Load
        '
        Me.GroupBoxCpu0Load.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBoxCpu0Load.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxCpu0Load.Controls.Add(Me.PanelCpu0Load)
        Me.GroupBoxCpu0Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCpu0Load.Location = New System.Drawing.Point(266, 23)
        Me.GroupBoxCpu0Load.Name = "GroupBoxCpu0Load"
        Me.GroupBoxCpu0Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBoxCpu0Load.Size = New System.Drawing.Size(103, 249)
        Me.GroupBoxCpu0Load.TabIndex = 15
        Me.GroupBoxCpu0Load.TabStop = False
        Me.GroupBoxCpu0Load.Text = " Load (%) CPU 0 "
        '
        'PanelCpu0Load
        '
        Me.PanelCpu0Load.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCpu0Load.BackColor = System.Drawing.Color.Black
        Me.PanelCpu0Load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCpu0Load.Controls.Add(Me.PanelMeterCpu0Load)
        Me.PanelCpu0Load.Controls.Add(Me.LabelCpu0Load)
        Me.PanelCpu0Load.Controls.Add(Me.PanelBack0)
        Me.PanelCpu0Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelCpu0Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCpu0Load.Location = New System.Drawing.Point(27, 16)
        Me.PanelCpu0Load.Name = "PanelCpu0Load"
        Me.PanelCpu0Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelCpu0Load.Size = New System.Drawing.Size(48, 224)
        Me.PanelCpu0Load.TabIndex = 0
        Me.PanelCpu0Load.TabStop = True
        '
        'PanelMeterCpu0Load
        '
        Me.PanelMeterCpu0Load.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMeterCpu0Load.BackColor = System.Drawing.Color.Black
        Me.PanelMeterCpu0Load.Location = New System.Drawing.Point(8, 10)
        Me.PanelMeterCpu0Load.Name = "PanelMeterCpu0Load"
        Me.PanelMeterCpu0Load.Size = New System.Drawing.Size(28, 185)
        Me.PanelMeterCpu0Load.TabIndex = 0
        '
        'LabelCpu0Load
        '
        Me.LabelCpu0Load.BackColor = System.Drawing.Color.Black
        Me.LabelCpu0Load.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCpu0Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCpu0Load.ForeColor = System.Drawing.Color.Gold
        Me.LabelCpu0Load.Location = New System.Drawing.Point(0, 202)
        Me.LabelCpu0Load.Name = "LabelCpu0Load"
        Me.LabelCpu0Load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCpu0Load.Size = New System.Drawing.Size(48, 17)
        Me.LabelCpu0Load.TabIndex = 1
        Me.LabelCpu0Load.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelBack0
        '
        Me.PanelBack0.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBack0.BackColor = System.Drawing.Color.LightGreen
        Me.PanelBack0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PanelBack0.Location = New System.Drawing.Point(8, 10)
        Me.PanelBack0.Name = "PanelBack0"
        Me.PanelBack0.Size = New System.Drawing.Size(28, 185)
        Me.PanelBack0.TabIndex = 2
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.lbPercentagePagefileRam)
        Me.GroupBox15.Controls.Add(Me.lbTotalPageFileRAM)
        Me.GroupBox15.Controls.Add(Me.pbUsedPagefile)
        Me.GroupBox15.Controls.Add(Me.lbUsedPagefileRAM)
        Me.GroupBox15.Controls.Add(Me.Label33)
        Me.GroupBox15.Controls.Add(Me.lbPercentageUsedRam)
        Me.GroupBox15.Controls.Add(Me.pbUsedRAM)
        Me.GroupBox15.Controls.Add(Me.lbUsedPhysRAM)
        Me.GroupBox15.Controls.Add(Me.lbTotalPhysRAM)
        Me.GroupBox15.Controls.Add(Me.Label34)
        Me.GroupBox15.Location = New System.Drawing.Point(5, 15)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(834, 101)
        Me.GroupBox15.TabIndex = 31
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "RAM and Pagefile"
        '
        'lbPercentagePagefileRam
        '
        Me.lbPercentagePagefileRam.Location = New System.Drawing.Point(134, 78)
        Me.lbPercentagePagefileRam.Name = "lbPercentagePagefileRam"
        Me.lbPercentagePagefileRam.Size = New System.Drawing.Size(33, 16)
        Me.lbPercentagePagefileRam.TabIndex = 24
        Me.lbPercentagePagefileRam.Text = "---"
        '
        'lbTotalPageFileRAM
        '
        Me.lbTotalPageFileRAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalPageFileRAM.Location = New System.Drawing.Point(733, 78)
        Me.lbTotalPageFileRAM.Name = "lbTotalPageFileRAM"
        Me.lbTotalPageFileRAM.Size = New System.Drawing.Size(95, 16)
        Me.lbTotalPageFileRAM.TabIndex = 23
        Me.lbTotalPageFileRAM.Text = "---"
        Me.lbTotalPageFileRAM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pbUsedPagefile
        '
        Me.pbUsedPagefile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbUsedPagefile.Location = New System.Drawing.Point(15, 63)
        Me.pbUsedPagefile.Name = "pbUsedPagefile"
        Me.pbUsedPagefile.Size = New System.Drawing.Size(813, 12)
        Me.pbUsedPagefile.TabIndex = 20
        '
        'lbUsedPagefileRAM
        '
        Me.lbUsedPagefileRAM.Location = New System.Drawing.Point(372, 78)
        Me.lbUsedPagefileRAM.Name = "lbUsedPagefileRAM"
        Me.lbUsedPagefileRAM.Size = New System.Drawing.Size(95, 16)
        Me.lbUsedPagefileRAM.TabIndex = 21
        Me.lbUsedPagefileRAM.Text = "---"
        Me.lbUsedPagefileRAM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(16, 78)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 16)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Used Pagefile"
        '
        'lbPercentageUsedRam
        '
        Me.lbPercentageUsedRam.Location = New System.Drawing.Point(134, 34)
        Me.lbPercentageUsedRam.Name = "lbPercentageUsedRam"
        Me.lbPercentageUsedRam.Size = New System.Drawing.Size(33, 16)
        Me.lbPercentageUsedRam.TabIndex = 18
        Me.lbPercentageUsedRam.Text = "---"
        '
        'pbUsedRAM
        '
        Me.pbUsedRAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbUsedRAM.Location = New System.Drawing.Point(15, 19)
        Me.pbUsedRAM.Name = "pbUsedRAM"
        Me.pbUsedRAM.Size = New System.Drawing.Size(813, 12)
        Me.pbUsedRAM.TabIndex = 15
        '
        'lbUsedPhysRAM
        '
        Me.lbUsedPhysRAM.Location = New System.Drawing.Point(372, 34)
        Me.lbUsedPhysRAM.Name = "lbUsedPhysRAM"
        Me.lbUsedPhysRAM.Size = New System.Drawing.Size(95, 16)
        Me.lbUsedPhysRAM.TabIndex = 17
        Me.lbUsedPhysRAM.Text = "---"
        Me.lbUsedPhysRAM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbTotalPhysRAM
        '
        Me.lbTotalPhysRAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalPhysRAM.Location = New System.Drawing.Point(733, 34)
        Me.lbTotalPhysRAM.Name = "lbTotalPhysRAM"
        Me.lbTotalPhysRAM.Size = New System.Drawing.Size(95, 16)
        Me.lbTotalPhysRAM.TabIndex = 16
        Me.lbTotalPhysRAM.Text = "---"
        Me.lbTotalPhysRAM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(16, 34)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(112, 16)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Used Physical RAM"
        '
        'tbPerformanceCounters
        '
        Me.tbPerformanceCounters.Controls.Add(Me.txtCounterValue)
        Me.tbPerformanceCounters.Controls.Add(Me.txtCounterType)
        Me.tbPerformanceCounters.Controls.Add(Me.cboCategories)
        Me.tbPerformanceCounters.Controls.Add(Me.cboCounters)
        Me.tbPerformanceCounters.Controls.Add(Me.txtBuiltInOrCustom)
        Me.tbPerformanceCounters.Controls.Add(Me.lblBuiltInOrCustom)
        Me.tbPerformanceCounters.Controls.Add(Me.Label4)
        Me.tbPerformanceCounters.Controls.Add(Me.txtCounterHelp)
        Me.tbPerformanceCounters.Controls.Add(Me.lblCounterType)
        Me.tbPerformanceCounters.Controls.Add(Me.Label6)
        Me.tbPerformanceCounters.Controls.Add(Me.Label7)
        Me.tbPerformanceCounters.Controls.Add(Me.lblSelectTimer)
        Me.tbPerformanceCounters.Controls.Add(Me.btnRefreshCategories)
        Me.tbPerformanceCounters.Location = New System.Drawing.Point(4, 22)
        Me.tbPerformanceCounters.Name = "tbPerformanceCounters"
        Me.tbPerformanceCounters.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPerformanceCounters.Size = New System.Drawing.Size(844, 582)
        Me.tbPerformanceCounters.TabIndex = 9
        Me.tbPerformanceCounters.Text = "   Performance   "
        Me.tbPerformanceCounters.UseVisualStyleBackColor = True
        '
        'txtCounterValue
        '
        Me.txtCounterValue.AccessibleDescription = "TextBox displaying the counter value."
        Me.txtCounterValue.AccessibleName = "Counter Value TextBox"
        Me.txtCounterValue.Location = New System.Drawing.Point(104, 236)
        Me.txtCounterValue.Name = "txtCounterValue"
        Me.txtCounterValue.Size = New System.Drawing.Size(306, 20)
        Me.txtCounterValue.TabIndex = 53
        Me.txtCounterValue.TabStop = False
        '
        'txtCounterType
        '
        Me.txtCounterType.AccessibleDescription = "TextBox displaying the counter type."
        Me.txtCounterType.AccessibleName = "Counter Type TextBox"
        Me.txtCounterType.Location = New System.Drawing.Point(499, 197)
        Me.txtCounterType.Name = "txtCounterType"
        Me.txtCounterType.Size = New System.Drawing.Size(337, 20)
        Me.txtCounterType.TabIndex = 55
        Me.txtCounterType.TabStop = False
        '
        'cboCategories
        '
        Me.cboCategories.AccessibleDescription = "Combo Box allowing user to select a category."
        Me.cboCategories.AccessibleName = "Select Category ComboBox"
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.ItemHeight = 13
        Me.cboCategories.Location = New System.Drawing.Point(104, 11)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(306, 21)
        Me.cboCategories.TabIndex = 44
        '
        'cboCounters
        '
        Me.cboCounters.AccessibleDescription = "Combo Box allowing user to select a counter."
        Me.cboCounters.AccessibleName = "Select Counter ComboBox"
        Me.cboCounters.FormattingEnabled = True
        Me.cboCounters.ItemHeight = 13
        Me.cboCounters.Location = New System.Drawing.Point(499, 11)
        Me.cboCounters.Name = "cboCounters"
        Me.cboCounters.Size = New System.Drawing.Size(339, 21)
        Me.cboCounters.TabIndex = 46
        '
        'txtBuiltInOrCustom
        '
        Me.txtBuiltInOrCustom.AccessibleDescription = "TextBox displaying the value for a custom counter"
        Me.txtBuiltInOrCustom.AccessibleName = "CustomCounter TextBox"
        Me.txtBuiltInOrCustom.Enabled = False
        Me.txtBuiltInOrCustom.Location = New System.Drawing.Point(104, 197)
        Me.txtBuiltInOrCustom.Name = "txtBuiltInOrCustom"
        Me.txtBuiltInOrCustom.Size = New System.Drawing.Size(306, 20)
        Me.txtBuiltInOrCustom.TabIndex = 48
        '
        'lblBuiltInOrCustom
        '
        Me.lblBuiltInOrCustom.AccessibleDescription = "Label with text 'Built-In or Custom Counter'"
        Me.lblBuiltInOrCustom.AccessibleName = "Custom Counter Label"
        Me.lblBuiltInOrCustom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBuiltInOrCustom.Location = New System.Drawing.Point(6, 185)
        Me.lblBuiltInOrCustom.Name = "lblBuiltInOrCustom"
        Me.lblBuiltInOrCustom.Size = New System.Drawing.Size(108, 38)
        Me.lblBuiltInOrCustom.TabIndex = 47
        Me.lblBuiltInOrCustom.Text = "Built-In or " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Custom Counter:"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = "Label with text 'Counter Help'"
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(6, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 23)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Counter Help:"
        '
        'txtCounterHelp
        '
        Me.txtCounterHelp.AccessibleDescription = "TextBox displaying the counter help or description."
        Me.txtCounterHelp.AccessibleName = "Counter Help TextBox"
        Me.txtCounterHelp.Location = New System.Drawing.Point(104, 39)
        Me.txtCounterHelp.Multiline = True
        Me.txtCounterHelp.Name = "txtCounterHelp"
        Me.txtCounterHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCounterHelp.Size = New System.Drawing.Size(732, 143)
        Me.txtCounterHelp.TabIndex = 57
        Me.txtCounterHelp.TabStop = False
        '
        'lblCounterType
        '
        Me.lblCounterType.AccessibleDescription = "Label with text 'Counter Type'"
        Me.lblCounterType.AccessibleName = "Counter Type Label"
        Me.lblCounterType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCounterType.Location = New System.Drawing.Point(416, 200)
        Me.lblCounterType.Name = "lblCounterType"
        Me.lblCounterType.Size = New System.Drawing.Size(100, 23)
        Me.lblCounterType.TabIndex = 54
        Me.lblCounterType.Text = "Counter Type:"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = "Label with text 'Counter Value'"
        Me.Label6.AccessibleName = "Counter Value Label"
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(6, 239)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Counter Value:"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = "Label with text 'Select Category'"
        Me.Label7.AccessibleName = "Select Category Label"
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(6, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 23)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Select Category:"
        '
        'lblSelectTimer
        '
        Me.lblSelectTimer.AccessibleDescription = "Label with text 'Select Counter'"
        Me.lblSelectTimer.AccessibleName = "Select Counter Label"
        Me.lblSelectTimer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSelectTimer.Location = New System.Drawing.Point(416, 14)
        Me.lblSelectTimer.Name = "lblSelectTimer"
        Me.lblSelectTimer.Size = New System.Drawing.Size(94, 23)
        Me.lblSelectTimer.TabIndex = 45
        Me.lblSelectTimer.Text = "Select Counter:"
        '
        'btnRefreshCategories
        '
        Me.btnRefreshCategories.AccessibleDescription = "Button to refresh Categories."
        Me.btnRefreshCategories.AccessibleName = "Refresh Categories Button"
        Me.btnRefreshCategories.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefreshCategories.Location = New System.Drawing.Point(644, 234)
        Me.btnRefreshCategories.Name = "btnRefreshCategories"
        Me.btnRefreshCategories.Size = New System.Drawing.Size(192, 23)
        Me.btnRefreshCategories.TabIndex = 58
        Me.btnRefreshCategories.Text = "&Refresh Categories"
        '
        'SMART
        '
        Me.SMART.Controls.Add(Me.btnRescan)
        Me.SMART.Controls.Add(Me.ListView1)
        Me.SMART.Location = New System.Drawing.Point(4, 22)
        Me.SMART.Name = "SMART"
        Me.SMART.Size = New System.Drawing.Size(844, 582)
        Me.SMART.TabIndex = 5
        Me.SMART.Text = "     S.M.A.R.T.     "
        Me.SMART.UseVisualStyleBackColor = True
        '
        'btnRescan
        '
        Me.btnRescan.Location = New System.Drawing.Point(714, 533)
        Me.btnRescan.Name = "btnRescan"
        Me.btnRescan.Size = New System.Drawing.Size(122, 23)
        Me.btnRescan.TabIndex = 9
        Me.btnRescan.Text = "Rescan Disks"
        Me.btnRescan.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(8, 14)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(828, 513)
        Me.ListView1.TabIndex = 8
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 150
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Value/Wert"
        Me.ColumnHeader11.Width = 110
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Worst Value /  schlechtester Wert"
        Me.ColumnHeader12.Width = 200
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "RAW-Value"
        Me.ColumnHeader13.Width = 100
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnRemoveLM)
        Me.TabPage1.Controls.Add(Me.AddToLocalMachine)
        Me.TabPage1.Controls.Add(Me.dgvLM)
        Me.TabPage1.Controls.Add(Me.btnRestoreLM)
        Me.TabPage1.Controls.Add(Me.btnDisableLM)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(844, 582)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   Local Machine   "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnRemoveLM
        '
        Me.btnRemoveLM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveLM.Location = New System.Drawing.Point(714, 534)
        Me.btnRemoveLM.Name = "btnRemoveLM"
        Me.btnRemoveLM.Size = New System.Drawing.Size(122, 23)
        Me.btnRemoveLM.TabIndex = 10
        Me.btnRemoveLM.Text = "Remove a Program"
        Me.btnRemoveLM.UseVisualStyleBackColor = True
        '
        'AddToLocalMachine
        '
        Me.AddToLocalMachine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddToLocalMachine.Location = New System.Drawing.Point(424, 534)
        Me.AddToLocalMachine.Name = "AddToLocalMachine"
        Me.AddToLocalMachine.Size = New System.Drawing.Size(122, 23)
        Me.AddToLocalMachine.TabIndex = 9
        Me.AddToLocalMachine.Text = "Add a Program"
        Me.AddToLocalMachine.UseVisualStyleBackColor = True
        '
        'dgvLM
        '
        Me.dgvLM.AllowUserToAddRows = False
        Me.dgvLM.AllowUserToDeleteRows = False
        Me.dgvLM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvLM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvLM.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvLM.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvLM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvLM.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.dgvLM.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvLM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvLM.Location = New System.Drawing.Point(6, 6)
        Me.dgvLM.MultiSelect = False
        Me.dgvLM.Name = "dgvLM"
        Me.dgvLM.RowHeadersVisible = False
        Me.dgvLM.ShowCellToolTips = False
        Me.dgvLM.Size = New System.Drawing.Size(830, 522)
        Me.dgvLM.TabIndex = 8
        Me.dgvLM.TabStop = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "path"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Program (Displayname)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 140
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "active"
        Me.DataGridViewCheckBoxColumn2.FalseValue = "false"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Active"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.TrueValue = "true"
        Me.DataGridViewCheckBoxColumn2.Width = 49
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ExePath"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Path and Arguments (Exe-File)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'btnRestoreLM
        '
        Me.btnRestoreLM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestoreLM.Enabled = False
        Me.btnRestoreLM.Location = New System.Drawing.Point(633, 534)
        Me.btnRestoreLM.Name = "btnRestoreLM"
        Me.btnRestoreLM.Size = New System.Drawing.Size(75, 23)
        Me.btnRestoreLM.TabIndex = 5
        Me.btnRestoreLM.Text = "Restore All"
        Me.btnRestoreLM.UseVisualStyleBackColor = True
        '
        'btnDisableLM
        '
        Me.btnDisableLM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisableLM.Location = New System.Drawing.Point(552, 534)
        Me.btnDisableLM.Name = "btnDisableLM"
        Me.btnDisableLM.Size = New System.Drawing.Size(75, 23)
        Me.btnDisableLM.TabIndex = 4
        Me.btnDisableLM.Text = "Disable All"
        Me.btnDisableLM.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnRemoveCU)
        Me.TabPage2.Controls.Add(Me.AddToCurrentUser)
        Me.TabPage2.Controls.Add(Me.dgvCU)
        Me.TabPage2.Controls.Add(Me.btnRestoreCU)
        Me.TabPage2.Controls.Add(Me.btnDisableCU)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(844, 582)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   CurrentUser  "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnRemoveCU
        '
        Me.btnRemoveCU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveCU.Location = New System.Drawing.Point(714, 534)
        Me.btnRemoveCU.Name = "btnRemoveCU"
        Me.btnRemoveCU.Size = New System.Drawing.Size(122, 23)
        Me.btnRemoveCU.TabIndex = 12
        Me.btnRemoveCU.Text = "Remove a Program"
        Me.btnRemoveCU.UseVisualStyleBackColor = True
        '
        'AddToCurrentUser
        '
        Me.AddToCurrentUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddToCurrentUser.Location = New System.Drawing.Point(424, 534)
        Me.AddToCurrentUser.Name = "AddToCurrentUser"
        Me.AddToCurrentUser.Size = New System.Drawing.Size(122, 23)
        Me.AddToCurrentUser.TabIndex = 11
        Me.AddToCurrentUser.Text = "Add a Program"
        Me.AddToCurrentUser.UseVisualStyleBackColor = True
        '
        'dgvCU
        '
        Me.dgvCU.AllowUserToAddRows = False
        Me.dgvCU.AllowUserToDeleteRows = False
        Me.dgvCU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCU.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvCU.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvCU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCU.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgvCU.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvCU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.ExePath})
        Me.dgvCU.Location = New System.Drawing.Point(6, 6)
        Me.dgvCU.MultiSelect = False
        Me.dgvCU.Name = "dgvCU"
        Me.dgvCU.RowHeadersVisible = False
        Me.dgvCU.ShowCellToolTips = False
        Me.dgvCU.Size = New System.Drawing.Size(830, 522)
        Me.dgvCU.TabIndex = 10
        Me.dgvCU.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "path"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Program (Displayname)"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "active"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "false"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Active"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.TrueValue = "true"
        Me.DataGridViewCheckBoxColumn1.Width = 49
        '
        'ExePath
        '
        Me.ExePath.DataPropertyName = "ExePath"
        Me.ExePath.HeaderText = "Path and Arguments (Exe-File)"
        Me.ExePath.Name = "ExePath"
        '
        'btnRestoreCU
        '
        Me.btnRestoreCU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestoreCU.Enabled = False
        Me.btnRestoreCU.Location = New System.Drawing.Point(633, 534)
        Me.btnRestoreCU.Name = "btnRestoreCU"
        Me.btnRestoreCU.Size = New System.Drawing.Size(75, 23)
        Me.btnRestoreCU.TabIndex = 9
        Me.btnRestoreCU.Text = "Restore All"
        Me.btnRestoreCU.UseVisualStyleBackColor = True
        '
        'btnDisableCU
        '
        Me.btnDisableCU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisableCU.Location = New System.Drawing.Point(552, 534)
        Me.btnDisableCU.Name = "btnDisableCU"
        Me.btnDisableCU.Size = New System.Drawing.Size(75, 23)
        Me.btnDisableCU.TabIndex = 8
        Me.btnDisableCU.Text = "Disable All"
        Me.btnDisableCU.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LinkLabel2)
        Me.TabPage4.Controls.Add(Me.cmdResume)
        Me.TabPage4.Controls.Add(Me.cmdPause)
        Me.TabPage4.Controls.Add(Me.cmdStop)
        Me.TabPage4.Controls.Add(Me.cmdStart)
        Me.TabPage4.Controls.Add(Me.lvServices)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(844, 582)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "   Service-Manager  "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(768, 531)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel2.TabIndex = 33
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Refresh View"
        '
        'cmdResume
        '
        Me.cmdResume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdResume.AutoSize = True
        Me.cmdResume.Location = New System.Drawing.Point(320, 531)
        Me.cmdResume.Name = "cmdResume"
        Me.cmdResume.Size = New System.Drawing.Size(85, 13)
        Me.cmdResume.TabIndex = 32
        Me.cmdResume.TabStop = True
        Me.cmdResume.Text = "Resume Service"
        '
        'cmdPause
        '
        Me.cmdPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPause.AutoSize = True
        Me.cmdPause.Location = New System.Drawing.Point(204, 531)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.Size = New System.Drawing.Size(76, 13)
        Me.cmdPause.TabIndex = 31
        Me.cmdPause.TabStop = True
        Me.cmdPause.Text = "Pause Service"
        '
        'cmdStop
        '
        Me.cmdStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStop.AutoSize = True
        Me.cmdStop.Location = New System.Drawing.Point(100, 531)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(74, 13)
        Me.cmdStop.TabIndex = 30
        Me.cmdStop.TabStop = True
        Me.cmdStop.Text = "Stopp Service"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.AutoSize = True
        Me.cmdStart.Location = New System.Drawing.Point(4, 531)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(68, 13)
        Me.cmdStart.TabIndex = 29
        Me.cmdStart.TabStop = True
        Me.cmdStart.Text = "Start Service"
        '
        'lvServices
        '
        Me.lvServices.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lvServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chStatus, Me.chSvcType})
        Me.lvServices.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvServices.FullRowSelect = True
        Me.lvServices.HideSelection = False
        Me.lvServices.Location = New System.Drawing.Point(3, 3)
        Me.lvServices.MultiSelect = False
        Me.lvServices.Name = "lvServices"
        Me.lvServices.Size = New System.Drawing.Size(838, 522)
        Me.lvServices.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvServices.TabIndex = 24
        Me.lvServices.UseCompatibleStateImageBehavior = False
        Me.lvServices.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 323
        '
        'chStatus
        '
        Me.chStatus.Text = "Status"
        Me.chStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chStatus.Width = 120
        '
        'chSvcType
        '
        Me.chSvcType.Text = "Service Type"
        Me.chSvcType.Width = 360
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.LinkLabel3)
        Me.TabPage3.Controls.Add(Me.lbServiceName)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.llManual)
        Me.TabPage3.Controls.Add(Me.llDisabled)
        Me.TabPage3.Controls.Add(Me.llAuto)
        Me.TabPage3.Controls.Add(Me.ListViewStarttype)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(844, 582)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "   Service-Properties  "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(322, 532)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(79, 13)
        Me.LinkLabel3.TabIndex = 38
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Get Start-Mode"
        '
        'lbServiceName
        '
        Me.lbServiceName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbServiceName.AutoSize = True
        Me.lbServiceName.ForeColor = System.Drawing.Color.Red
        Me.lbServiceName.Location = New System.Drawing.Point(82, 532)
        Me.lbServiceName.Name = "lbServiceName"
        Me.lbServiceName.Size = New System.Drawing.Size(10, 13)
        Me.lbServiceName.TabIndex = 37
        Me.lbServiceName.Text = "-"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(1, 532)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Dienstname:"
        '
        'llManual
        '
        Me.llManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llManual.AutoSize = True
        Me.llManual.Location = New System.Drawing.Point(729, 532)
        Me.llManual.Name = "llManual"
        Me.llManual.Size = New System.Drawing.Size(109, 13)
        Me.llManual.TabIndex = 35
        Me.llManual.TabStop = True
        Me.llManual.Text = "Set Starttype: Manual"
        '
        'llDisabled
        '
        Me.llDisabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llDisabled.AutoSize = True
        Me.llDisabled.Location = New System.Drawing.Point(583, 532)
        Me.llDisabled.Name = "llDisabled"
        Me.llDisabled.Size = New System.Drawing.Size(118, 13)
        Me.llDisabled.TabIndex = 34
        Me.llDisabled.TabStop = True
        Me.llDisabled.Text = "Disable Start of Service"
        '
        'llAuto
        '
        Me.llAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llAuto.AutoSize = True
        Me.llAuto.Location = New System.Drawing.Point(426, 532)
        Me.llAuto.Name = "llAuto"
        Me.llAuto.Size = New System.Drawing.Size(121, 13)
        Me.llAuto.TabIndex = 33
        Me.llAuto.TabStop = True
        Me.llAuto.Text = "Set Starttype: Automatic"
        '
        'ListViewStarttype
        '
        Me.ListViewStarttype.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ListViewStarttype.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader1})
        Me.ListViewStarttype.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListViewStarttype.FullRowSelect = True
        Me.ListViewStarttype.HideSelection = False
        Me.ListViewStarttype.Location = New System.Drawing.Point(3, 3)
        Me.ListViewStarttype.MultiSelect = False
        Me.ListViewStarttype.Name = "ListViewStarttype"
        Me.ListViewStarttype.Size = New System.Drawing.Size(838, 522)
        Me.ListViewStarttype.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewStarttype.TabIndex = 28
        Me.ListViewStarttype.UseCompatibleStateImageBehavior = False
        Me.ListViewStarttype.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Service-Name"
        Me.ColumnHeader6.Width = 237
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Display-Name (Anzeigename)"
        Me.ColumnHeader7.Width = 367
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Status"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "StartMode (Startart)"
        Me.ColumnHeader1.Width = 111
        '
        'tbPrefetch
        '
        Me.tbPrefetch.Controls.Add(Me.lvPrefetch)
        Me.tbPrefetch.Controls.Add(Me.cbLargeSystemCache)
        Me.tbPrefetch.Controls.Add(Me.cbDisablePagingExecutive)
        Me.tbPrefetch.Controls.Add(Me.cbBootOptimize)
        Me.tbPrefetch.Controls.Add(Me.cbOptimizeComplete)
        Me.tbPrefetch.Controls.Add(Me.LinkLabel1)
        Me.tbPrefetch.Controls.Add(Me.llRefreshView)
        Me.tbPrefetch.Controls.Add(Me.llClearPrefetchedFiles)
        Me.tbPrefetch.Controls.Add(Me.Label8)
        Me.tbPrefetch.Controls.Add(Me.cbPrefetch)
        Me.tbPrefetch.Controls.Add(Me.Label2)
        Me.tbPrefetch.Controls.Add(Me.cbSuperfetch)
        Me.tbPrefetch.Location = New System.Drawing.Point(4, 22)
        Me.tbPrefetch.Name = "tbPrefetch"
        Me.tbPrefetch.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPrefetch.Size = New System.Drawing.Size(844, 582)
        Me.tbPrefetch.TabIndex = 4
        Me.tbPrefetch.Text = "   Pre-/Super-Fetch  "
        Me.tbPrefetch.UseVisualStyleBackColor = True
        '
        'lvPrefetch
        '
        Me.lvPrefetch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPrefetch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader9})
        Me.lvPrefetch.LargeImageList = Me.ImageList1
        Me.lvPrefetch.Location = New System.Drawing.Point(171, 6)
        Me.lvPrefetch.Name = "lvPrefetch"
        Me.lvPrefetch.Size = New System.Drawing.Size(667, 570)
        Me.lvPrefetch.SmallImageList = Me.ImageList1
        Me.lvPrefetch.StateImageList = Me.ImageList1
        Me.lvPrefetch.TabIndex = 37
        Me.lvPrefetch.UseCompatibleStateImageBehavior = False
        Me.lvPrefetch.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 208
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "List Write Access"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 124
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Creation Time"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 136
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Attributes"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 108
        '
        'cbLargeSystemCache
        '
        Me.cbLargeSystemCache.AutoSize = True
        Me.cbLargeSystemCache.Enabled = False
        Me.cbLargeSystemCache.Location = New System.Drawing.Point(8, 44)
        Me.cbLargeSystemCache.Name = "cbLargeSystemCache"
        Me.cbLargeSystemCache.Size = New System.Drawing.Size(146, 17)
        Me.cbLargeSystemCache.TabIndex = 34
        Me.cbLargeSystemCache.Text = "Use Large System Cache"
        Me.cbLargeSystemCache.UseVisualStyleBackColor = True
        '
        'cbDisablePagingExecutive
        '
        Me.cbDisablePagingExecutive.AutoSize = True
        Me.cbDisablePagingExecutive.Enabled = False
        Me.cbDisablePagingExecutive.Location = New System.Drawing.Point(8, 67)
        Me.cbDisablePagingExecutive.Name = "cbDisablePagingExecutive"
        Me.cbDisablePagingExecutive.Size = New System.Drawing.Size(147, 17)
        Me.cbDisablePagingExecutive.TabIndex = 36
        Me.cbDisablePagingExecutive.Text = "Disable Paging Executive"
        Me.cbDisablePagingExecutive.UseVisualStyleBackColor = True
        '
        'cbBootOptimize
        '
        Me.cbBootOptimize.AutoSize = True
        Me.cbBootOptimize.Enabled = False
        Me.cbBootOptimize.Location = New System.Drawing.Point(8, 90)
        Me.cbBootOptimize.Name = "cbBootOptimize"
        Me.cbBootOptimize.Size = New System.Drawing.Size(108, 30)
        Me.cbBootOptimize.TabIndex = 33
        Me.cbBootOptimize.Text = "Boot Optimize " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Function enabled"
        Me.cbBootOptimize.UseVisualStyleBackColor = True
        '
        'cbOptimizeComplete
        '
        Me.cbOptimizeComplete.AutoSize = True
        Me.cbOptimizeComplete.Enabled = False
        Me.cbOptimizeComplete.Location = New System.Drawing.Point(8, 126)
        Me.cbOptimizeComplete.Name = "cbOptimizeComplete"
        Me.cbOptimizeComplete.Size = New System.Drawing.Size(137, 17)
        Me.cbOptimizeComplete.TabIndex = 35
        Me.cbOptimizeComplete.Text = "Boot Optimize complete"
        Me.cbOptimizeComplete.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 523)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(130, 13)
        Me.LinkLabel1.TabIndex = 32
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Prefetch/Superfetch Infos"
        '
        'llRefreshView
        '
        Me.llRefreshView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llRefreshView.AutoSize = True
        Me.llRefreshView.Location = New System.Drawing.Point(8, 455)
        Me.llRefreshView.Name = "llRefreshView"
        Me.llRefreshView.Size = New System.Drawing.Size(97, 26)
        Me.llRefreshView.TabIndex = 31
        Me.llRefreshView.TabStop = True
        Me.llRefreshView.Text = "Refresh Window / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aktualisieren"
        '
        'llClearPrefetchedFiles
        '
        Me.llClearPrefetchedFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llClearPrefetchedFiles.AutoSize = True
        Me.llClearPrefetchedFiles.Location = New System.Drawing.Point(8, 387)
        Me.llClearPrefetchedFiles.Name = "llClearPrefetchedFiles"
        Me.llClearPrefetchedFiles.Size = New System.Drawing.Size(131, 26)
        Me.llClearPrefetchedFiles.TabIndex = 30
        Me.llClearPrefetchedFiles.TabStop = True
        Me.llClearPrefetchedFiles.Text = "Clear Prefetching Folder / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prefteched Dateien leeren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(5, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Perfetch (Windows XP™)"
        '
        'cbPrefetch
        '
        Me.cbPrefetch.AutoSize = True
        Me.cbPrefetch.Location = New System.Drawing.Point(8, 228)
        Me.cbPrefetch.Name = "cbPrefetch"
        Me.cbPrefetch.Size = New System.Drawing.Size(121, 17)
        Me.cbPrefetch.TabIndex = 26
        Me.cbPrefetch.Text = "Prefetching enabled"
        Me.cbPrefetch.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(5, 255)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Superfetch (Windows Vista™)"
        '
        'cbSuperfetch
        '
        Me.cbSuperfetch.AutoSize = True
        Me.cbSuperfetch.Location = New System.Drawing.Point(8, 271)
        Me.cbSuperfetch.Name = "cbSuperfetch"
        Me.cbSuperfetch.Size = New System.Drawing.Size(119, 17)
        Me.cbSuperfetch.TabIndex = 27
        Me.cbSuperfetch.Text = "Superfetch enabled"
        Me.cbSuperfetch.UseVisualStyleBackColor = True
        '
        'bgwStatus
        '
        '
        'TopBorder
        '
        Me.TopBorder.BackgroundImage = My.Resources.Resources.logo_blau_150
        Me.TopBorder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TopBorder.Controls.Add(Me.Panel1)
        Me.TopBorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBorder.Location = New System.Drawing.Point(0, 0)
        Me.TopBorder.Name = "TopBorder"
        Me.TopBorder.Size = New System.Drawing.Size(852, 23)
        Me.TopBorder.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnInfo)
        Me.Panel1.Controls.Add(Me.btnMax)
        Me.Panel1.Controls.Add(Me.btnNormalState)
        Me.Panel1.Controls.Add(Me.btnMin)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(733, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 23)
        Me.Panel1.TabIndex = 2
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'PerformanceCounterCpu1
        '
        Me.PerformanceCounterCpu1.CategoryName = "Processor"
        Me.PerformanceCounterCpu1.CounterName = "% Processor Time"
        Me.PerformanceCounterCpu1.InstanceName = "1"
        '
        'PerformanceCounterCpu0
        '
        Me.PerformanceCounterCpu0.CategoryName = "Processor"
        Me.PerformanceCounterCpu0.CounterName = "% Processor Time"
        Me.PerformanceCounterCpu0.InstanceName = "0"
        '
        'PerformanceCounterCPU2
        '
        Me.PerformanceCounterCPU2.CategoryName = "Processor"
        Me.PerformanceCounterCPU2.CounterName = "% Processor Time"
        Me.PerformanceCounterCPU2.InstanceName = "2"
        '
        'PerformanceCounterCPU3
        '
        Me.PerformanceCounterCPU3.CategoryName = "Processor"
        Me.PerformanceCounterCPU3.CounterName = "% Processor Time"
        Me.PerformanceCounterCPU3.InstanceName = "3"
        '
        'PerformanceCounterCPUTotal
        '
        Me.PerformanceCounterCPUTotal.CategoryName = "Processor"
        Me.PerformanceCounterCPUTotal.CounterName = "% Processor Time"
        Me.PerformanceCounterCPUTotal.InstanceName = "_Total"
        '
        'TimerCpuLoad
        '
        Me.TimerCpuLoad.Interval = 500
        '
        'TimerUpdate
        '
        Me.TimerUpdate.Interval = 500
        '
        'tmrUpdateUI
        '
        '
        'ToolStripRegister
        '
        Me.ToolStripRegister.Name = "ToolStripRegister"
        Me.ToolStripRegister.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripRegister.Text = "Register Product"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(852, 680)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TopBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(852, 680)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LANVITRO® Management Tools"
        Me.ToolTip1.SetToolTip(Me, "LANVITRO® Management Tools")
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tbUtilization.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        CType(Me.PictureBoxPageFileStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.PanelCpuTotalLoad.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.PanelCpu3Load.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.PanelCpu2Load.ResumeLayout(False)
        Me.GroupBoxCpu1Load.ResumeLayout(False)
        Me.PanelCpu1Load.ResumeLayout(False)
        Me.GroupBoxCpu0Load.ResumeLayout(False)
        Me.PanelCpu0Load.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.tbPerformanceCounters.ResumeLayout(False)
        Me.tbPerformanceCounters.PerformLayout()
        Me.SMART.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvLM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvCU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tbPrefetch.ResumeLayout(False)
        Me.tbPrefetch.PerformLayout()
        Me.TopBorder.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PerformanceCounterCpu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerformanceCounterCpu0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerformanceCounterCPU2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerformanceCounterCPU3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerformanceCounterCPUTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
