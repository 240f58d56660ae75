Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFolderCleaner
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFolderCleaner))
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AnalysisWorker = New System.ComponentModel.BackgroundWorker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnSelectAll = New DevComponents.DotNetBar.ButtonX()
        Me.btnStop = New DevComponents.DotNetBar.ButtonX()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnAnalyse = New DevComponents.DotNetBar.ButtonX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnSelect = New DevComponents.DotNetBar.ButtonX()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lb = New System.Windows.Forms.ListView()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lbEach = New System.Windows.Forms.Label()
        Me.lbTotalScanned = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbDisp = New System.Windows.Forms.Label()
        Me.lbJunkLabel = New System.Windows.Forms.Label()
        Me.lbNumF = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbStat = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSize = New System.Windows.Forms.Label()
        Me.lbSz = New System.Windows.Forms.Label()
        Me.boxTemp = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTorrent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxMacIcons = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxThumbs = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxMac = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxFolderConfig = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxLogs = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxDumps = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxRecent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxFolders = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.settings = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.settings.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFolder.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.Location = New System.Drawing.Point(129, 0)
        Me.txtFolder.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(570, 27)
        Me.txtFolder.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "文件夹清理"
        '
        'AnalysisWorker
        '
        Me.AnalysisWorker.WorkerSupportsCancellation = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnStop)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.btnAnalyse)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 364)
        Me.Panel1.MaximumSize = New System.Drawing.Size(0, 35)
        Me.Panel1.MinimumSize = New System.Drawing.Size(0, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 35)
        Me.Panel1.TabIndex = 17
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel8.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 35)
        Me.Panel8.TabIndex = 54
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(699, 0)
        Me.Panel5.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel5.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1, 35)
        Me.Panel5.TabIndex = 53
        '
        'btnSelectAll
        '
        Me.btnSelectAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelectAll.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSelectAll.Image = My.Resources.Resources.handicon
        Me.btnSelectAll.Location = New System.Drawing.Point(137, 3)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(128, 29)
        Me.btnSelectAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSelectAll.TabIndex = 23
        Me.btnSelectAll.Text = "     选择全部"
        Me.btnSelectAll.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnStop
        '
        Me.btnStop.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStop.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.ForeColor = System.Drawing.Color.Black
        Me.btnStop.Image = My.Resources.Resources.erroricon
        Me.btnStop.Location = New System.Drawing.Point(405, 3)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(128, 29)
        Me.btnStop.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStop.TabIndex = 22
        Me.btnStop.Text = "       取消  "
        Me.btnStop.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.btnStop.Visible = False
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.Enabled = False
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Image = My.Resources.Resources.clear
        Me.btnClear.Location = New System.Drawing.Point(271, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(128, 29)
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "  清除已选择   "
        Me.btnClear.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnAnalyse
        '
        Me.btnAnalyse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAnalyse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAnalyse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalyse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalyse.ForeColor = System.Drawing.Color.Black
        Me.btnAnalyse.Image = My.Resources.Resources.scan
        Me.btnAnalyse.Location = New System.Drawing.Point(3, 3)
        Me.btnAnalyse.Name = "btnAnalyse"
        Me.btnAnalyse.Size = New System.Drawing.Size(128, 29)
        Me.btnAnalyse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAnalyse.TabIndex = 20
        Me.btnAnalyse.Text = "    扫描磁盘      "
        Me.btnAnalyse.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.top
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel15)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.MaximumSize = New System.Drawing.Size(0, 32)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 32)
        Me.Panel2.TabIndex = 18
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel9.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1, 32)
        Me.Panel9.TabIndex = 54
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(699, 0)
        Me.Panel15.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel15.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1, 32)
        Me.Panel15.TabIndex = 53
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.txtFolder)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.btnSelect)
        Me.Panel3.Controls.Add(Me.Panel10)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 32)
        Me.Panel3.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Panel3.MinimumSize = New System.Drawing.Size(0, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(700, 28)
        Me.Panel3.TabIndex = 19
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(699, 0)
        Me.Panel7.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel7.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 28)
        Me.Panel7.TabIndex = 55
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelect.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Image = My.Resources.Resources.FolderIcon
        Me.btnSelect.Location = New System.Drawing.Point(1, 0)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(128, 28)
        Me.btnSelect.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSelect.TabIndex = 23
        Me.btnSelect.Text = "   选择文件夹  "
        Me.btnSelect.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel10.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1, 28)
        Me.Panel10.TabIndex = 54
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.bottom
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 399)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(0, 10)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(0, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(700, 10)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'lb
        '
        Me.lb.BackColor = System.Drawing.Color.White
        Me.lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.ForeColor = System.Drawing.Color.Black
        Me.lb.FullRowSelect = True
        Me.lb.GridLines = True
        Me.lb.HideSelection = False
        Me.lb.Location = New System.Drawing.Point(0, 60)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(540, 304)
        Me.lb.TabIndex = 21
        Me.lb.UseCompatibleStateImageBehavior = False
        Me.lb.View = System.Windows.Forms.View.Details
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel16.Location = New System.Drawing.Point(0, 60)
        Me.Panel16.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel16.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1, 304)
        Me.Panel16.TabIndex = 54
        '
        'lbEach
        '
        Me.lbEach.AutoSize = True
        Me.lbEach.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEach.ForeColor = System.Drawing.Color.Black
        Me.lbEach.Location = New System.Drawing.Point(87, 257)
        Me.lbEach.Name = "lbEach"
        Me.lbEach.Size = New System.Drawing.Size(13, 13)
        Me.lbEach.TabIndex = 20
        Me.lbEach.Text = "0"
        '
        'lbTotalScanned
        '
        Me.lbTotalScanned.AutoSize = True
        Me.lbTotalScanned.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotalScanned.ForeColor = System.Drawing.Color.Black
        Me.lbTotalScanned.Location = New System.Drawing.Point(3, 257)
        Me.lbTotalScanned.Name = "lbTotalScanned"
        Me.lbTotalScanned.Size = New System.Drawing.Size(80, 13)
        Me.lbTotalScanned.TabIndex = 19
        Me.lbTotalScanned.Text = "文件扫描中："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(1, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "扫描设置"
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDisp.ForeColor = System.Drawing.Color.Black
        Me.lbDisp.Location = New System.Drawing.Point(3, 272)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(74, 13)
        Me.lbDisp.TabIndex = 17
        Me.lbDisp.Text = "找到的项目："
        '
        'lbJunkLabel
        '
        Me.lbJunkLabel.AutoSize = True
        Me.lbJunkLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJunkLabel.ForeColor = System.Drawing.Color.Black
        Me.lbJunkLabel.Location = New System.Drawing.Point(3, 287)
        Me.lbJunkLabel.Name = "lbJunkLabel"
        Me.lbJunkLabel.Size = New System.Drawing.Size(60, 13)
        Me.lbJunkLabel.TabIndex = 21
        Me.lbJunkLabel.Text = "垃圾大小："
        '
        'lbNumF
        '
        Me.lbNumF.AutoSize = True
        Me.lbNumF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNumF.ForeColor = System.Drawing.Color.Black
        Me.lbNumF.Location = New System.Drawing.Point(87, 272)
        Me.lbNumF.Name = "lbNumF"
        Me.lbNumF.Size = New System.Drawing.Size(13, 13)
        Me.lbNumF.TabIndex = 16
        Me.lbNumF.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(3, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "扫描状态："
        '
        'lbStat
        '
        Me.lbStat.AutoSize = True
        Me.lbStat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStat.ForeColor = System.Drawing.Color.Black
        Me.lbStat.Location = New System.Drawing.Point(3, 223)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(31, 17)
        Me.lbStat.TabIndex = 24
        Me.lbStat.Text = "空闲的"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(3, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "扫描结果："
        '
        'txtSize
        '
        Me.txtSize.AutoSize = True
        Me.txtSize.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize.ForeColor = System.Drawing.Color.Black
        Me.txtSize.Location = New System.Drawing.Point(87, 287)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(13, 13)
        Me.txtSize.TabIndex = 25
        Me.txtSize.Text = "0"
        '
        'lbSz
        '
        Me.lbSz.AutoSize = True
        Me.lbSz.ForeColor = System.Drawing.Color.Black
        Me.lbSz.Location = New System.Drawing.Point(119, 206)
        Me.lbSz.Name = "lbSz"
        Me.lbSz.Size = New System.Drawing.Size(13, 13)
        Me.lbSz.TabIndex = 26
        Me.lbSz.Text = "0"
        Me.lbSz.Visible = False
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
        Me.boxTemp.Location = New System.Drawing.Point(4, 16)
        Me.boxTemp.Name = "boxTemp"
        Me.boxTemp.Size = New System.Drawing.Size(139, 23)
        Me.boxTemp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxTemp.TabIndex = 17
        Me.boxTemp.Text = "临时文件"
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
        Me.boxTorrent.Location = New System.Drawing.Point(4, 34)
        Me.boxTorrent.Name = "boxTorrent"
        Me.boxTorrent.Size = New System.Drawing.Size(139, 23)
        Me.boxTorrent.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxTorrent.TabIndex = 28
        Me.boxTorrent.Text = "公用Torrent标签"
        '
        'boxMacIcons
        '
        '
        '
        '
        Me.boxMacIcons.BackgroundStyle.Class = ""
        Me.boxMacIcons.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxMacIcons.Checked = True
        Me.boxMacIcons.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxMacIcons.CheckValue = "Y"
        Me.boxMacIcons.FocusCuesEnabled = False
        Me.boxMacIcons.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxMacIcons.Location = New System.Drawing.Point(4, 53)
        Me.boxMacIcons.Name = "boxMacIcons"
        Me.boxMacIcons.Size = New System.Drawing.Size(139, 23)
        Me.boxMacIcons.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxMacIcons.TabIndex = 29
        Me.boxMacIcons.Text = "不兼容的图标"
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
        Me.boxThumbs.Location = New System.Drawing.Point(4, 72)
        Me.boxThumbs.Name = "boxThumbs"
        Me.boxThumbs.Size = New System.Drawing.Size(139, 23)
        Me.boxThumbs.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxThumbs.TabIndex = 30
        Me.boxThumbs.Text = "缩略图缓存"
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
        Me.boxMac.Location = New System.Drawing.Point(4, 90)
        Me.boxMac.Name = "boxMac"
        Me.boxMac.Size = New System.Drawing.Size(139, 23)
        Me.boxMac.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxMac.TabIndex = 31
        Me.boxMac.Text = "媒体文件缓存"
        '
        'boxFolderConfig
        '
        '
        '
        '
        Me.boxFolderConfig.BackgroundStyle.Class = ""
        Me.boxFolderConfig.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxFolderConfig.Checked = True
        Me.boxFolderConfig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxFolderConfig.CheckValue = "Y"
        Me.boxFolderConfig.FocusCuesEnabled = False
        Me.boxFolderConfig.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxFolderConfig.Location = New System.Drawing.Point(4, 108)
        Me.boxFolderConfig.Name = "boxFolderConfig"
        Me.boxFolderConfig.Size = New System.Drawing.Size(139, 23)
        Me.boxFolderConfig.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxFolderConfig.TabIndex = 33
        Me.boxFolderConfig.Text = "文件夹配置文件"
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
        Me.boxLogs.Location = New System.Drawing.Point(4, 127)
        Me.boxLogs.Name = "boxLogs"
        Me.boxLogs.Size = New System.Drawing.Size(139, 23)
        Me.boxLogs.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxLogs.TabIndex = 37
        Me.boxLogs.Text = "Windows 日志"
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
        Me.boxDumps.Location = New System.Drawing.Point(4, 146)
        Me.boxDumps.Name = "boxDumps"
        Me.boxDumps.Size = New System.Drawing.Size(139, 23)
        Me.boxDumps.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxDumps.TabIndex = 38
        Me.boxDumps.Text = "内存转储"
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
        Me.boxRecent.Location = New System.Drawing.Point(4, 165)
        Me.boxRecent.Name = "boxRecent"
        Me.boxRecent.Size = New System.Drawing.Size(139, 23)
        Me.boxRecent.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxRecent.TabIndex = 39
        Me.boxRecent.Text = "最近的文件"
        '
        'boxFolders
        '
        '
        '
        '
        Me.boxFolders.BackgroundStyle.Class = ""
        Me.boxFolders.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxFolders.FocusCuesEnabled = False
        Me.boxFolders.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxFolders.Location = New System.Drawing.Point(4, 183)
        Me.boxFolders.Name = "boxFolders"
        Me.boxFolders.Size = New System.Drawing.Size(139, 23)
        Me.boxFolders.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.boxFolders.TabIndex = 40
        Me.boxFolders.Text = "空的文件夹"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(159, 0)
        Me.Panel4.MaximumSize = New System.Drawing.Size(1, 0)
        Me.Panel4.MinimumSize = New System.Drawing.Size(1, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 304)
        Me.Panel4.TabIndex = 53
        '
        'settings
        '
        Me.settings.AutoScroll = True
        Me.settings.BackColor = System.Drawing.Color.Transparent
        Me.settings.Controls.Add(Me.Panel4)
        Me.settings.Controls.Add(Me.boxFolders)
        Me.settings.Controls.Add(Me.boxRecent)
        Me.settings.Controls.Add(Me.boxDumps)
        Me.settings.Controls.Add(Me.boxLogs)
        Me.settings.Controls.Add(Me.boxFolderConfig)
        Me.settings.Controls.Add(Me.boxMac)
        Me.settings.Controls.Add(Me.boxThumbs)
        Me.settings.Controls.Add(Me.boxMacIcons)
        Me.settings.Controls.Add(Me.boxTorrent)
        Me.settings.Controls.Add(Me.boxTemp)
        Me.settings.Controls.Add(Me.lbSz)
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
        Me.settings.Location = New System.Drawing.Point(540, 60)
        Me.settings.MaximumSize = New System.Drawing.Size(160, 0)
        Me.settings.Name = "settings"
        Me.settings.Size = New System.Drawing.Size(160, 304)
        Me.settings.TabIndex = 20
        '
        'frmFolderCleaner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(700, 409)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.settings)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFolderCleaner"
        Me.Text = "文件夹清理"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.settings.ResumeLayout(False)
        Me.settings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AnalysisWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelectAll As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStop As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAnalyse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSelect As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lb As System.Windows.Forms.ListView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lbEach As System.Windows.Forms.Label
    Friend WithEvents lbTotalScanned As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents lbJunkLabel As System.Windows.Forms.Label
    Friend WithEvents lbNumF As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbStat As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSize As System.Windows.Forms.Label
    Friend WithEvents lbSz As System.Windows.Forms.Label
    Friend WithEvents boxTemp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxTorrent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxMacIcons As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxThumbs As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxMac As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxFolderConfig As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxLogs As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxDumps As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxRecent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxFolders As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents settings As System.Windows.Forms.Panel

End Class
