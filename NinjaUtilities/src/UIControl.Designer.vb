Imports DevComponents.DotNetBar

Partial Class UIControl
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UIControl))
        Me.mnuJunk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIgnore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalyze = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenContainingFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbDisp = New System.Windows.Forms.Label()
        Me.lbJunkLabel = New System.Windows.Forms.Label()
        Me.lbTotalScanned = New System.Windows.Forms.Label()
        Me.lbEach = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.btnSelectAll = New DevComponents.DotNetBar.ButtonX()
        Me.btnStop = New DevComponents.DotNetBar.ButtonX()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnAnalyse = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.btnStartupRefresh = New DevComponents.DotNetBar.ButtonX()
        Me.strtRemove = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnEndProcess = New DevComponents.DotNetBar.ButtonX()
        Me.btnRefresh = New DevComponents.DotNetBar.ButtonX()
        Me.btnMalicious = New DevComponents.DotNetBar.ButtonX()
        Me.settings = New System.Windows.Forms.Panel()
        Me.boxMisc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxRecent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxDumps = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxLogs = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxIECache = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxIEHistory = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxIECookies = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxFolderConfig = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxGames = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxThumbs = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxMac = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTorrent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTemp = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtSize = New System.Windows.Forms.Label()
        Me.lbStat = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbNumF = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.AnalysisWorker = New System.ComponentModel.BackgroundWorker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.lbStartup = New System.Windows.Forms.ListView()
        Me.mnuStartup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubmitDefinitionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lb = New System.Windows.Forms.ListView()
        Me.MainProgress = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.jnkTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.panelOldChromeRemover = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.PanelCCleaner = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCCEnhancer = New DevComponents.DotNetBar.ButtonX()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnFileAnalyzr = New DevComponents.DotNetBar.ButtonX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFolderClean = New DevComponents.DotNetBar.ButtonX()
        Me.toolsTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ImmunizeProgress = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.lbDef = New System.Windows.Forms.ListBox()
        Me.lbHosts = New System.Windows.Forms.ListBox()
        Me.lbImmunize = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New DevComponents.DotNetBar.ButtonX()
        Me.btnImmunize = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.strtTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbProcess = New System.Windows.Forms.CheckedListBox()
        Me.ProgressBar1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.procTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImmunizeWorker = New System.ComponentModel.BackgroundWorker()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.mnuTop = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.mnuJunk.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.settings.SuspendLayout()
        Me.mnuStartup.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.panelOldChromeRemover.SuspendLayout()
        Me.PanelCCleaner.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuTop.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuJunk
        '
        Me.mnuJunk.DropShadowEnabled = False
        Me.mnuJunk.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete, Me.mnuIgnore, Me.mnuAnalyze, Me.OpenContainingFolderToolStripMenuItem})
        Me.mnuJunk.Name = "mnuJunk"
        Me.mnuJunk.ShowImageMargin = False
        Me.mnuJunk.Size = New System.Drawing.Size(177, 92)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(176, 22)
        Me.mnuDelete.Text = "删除文件"
        '
        'mnuIgnore
        '
        Me.mnuIgnore.Name = "mnuIgnore"
        Me.mnuIgnore.Size = New System.Drawing.Size(176, 22)
        Me.mnuIgnore.Text = "添加到忽略列表"
        '
        'mnuAnalyze
        '
        Me.mnuAnalyze.Name = "mnuAnalyze"
        Me.mnuAnalyze.Size = New System.Drawing.Size(176, 22)
        Me.mnuAnalyze.Text = "分析文件"
        '
        'OpenContainingFolderToolStripMenuItem
        '
        Me.OpenContainingFolderToolStripMenuItem.Name = "OpenContainingFolderToolStripMenuItem"
        Me.OpenContainingFolderToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.OpenContainingFolderToolStripMenuItem.Text = "打开所在的文件夹"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 293)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "扫描结果："
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Location = New System.Drawing.Point(4, 324)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(70, 15)
        Me.lbDisp.TabIndex = 17
        Me.lbDisp.Text = "找到的文件："
        '
        'lbJunkLabel
        '
        Me.lbJunkLabel.AutoSize = True
        Me.lbJunkLabel.Location = New System.Drawing.Point(4, 339)
        Me.lbJunkLabel.Name = "lbJunkLabel"
        Me.lbJunkLabel.Size = New System.Drawing.Size(60, 15)
        Me.lbJunkLabel.TabIndex = 21
        Me.lbJunkLabel.Text = "垃圾大小："
        '
        'lbTotalScanned
        '
        Me.lbTotalScanned.AutoSize = True
        Me.lbTotalScanned.Location = New System.Drawing.Point(4, 309)
        Me.lbTotalScanned.Name = "lbTotalScanned"
        Me.lbTotalScanned.Size = New System.Drawing.Size(81, 15)
        Me.lbTotalScanned.TabIndex = 19
        Me.lbTotalScanned.Text = "文件扫描中："
        '
        'lbEach
        '
        Me.lbEach.AutoSize = True
        Me.lbEach.Location = New System.Drawing.Point(88, 309)
        Me.lbEach.Name = "lbEach"
        Me.lbEach.Size = New System.Drawing.Size(13, 15)
        Me.lbEach.TabIndex = 20
        Me.lbEach.Text = "0"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.btnSelectAll)
        Me.Panel11.Controls.Add(Me.btnStop)
        Me.Panel11.Controls.Add(Me.btnClear)
        Me.Panel11.Controls.Add(Me.btnAnalyse)
        Me.Panel11.Controls.Add(Me.PictureBox2)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(0, 366)
        Me.Panel11.MaximumSize = New System.Drawing.Size(0, 35)
        Me.Panel11.MinimumSize = New System.Drawing.Size(0, 35)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(736, 35)
        Me.Panel11.TabIndex = 10
        '
        'btnSelectAll
        '
        Me.btnSelectAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelectAll.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnSelectAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.Image = My.Resources.Resources.handicon
        Me.btnSelectAll.Location = New System.Drawing.Point(137, 3)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(128, 29)
        Me.btnSelectAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSelectAll.TabIndex = 19
        Me.btnSelectAll.Text = "     选择全部"
        Me.btnSelectAll.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnStop
        '
        Me.btnStop.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStop.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.ForeColor = System.Drawing.Color.Black
        Me.btnStop.Image = My.Resources.Resources.erroricon
        Me.btnStop.Location = New System.Drawing.Point(405, 3)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(128, 29)
        Me.btnStop.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnStop.TabIndex = 18
        Me.btnStop.Text = "       取消  "
        Me.btnStop.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.btnStop.Visible = False
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.Enabled = False
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Image = My.Resources.Resources.clear
        Me.btnClear.Location = New System.Drawing.Point(271, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(128, 29)
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "删除所选"
        Me.btnClear.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.ToolTip1.SetToolTip(Me.btnClear, "所有已选定的项目将被永久地删除。")
        '
        'btnAnalyse
        '
        Me.btnAnalyse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAnalyse.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnAnalyse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalyse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalyse.ForeColor = System.Drawing.Color.Black
        Me.btnAnalyse.Image = My.Resources.Resources.scan
        Me.btnAnalyse.Location = New System.Drawing.Point(3, 3)
        Me.btnAnalyse.Name = "btnAnalyse"
        Me.btnAnalyse.Size = New System.Drawing.Size(128, 29)
        Me.btnAnalyse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAnalyse.TabIndex = 16
        Me.btnAnalyse.Text = "    扫描磁盘      "
        Me.btnAnalyse.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.ToolTip1.SetToolTip(Me.btnAnalyse, "搜索你的电脑垃圾文件")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = My.Resources.Resources.logo
        Me.PictureBox2.Location = New System.Drawing.Point(604, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(132, 35)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.btnStartupRefresh)
        Me.Panel10.Controls.Add(Me.strtRemove)
        Me.Panel10.Controls.Add(Me.PictureBox3)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 396)
        Me.Panel10.MaximumSize = New System.Drawing.Size(0, 35)
        Me.Panel10.MinimumSize = New System.Drawing.Size(0, 35)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(736, 35)
        Me.Panel10.TabIndex = 3
        '
        'btnStartupRefresh
        '
        Me.btnStartupRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStartupRefresh.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnStartupRefresh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartupRefresh.Image = My.Resources.Resources.refresh
        Me.btnStartupRefresh.Location = New System.Drawing.Point(135, 3)
        Me.btnStartupRefresh.Name = "btnStartupRefresh"
        Me.btnStartupRefresh.Size = New System.Drawing.Size(124, 29)
        Me.btnStartupRefresh.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnStartupRefresh.TabIndex = 18
        Me.btnStartupRefresh.Text = "    刷新列表"
        Me.btnStartupRefresh.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.ToolTip1.SetToolTip(Me.btnStartupRefresh, "重新载入开机启动程序列表和计划任务。")
        '
        'strtRemove
        '
        Me.strtRemove.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.strtRemove.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.strtRemove.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strtRemove.Image = My.Resources.Resources.clear
        Me.strtRemove.Location = New System.Drawing.Point(4, 3)
        Me.strtRemove.Name = "strtRemove"
        Me.strtRemove.Size = New System.Drawing.Size(125, 29)
        Me.strtRemove.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.strtRemove.TabIndex = 17
        Me.strtRemove.Text = "     移除    "
        Me.strtRemove.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.ToolTip1.SetToolTip(Me.strtRemove, "禁止所选的项目自动启动")
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox3.Image = My.Resources.Resources.logo
        Me.PictureBox3.Location = New System.Drawing.Point(604, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(132, 35)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel8.Controls.Add(Me.PictureBox1)
        Me.Panel8.Controls.Add(Me.btnEndProcess)
        Me.Panel8.Controls.Add(Me.btnRefresh)
        Me.Panel8.Controls.Add(Me.btnMalicious)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 396)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(736, 35)
        Me.Panel8.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox1.Image = My.Resources.Resources.logo
        Me.PictureBox1.Location = New System.Drawing.Point(604, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(132, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        '
        'btnEndProcess
        '
        Me.btnEndProcess.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEndProcess.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnEndProcess.Image = My.Resources.Resources.closesmall
        Me.btnEndProcess.Location = New System.Drawing.Point(3, 3)
        Me.btnEndProcess.Name = "btnEndProcess"
        Me.btnEndProcess.Size = New System.Drawing.Size(162, 29)
        Me.btnEndProcess.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnEndProcess.TabIndex = 6
        Me.btnEndProcess.Text = "结束已选的进程"
        Me.btnEndProcess.Tooltip = "强制关闭已选的进程"
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRefresh.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = My.Resources.Resources.refresh
        Me.btnRefresh.Location = New System.Drawing.Point(330, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(124, 29)
        Me.btnRefresh.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRefresh.TabIndex = 8
        Me.btnRefresh.Text = "       刷新"
        Me.btnRefresh.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "重新恢复正在运行的进程列表。")
        '
        'btnMalicious
        '
        Me.btnMalicious.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMalicious.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnMalicious.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMalicious.Image = My.Resources.Resources.scan
        Me.btnMalicious.Location = New System.Drawing.Point(171, 3)
        Me.btnMalicious.Name = "btnMalicious"
        Me.btnMalicious.Size = New System.Drawing.Size(153, 29)
        Me.btnMalicious.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnMalicious.TabIndex = 7
        Me.btnMalicious.Text = "  终止恶意进程"
        Me.btnMalicious.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.btnMalicious.Tooltip = "终止已知正在运行的恶意程序的所有进程。"
        '
        'settings
        '
        Me.settings.AutoScroll = True
        Me.settings.BackColor = System.Drawing.Color.Transparent
        Me.settings.Controls.Add(Me.boxMisc)
        Me.settings.Controls.Add(Me.boxRecent)
        Me.settings.Controls.Add(Me.boxDumps)
        Me.settings.Controls.Add(Me.boxLogs)
        Me.settings.Controls.Add(Me.boxIECache)
        Me.settings.Controls.Add(Me.boxIEHistory)
        Me.settings.Controls.Add(Me.boxIECookies)
        Me.settings.Controls.Add(Me.boxFolderConfig)
        Me.settings.Controls.Add(Me.boxGames)
        Me.settings.Controls.Add(Me.boxThumbs)
        Me.settings.Controls.Add(Me.boxMac)
        Me.settings.Controls.Add(Me.boxTorrent)
        Me.settings.Controls.Add(Me.boxTemp)
        Me.settings.Controls.Add(Me.txtSize)
        Me.settings.Controls.Add(Me.Label10)
        Me.settings.Controls.Add(Me.lbStat)
        Me.settings.Controls.Add(Me.Label11)
        Me.settings.Controls.Add(Me.lbNumF)
        Me.settings.Controls.Add(Me.lbJunkLabel)
        Me.settings.Controls.Add(Me.lbDisp)
        Me.settings.Controls.Add(Me.Label9)
        Me.settings.Controls.Add(Me.lbTotalScanned)
        Me.settings.Controls.Add(Me.lbEach)
        Me.settings.Dock = System.Windows.Forms.DockStyle.Right
        Me.settings.Location = New System.Drawing.Point(576, 0)
        Me.settings.MaximumSize = New System.Drawing.Size(160, 0)
        Me.settings.Name = "设置"
        Me.settings.Size = New System.Drawing.Size(160, 366)
        Me.settings.TabIndex = 15
        '
        'boxMisc
        '
        '
        '
        '
        Me.boxMisc.BackgroundStyle.Class = ""
        Me.boxMisc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxMisc.Checked = True
        Me.boxMisc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxMisc.CheckValue = "Y"
        Me.boxMisc.FocusCuesEnabled = False
        Me.boxMisc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxMisc.Location = New System.Drawing.Point(1, 235)
        Me.boxMisc.Name = "boxMisc"
        Me.boxMisc.Size = New System.Drawing.Size(139, 23)
        Me.boxMisc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxMisc.TabIndex = 54
        Me.boxMisc.Text = "杂项垃圾"
        Me.ToolTip1.SetToolTip(Me.boxMisc, "不适合在其它类别的东西，如冗余的谷歌浏览器文件夹")
        '
        'boxRecent
        '
        '
        '
        '
        Me.boxRecent.BackgroundStyle.Class = ""
        Me.boxRecent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxRecent.Checked = True
        Me.boxRecent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxRecent.CheckValue = "Y"
        Me.boxRecent.FocusCuesEnabled = False
        Me.boxRecent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxRecent.Location = New System.Drawing.Point(1, 217)
        Me.boxRecent.Name = "boxRecent"
        Me.boxRecent.Size = New System.Drawing.Size(139, 23)
        Me.boxRecent.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxRecent.TabIndex = 52
        Me.boxRecent.Text = "最近的文件"
        Me.ToolTip1.SetToolTip(Me.boxRecent, "重置最近使用的Windows文件列表")
        '
        'boxDumps
        '
        '
        '
        '
        Me.boxDumps.BackgroundStyle.Class = ""
        Me.boxDumps.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxDumps.Checked = True
        Me.boxDumps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxDumps.CheckValue = "Y"
        Me.boxDumps.FocusCuesEnabled = False
        Me.boxDumps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxDumps.Location = New System.Drawing.Point(1, 199)
        Me.boxDumps.Name = "boxDumps"
        Me.boxDumps.Size = New System.Drawing.Size(139, 23)
        Me.boxDumps.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxDumps.TabIndex = 51
        Me.boxDumps.Text = "内存转储"
        Me.ToolTip1.SetToolTip(Me.boxDumps, "检测 .dmp 文件和其它错误报告")
        '
        'boxLogs
        '
        '
        '
        '
        Me.boxLogs.BackgroundStyle.Class = ""
        Me.boxLogs.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxLogs.Checked = True
        Me.boxLogs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxLogs.CheckValue = "Y"
        Me.boxLogs.FocusCuesEnabled = False
        Me.boxLogs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxLogs.Location = New System.Drawing.Point(1, 180)
        Me.boxLogs.Name = "boxLogs"
        Me.boxLogs.Size = New System.Drawing.Size(139, 23)
        Me.boxLogs.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxLogs.TabIndex = 50
        Me.boxLogs.Text = "Windows 日志"
        Me.ToolTip1.SetToolTip(Me.boxLogs, "检测Windows日志文件")
        '
        'boxIECache
        '
        '
        '
        '
        Me.boxIECache.BackgroundStyle.Class = ""
        Me.boxIECache.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxIECache.Checked = True
        Me.boxIECache.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxIECache.CheckValue = "Y"
        Me.boxIECache.FocusCuesEnabled = False
        Me.boxIECache.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxIECache.Location = New System.Drawing.Point(1, 144)
        Me.boxIECache.Name = "boxIECache"
        Me.boxIECache.Size = New System.Drawing.Size(139, 23)
        Me.boxIECache.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxIECache.TabIndex = 49
        Me.boxIECache.Text = "浏览器缓存"
        Me.ToolTip1.SetToolTip(Me.boxIECache, "检测主流的浏览器缓存文件")
        '
        'boxIEHistory
        '
        '
        '
        '
        Me.boxIEHistory.BackgroundStyle.Class = ""
        Me.boxIEHistory.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxIEHistory.Checked = True
        Me.boxIEHistory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxIEHistory.CheckValue = "Y"
        Me.boxIEHistory.FocusCuesEnabled = False
        Me.boxIEHistory.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxIEHistory.Location = New System.Drawing.Point(1, 162)
        Me.boxIEHistory.Name = "boxIEHistory"
        Me.boxIEHistory.Size = New System.Drawing.Size(139, 23)
        Me.boxIEHistory.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxIEHistory.TabIndex = 48
        Me.boxIEHistory.Text = "浏览器历史"
        Me.ToolTip1.SetToolTip(Me.boxIEHistory, "检测主流的浏览器浏览历史")
        '
        'boxIECookies
        '
        '
        '
        '
        Me.boxIECookies.BackgroundStyle.Class = ""
        Me.boxIECookies.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxIECookies.Checked = True
        Me.boxIECookies.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxIECookies.CheckValue = "Y"
        Me.boxIECookies.FocusCuesEnabled = False
        Me.boxIECookies.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxIECookies.Location = New System.Drawing.Point(1, 126)
        Me.boxIECookies.Name = "boxIECookies"
        Me.boxIECookies.Size = New System.Drawing.Size(139, 23)
        Me.boxIECookies.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxIECookies.TabIndex = 47
        Me.boxIECookies.Text = "浏览器 Cookies"
        Me.ToolTip1.SetToolTip(Me.boxIECookies, "检测Internet浏览器Cookies")
        '
        'boxFolderConfig
        '
        '
        '
        '
        Me.boxFolderConfig.BackgroundStyle.Class = ""
        Me.boxFolderConfig.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxFolderConfig.FocusCuesEnabled = False
        Me.boxFolderConfig.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxFolderConfig.Location = New System.Drawing.Point(1, 107)
        Me.boxFolderConfig.Name = "boxFolderConfig"
        Me.boxFolderConfig.Size = New System.Drawing.Size(139, 23)
        Me.boxFolderConfig.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxFolderConfig.TabIndex = 46
        Me.boxFolderConfig.Text = "文件夹配置文件"
        Me.ToolTip1.SetToolTip(Me.boxFolderConfig, "检测Windows XP存储文件夹设置的Desktop.ini文件")
        '
        'boxGames
        '
        '
        '
        '
        Me.boxGames.BackgroundStyle.Class = ""
        Me.boxGames.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxGames.Checked = True
        Me.boxGames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxGames.CheckValue = "Y"
        Me.boxGames.FocusCuesEnabled = False
        Me.boxGames.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxGames.Location = New System.Drawing.Point(1, 89)
        Me.boxGames.Name = "boxGames"
        Me.boxGames.Size = New System.Drawing.Size(139, 23)
        Me.boxGames.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxGames.TabIndex = 45
        Me.boxGames.Text = "游戏缓存"
        Me.ToolTip1.SetToolTip(Me.boxGames, "检测主流的游戏临时文件和缓存")
        '
        'boxThumbs
        '
        '
        '
        '
        Me.boxThumbs.BackgroundStyle.Class = ""
        Me.boxThumbs.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxThumbs.Checked = True
        Me.boxThumbs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxThumbs.CheckValue = "Y"
        Me.boxThumbs.FocusCuesEnabled = False
        Me.boxThumbs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxThumbs.Location = New System.Drawing.Point(1, 71)
        Me.boxThumbs.Name = "boxThumbs"
        Me.boxThumbs.Size = New System.Drawing.Size(139, 23)
        Me.boxThumbs.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxThumbs.TabIndex = 43
        Me.boxThumbs.Text = "缩略图缓存"
        Me.ToolTip1.SetToolTip(Me.boxThumbs, "检测Thumbs.db文件和全部的缩略图缓存")
        '
        'boxMac
        '
        '
        '
        '
        Me.boxMac.BackgroundStyle.Class = ""
        Me.boxMac.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxMac.Checked = True
        Me.boxMac.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxMac.CheckValue = "Y"
        Me.boxMac.FocusCuesEnabled = False
        Me.boxMac.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxMac.Location = New System.Drawing.Point(1, 53)
        Me.boxMac.Name = "boxMac"
        Me.boxMac.Size = New System.Drawing.Size(139, 23)
        Me.boxMac.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxMac.TabIndex = 42
        Me.boxMac.Text = "不兼容的文件"
        Me.ToolTip1.SetToolTip(Me.boxMac, "检测未被Windows支持的图标文件格式")
        '
        'boxTorrent
        '
        '
        '
        '
        Me.boxTorrent.BackgroundStyle.Class = ""
        Me.boxTorrent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxTorrent.Checked = True
        Me.boxTorrent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxTorrent.CheckValue = "Y"
        Me.boxTorrent.FocusCuesEnabled = False
        Me.boxTorrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxTorrent.Location = New System.Drawing.Point(1, 34)
        Me.boxTorrent.Name = "boxTorrent"
        Me.boxTorrent.Size = New System.Drawing.Size(139, 23)
        Me.boxTorrent.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxTorrent.TabIndex = 41
        Me.boxTorrent.Text = "公用Torrent标签"
        Me.ToolTip1.SetToolTip(Me.boxTorrent, "检测大多数烦人的torrents文本文件")
        '
        'boxTemp
        '
        '
        '
        '
        Me.boxTemp.BackgroundStyle.Class = ""
        Me.boxTemp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxTemp.Checked = True
        Me.boxTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxTemp.CheckValue = "Y"
        Me.boxTemp.FocusCuesEnabled = False
        Me.boxTemp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxTemp.Location = New System.Drawing.Point(1, 16)
        Me.boxTemp.Name = "boxTemp"
        Me.boxTemp.Size = New System.Drawing.Size(139, 23)
        Me.boxTemp.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxTemp.TabIndex = 40
        Me.boxTemp.Text = "临时文件"
        Me.ToolTip1.SetToolTip(Me.boxTemp, "检测 .tmp 文件和所有临时文件夹")
        '
        'txtSize
        '
        Me.txtSize.AutoSize = True
        Me.txtSize.Location = New System.Drawing.Point(88, 339)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(13, 15)
        Me.txtSize.TabIndex = 25
        Me.txtSize.Text = "0"
        '
        'lbStat
        '
        Me.lbStat.AutoSize = True
        Me.lbStat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStat.Location = New System.Drawing.Point(4, 277)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(31, 17)
        Me.lbStat.TabIndex = 24
        Me.lbStat.Text = "空闲的"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 260)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "扫描状态："
        '
        'lbNumF
        '
        Me.lbNumF.AutoSize = True
        Me.lbNumF.Location = New System.Drawing.Point(88, 324)
        Me.lbNumF.Name = "lbNumF"
        Me.lbNumF.Size = New System.Drawing.Size(13, 15)
        Me.lbNumF.TabIndex = 16
        Me.lbNumF.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "扫描设置"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(187, 421)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(28, 20)
        Me.TextBox2.TabIndex = 40
        Me.TextBox2.Visible = False
        '
        'AnalysisWorker
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 424)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "您不应该看到这一点。"
        Me.Label2.Visible = False
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.Location = New System.Drawing.Point(340, 46)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(0, 17)
        Me.lbStatus.TabIndex = 14
        Me.lbStatus.Visible = False
        '
        'lbStartup
        '
        Me.lbStartup.BackColor = System.Drawing.Color.White
        Me.lbStartup.ContextMenuStrip = Me.mnuStartup
        Me.lbStartup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStartup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStartup.ForeColor = System.Drawing.Color.Black
        Me.lbStartup.FullRowSelect = True
        Me.lbStartup.GridLines = True
        Me.lbStartup.HideSelection = False
        Me.lbStartup.Location = New System.Drawing.Point(0, 0)
        Me.lbStartup.MultiSelect = False
        Me.lbStartup.Name = "lbStartup"
        Me.lbStartup.Size = New System.Drawing.Size(736, 396)
        Me.lbStartup.TabIndex = 51
        Me.lbStartup.UseCompatibleStateImageBehavior = False
        Me.lbStartup.View = System.Windows.Forms.View.Details
        '
        'mnuStartup
        '
        Me.mnuStartup.DropShadowEnabled = False
        Me.mnuStartup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveItemToolStripMenuItem, Me.SubmitDefinitionToolStripMenuItem, Me.RefreshListToolStripMenuItem})
        Me.mnuStartup.Name = "mnuStartup"
        Me.mnuStartup.ShowImageMargin = False
        Me.mnuStartup.Size = New System.Drawing.Size(143, 70)
        '
        'RemoveItemToolStripMenuItem
        '
        Me.RemoveItemToolStripMenuItem.Name = "RemoveItemToolStripMenuItem"
        Me.RemoveItemToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RemoveItemToolStripMenuItem.Text = "移除项目"
        '
        'SubmitDefinitionToolStripMenuItem
        '
        Me.SubmitDefinitionToolStripMenuItem.Name = "SubmitDefinitionToolStripMenuItem"
        Me.SubmitDefinitionToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SubmitDefinitionToolStripMenuItem.Text = "提交定义"
        '
        'RefreshListToolStripMenuItem
        '
        Me.RefreshListToolStripMenuItem.Name = "RefreshListToolStripMenuItem"
        Me.RefreshListToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RefreshListToolStripMenuItem.Text = "刷新列表"
        '
        'notify
        '
        Me.notify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.notify.BalloonTipText = "扫描已完成"
        Me.notify.BalloonTipTitle = "扫描已完成"
        Me.notify.Icon = CType(resources.GetObject("notify.Icon"), System.Drawing.Icon)
        Me.notify.Text = "System Ninja"
        Me.notify.Visible = True
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.Gray
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 32)
        Me.SuperTabControl1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = False
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.ShowFocusRectangle = True
        Me.SuperTabControl1.Size = New System.Drawing.Size(736, 431)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl1.TabIndex = 50
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.jnkTab, Me.strtTab, Me.procTab, Me.SuperTabItem1, Me.toolsTab})
        Me.SuperTabControl1.Text = "System Ninja"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.lb)
        Me.SuperTabControlPanel1.Controls.Add(Me.MainProgress)
        Me.SuperTabControlPanel1.Controls.Add(Me.settings)
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel11)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 30)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(736, 401)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.jnkTab
        '
        'lb
        '
        Me.lb.BackColor = System.Drawing.Color.White
        Me.lb.ContextMenuStrip = Me.mnuJunk
        Me.lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.ForeColor = System.Drawing.Color.Black
        Me.lb.FullRowSelect = True
        Me.lb.GridLines = True
        Me.lb.HideSelection = False
        Me.lb.Location = New System.Drawing.Point(0, 0)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(576, 357)
        Me.lb.TabIndex = 14
        Me.lb.UseCompatibleStateImageBehavior = False
        Me.lb.View = System.Windows.Forms.View.Details
        '
        'MainProgress
        '
        '
        '
        '
        Me.MainProgress.BackgroundStyle.Class = ""
        Me.MainProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainProgress.ChunkColor = System.Drawing.Color.Gold
        Me.MainProgress.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MainProgress.ChunkGradientAngle = 90
        Me.MainProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainProgress.FocusCuesEnabled = False
        Me.MainProgress.Location = New System.Drawing.Point(0, 357)
        Me.MainProgress.Name = "MainProgress"
        Me.MainProgress.Size = New System.Drawing.Size(576, 9)
        Me.MainProgress.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.MainProgress.TabIndex = 52
        '
        'jnkTab
        '
        Me.jnkTab.AttachedControl = Me.SuperTabControlPanel1
        Me.jnkTab.GlobalItem = False
        Me.jnkTab.Name = "jnkTab"
        Me.jnkTab.Text = "垃圾扫描"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.panelOldChromeRemover)
        Me.SuperTabControlPanel4.Controls.Add(Me.PanelCCleaner)
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(736, 431)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.toolsTab
        '
        'panelOldChromeRemover
        '
        Me.panelOldChromeRemover.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panelOldChromeRemover.Controls.Add(Me.Label4)
        Me.panelOldChromeRemover.Controls.Add(Me.ButtonX1)
        Me.panelOldChromeRemover.Location = New System.Drawing.Point(404, 3)
        Me.panelOldChromeRemover.Name = "panelOldChromeRemover"
        Me.panelOldChromeRemover.Size = New System.Drawing.Size(134, 135)
        Me.panelOldChromeRemover.TabIndex = 12
        Me.panelOldChromeRemover.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(4, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = " OldChromeRemover  "
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Image = My.Resources.Resources.oldchromeremover
        Me.ButtonX1.Location = New System.Drawing.Point(3, 4)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(128, 128)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ButtonX1, "快速删除旧版本谷歌浏览器更新后留下的程序。")
        '
        'PanelCCleaner
        '
        Me.PanelCCleaner.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelCCleaner.Controls.Add(Me.Label1)
        Me.PanelCCleaner.Controls.Add(Me.btnCCEnhancer)
        Me.PanelCCleaner.Location = New System.Drawing.Point(271, 3)
        Me.PanelCCleaner.Name = "PanelCCleaner"
        Me.PanelCCleaner.Size = New System.Drawing.Size(134, 135)
        Me.PanelCCleaner.TabIndex = 9
        Me.PanelCCleaner.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(5, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "      CCEnhancer          "
        '
        'btnCCEnhancer
        '
        Me.btnCCEnhancer.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCCEnhancer.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCCEnhancer.Image = My.Resources.Resources.ccli
        Me.btnCCEnhancer.Location = New System.Drawing.Point(3, 4)
        Me.btnCCEnhancer.Name = "btnCCEnhancer"
        Me.btnCCEnhancer.Size = New System.Drawing.Size(128, 128)
        Me.btnCCEnhancer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCCEnhancer.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnCCEnhancer, "增强 Piriform CCleaner 清洁能力，超过270种的新程序。")
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.btnFileAnalyzr)
        Me.Panel4.Location = New System.Drawing.Point(137, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(134, 135)
        Me.Panel4.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(5, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "         文件分析         "
        '
        'btnFileAnalyzr
        '
        Me.btnFileAnalyzr.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFileAnalyzr.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnFileAnalyzr.Image = My.Resources.Resources.fileanalicon
        Me.btnFileAnalyzr.Location = New System.Drawing.Point(5, 4)
        Me.btnFileAnalyzr.Name = "btnFileAnalyzr"
        Me.btnFileAnalyzr.Size = New System.Drawing.Size(128, 128)
        Me.btnFileAnalyzr.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFileAnalyzr.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnFileAnalyzr, "分析任何文件并计算MD5、SHA1、SHA 256 哈希值和其他信息。")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnFolderClean)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(134, 135)
        Me.Panel2.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(4, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "   清理垃圾文件夹"
        '
        'btnFolderClean
        '
        Me.btnFolderClean.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFolderClean.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnFolderClean.Image = My.Resources.Resources.CCleaner
        Me.btnFolderClean.Location = New System.Drawing.Point(4, 4)
        Me.btnFolderClean.Name = "btnFolderClean"
        Me.btnFolderClean.Size = New System.Drawing.Size(128, 128)
        Me.btnFolderClean.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFolderClean.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnFolderClean, "允许你重复地扫描指定文件夹或磁盘的垃圾文件。")
        '
        'toolsTab
        '
        Me.toolsTab.AttachedControl = Me.SuperTabControlPanel4
        Me.toolsTab.GlobalItem = False
        Me.toolsTab.Name = "toolsTab"
        Me.toolsTab.Text = "更多工具"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.ImmunizeProgress)
        Me.SuperTabControlPanel5.Controls.Add(Me.lbDef)
        Me.SuperTabControlPanel5.Controls.Add(Me.lbHosts)
        Me.SuperTabControlPanel5.Controls.Add(Me.lbImmunize)
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(736, 431)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem1
        '
        'ImmunizeProgress
        '
        '
        '
        '
        Me.ImmunizeProgress.BackgroundStyle.Class = ""
        Me.ImmunizeProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ImmunizeProgress.ChunkColor = System.Drawing.Color.Gold
        Me.ImmunizeProgress.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ImmunizeProgress.ChunkGradientAngle = 90
        Me.ImmunizeProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ImmunizeProgress.FocusCuesEnabled = False
        Me.ImmunizeProgress.Location = New System.Drawing.Point(0, 387)
        Me.ImmunizeProgress.Name = "免疫进程"
        Me.ImmunizeProgress.Size = New System.Drawing.Size(736, 9)
        Me.ImmunizeProgress.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ImmunizeProgress.TabIndex = 53
        '
        'lbDef
        '
        Me.lbDef.FormattingEnabled = True
        Me.lbDef.ItemHeight = 15
        Me.lbDef.Location = New System.Drawing.Point(4, 197)
        Me.lbDef.Name = "lbDef"
        Me.lbDef.Size = New System.Drawing.Size(304, 154)
        Me.lbDef.TabIndex = 13
        '
        'lbHosts
        '
        Me.lbHosts.FormattingEnabled = True
        Me.lbHosts.HorizontalScrollbar = True
        Me.lbHosts.ItemHeight = 15
        Me.lbHosts.Location = New System.Drawing.Point(313, 3)
        Me.lbHosts.Name = "lbHosts"
        Me.lbHosts.Size = New System.Drawing.Size(421, 349)
        Me.lbHosts.TabIndex = 14
        '
        'lbImmunize
        '
        Me.lbImmunize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbImmunize.FormattingEnabled = True
        Me.lbImmunize.HorizontalScrollbar = True
        Me.lbImmunize.ItemHeight = 17
        Me.lbImmunize.Location = New System.Drawing.Point(3, 3)
        Me.lbImmunize.Name = "lbImmunize"
        Me.lbImmunize.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lbImmunize.Size = New System.Drawing.Size(304, 191)
        Me.lbImmunize.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnImmunize)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 396)
        Me.Panel1.MaximumSize = New System.Drawing.Size(0, 35)
        Me.Panel1.MinimumSize = New System.Drawing.Size(0, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 35)
        Me.Panel1.TabIndex = 11
        '
        'btnUpdate
        '
        Me.btnUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUpdate.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(191, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(158, 29)
        Me.btnUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "升级黑名单"
        '
        'btnImmunize
        '
        Me.btnImmunize.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImmunize.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnImmunize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImmunize.Location = New System.Drawing.Point(3, 3)
        Me.btnImmunize.Name = "btnImmunize"
        Me.btnImmunize.Size = New System.Drawing.Size(182, 29)
        Me.btnImmunize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnImmunize.TabIndex = 1
        Me.btnImmunize.Text = "执行免疫保护"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Immunize"
        Me.SuperTabItem1.Visible = False
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.lbStartup)
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel10)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(736, 431)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.strtTab
        '
        'strtTab
        '
        Me.strtTab.AttachedControl = Me.SuperTabControlPanel2
        Me.strtTab.GlobalItem = False
        Me.strtTab.Name = "strtTab"
        Me.strtTab.Text = "启动管理器"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.lbProcess)
        Me.SuperTabControlPanel3.Controls.Add(Me.ProgressBar1)
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel8)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(736, 431)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.procTab
        '
        'lbProcess
        '
        Me.lbProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbProcess.FormattingEnabled = True
        Me.lbProcess.Location = New System.Drawing.Point(0, 0)
        Me.lbProcess.Name = "lbProcess"
        Me.lbProcess.Size = New System.Drawing.Size(736, 387)
        Me.lbProcess.TabIndex = 5
        '
        'ProgressBar1
        '
        '
        '
        '
        Me.ProgressBar1.BackgroundStyle.Class = ""
        Me.ProgressBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar1.ChunkColor = System.Drawing.Color.Gold
        Me.ProgressBar1.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProgressBar1.ChunkGradientAngle = 90
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.FocusCuesEnabled = False
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 387)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(736, 9)
        Me.ProgressBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ProgressBar1.TabIndex = 52
        '
        'procTab
        '
        Me.procTab.AttachedControl = Me.SuperTabControlPanel3
        Me.procTab.GlobalItem = False
        Me.procTab.Name = "procTab"
        Me.procTab.Text = "进程管理"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(735, 32)
        Me.Panel15.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel15.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1, 431)
        Me.Panel15.TabIndex = 52
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel16.Location = New System.Drawing.Point(0, 32)
        Me.Panel16.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel16.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1, 431)
        Me.Panel16.TabIndex = 53
        '
        'ImmunizeWorker
        '
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BackgroundImage = My.Resources.Resources.top
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.Panel12)
        Me.Panel5.Controls.Add(Me.Panel9)
        Me.Panel5.Controls.Add(Me.lblTitle)
        Me.Panel5.Controls.Add(Me.picIcon)
        Me.Panel5.Controls.Add(Me.mnuTop)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.MaximumSize = New System.Drawing.Size(0, 32)
        Me.Panel5.MinimumSize = New System.Drawing.Size(0, 32)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(736, 32)
        Me.Panel5.TabIndex = 48
        '
        'Panel12
        '
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel12.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1, 32)
        Me.Panel12.TabIndex = 46
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(735, 0)
        Me.Panel9.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel9.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1, 32)
        Me.Panel9.TabIndex = 45
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(49, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(92, 19)
        Me.lblTitle.TabIndex = 44
        Me.lblTitle.Text = "System Ninja"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Enabled = False
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(6, 1)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcon.TabIndex = 43
        Me.picIcon.TabStop = False
        '
        'mnuTop
        '
        Me.mnuTop.BackColor = System.Drawing.Color.Transparent
        Me.mnuTop.Dock = System.Windows.Forms.DockStyle.None
        Me.mnuTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.mnuTop.Location = New System.Drawing.Point(148, 5)
        Me.mnuTop.Name = "mnuTop"
        Me.mnuTop.Size = New System.Drawing.Size(89, 24)
        Me.mnuTop.TabIndex = 47
        Me.mnuTop.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveLogToolStripMenuItem, Me.RefreshLink, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.DarkGray
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "文件"
        '
        'SaveLogToolStripMenuItem
        '
        Me.SaveLogToolStripMenuItem.Image = My.Resources.Resources.save
        Me.SaveLogToolStripMenuItem.Name = "SaveLogToolStripMenuItem"
        Me.SaveLogToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.SaveLogToolStripMenuItem.Text = "保存日志"
        '
        'RefreshLink
        '
        Me.RefreshLink.Image = My.Resources.Resources.refresh
        Me.RefreshLink.Name = "RefreshLink"
        Me.RefreshLink.Size = New System.Drawing.Size(121, 22)
        Me.RefreshLink.Text = "刷新"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.closesmall
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.CloseToolStripMenuItem.Text = "关闭"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.VisitWebsiteToolStripMenuItem, Me.AboutToolStripMenuItem, Me.mnuCheckForUpdate})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.DarkGray
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "帮助"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = My.Resources.Resources.settings
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SettingsToolStripMenuItem.Text = "设置"
        '
        'VisitWebsiteToolStripMenuItem
        '
        Me.VisitWebsiteToolStripMenuItem.Image = My.Resources.Resources.help
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.VisitWebsiteToolStripMenuItem.Text = "文档"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.about
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "关于"
        '
        'mnuCheckForUpdate
        '
        Me.mnuCheckForUpdate.Image = My.Resources.Resources.update
        Me.mnuCheckForUpdate.Name = "mnuCheckForUpdate"
        Me.mnuCheckForUpdate.Size = New System.Drawing.Size(168, 22)
        Me.mnuCheckForUpdate.Text = "检测更新"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.bottom
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel6.Controls.Add(Me.Panel13)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 463)
        Me.Panel6.MaximumSize = New System.Drawing.Size(0, 10)
        Me.Panel6.MinimumSize = New System.Drawing.Size(0, 10)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(736, 10)
        Me.Panel6.TabIndex = 49
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(735, 0)
        Me.Panel14.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel14.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1, 10)
        Me.Panel14.TabIndex = 48
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Black
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel13.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1, 10)
        Me.Panel13.TabIndex = 47
        '
        'UIControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(736, 473)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuTop
        Me.Name = "UIControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Ninja"
        Me.mnuJunk.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.settings.ResumeLayout(False)
        Me.settings.PerformLayout()
        Me.mnuStartup.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.panelOldChromeRemover.ResumeLayout(False)
        Me.panelOldChromeRemover.PerformLayout()
        Me.PanelCCleaner.ResumeLayout(False)
        Me.PanelCCleaner.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuTop.ResumeLayout(False)
        Me.mnuTop.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
