<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCCE
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCCE))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.txtLast = New System.Windows.Forms.Label
        Me.btnDownload = New System.Windows.Forms.PictureBox
        Me.lbDesc = New System.Windows.Forms.Label
        Me.lbTitleUI = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ExtraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteCustomRulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallForPortableCCleanerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnlineDocumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CantDownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.txtFileName = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.btnDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 223)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 9)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "CCleaner is a registered trademark of Piriform. All rights reserved."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(305, 307)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "lbl4"
        '
        'lbName
        '
        Me.lbName.AutoSize = True
        Me.lbName.BackColor = System.Drawing.Color.Transparent
        Me.lbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbName.Location = New System.Drawing.Point(145, 332)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(64, 13)
        Me.lbName.TabIndex = 74
        Me.lbName.Text = "WinApp2.ini"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(64, 365)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(495, 41)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "Save to:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(64, 333)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(495, 33)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Downloading:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(64, 406)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "File size:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(64, 433)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Download speed:"
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(316, 265)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(68, 20)
        Me.btnCancel.TabIndex = 69
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 194)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(378, 25)
        Me.ProgressBar1.TabIndex = 68
        '
        'txtLast
        '
        Me.txtLast.AutoSize = True
        Me.txtLast.BackColor = System.Drawing.Color.Transparent
        Me.txtLast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLast.Location = New System.Drawing.Point(43, 119)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(78, 13)
        Me.txtLast.TabIndex = 67
        Me.txtLast.Text = "Last Updated:"
        '
        'btnDownload
        '
        Me.btnDownload.AccessibleDescription = "Download the latest definition from our server."
        Me.btnDownload.AccessibleName = "Download Latest"
        Me.btnDownload.BackColor = System.Drawing.Color.Transparent
        Me.btnDownload.Image = My.Resources.Resources.DownloadLatest
        Me.btnDownload.Location = New System.Drawing.Point(36, 69)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(219, 47)
        Me.btnDownload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnDownload.TabIndex = 64
        Me.btnDownload.TabStop = False
        '
        'lbDesc
        '
        Me.lbDesc.AutoSize = True
        Me.lbDesc.BackColor = System.Drawing.Color.Transparent
        Me.lbDesc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDesc.Location = New System.Drawing.Point(9, 162)
        Me.lbDesc.Name = "lbDesc"
        Me.lbDesc.Size = New System.Drawing.Size(381, 26)
        Me.lbDesc.TabIndex = 63
        Me.lbDesc.Text = "Automatically download and install the latest definitions to increase the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cleaning capabilitie" & _
            "s of CCleaner by adding hundreds of extra programs."
        '
        'lbTitleUI
        '
        Me.lbTitleUI.AutoSize = True
        Me.lbTitleUI.BackColor = System.Drawing.Color.Transparent
        Me.lbTitleUI.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitleUI.ForeColor = System.Drawing.Color.White
        Me.lbTitleUI.Location = New System.Drawing.Point(8, 9)
        Me.lbTitleUI.Name = "lbTitleUI"
        Me.lbTitleUI.Size = New System.Drawing.Size(139, 20)
        Me.lbTitleUI.TabIndex = 62
        Me.lbTitleUI.Text = "CCEnhancer 1.4  ->"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = My.Resources.Resources.ccli
        Me.PictureBox1.Location = New System.Drawing.Point(262, 43)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(122, 116)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 61
        Me.PictureBox1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(150, 9)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(96, 24)
        Me.MenuStrip1.TabIndex = 76
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ExtraToolStripMenuItem
        '
        Me.ExtraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCustomRulesToolStripMenuItem, Me.InstallForPortableCCleanerToolStripMenuItem, Me.ExitProgramToolStripMenuItem})
        Me.ExtraToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ExtraToolStripMenuItem.Name = "ExtraToolStripMenuItem"
        Me.ExtraToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ExtraToolStripMenuItem.Text = "Extra"
        '
        'DeleteCustomRulesToolStripMenuItem
        '
        Me.DeleteCustomRulesToolStripMenuItem.Image = My.Resources.Resources.clear
        Me.DeleteCustomRulesToolStripMenuItem.Name = "DeleteCustomRulesToolStripMenuItem"
        Me.DeleteCustomRulesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.DeleteCustomRulesToolStripMenuItem.Text = "Delete Custom Rules"
        '
        'InstallForPortableCCleanerToolStripMenuItem
        '
        Me.InstallForPortableCCleanerToolStripMenuItem.Image = My.Resources.Resources.findicon
        Me.InstallForPortableCCleanerToolStripMenuItem.Name = "InstallForPortableCCleanerToolStripMenuItem"
        Me.InstallForPortableCCleanerToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InstallForPortableCCleanerToolStripMenuItem.Text = "Install For Portable CCleaner"
        '
        'ExitProgramToolStripMenuItem
        '
        Me.ExitProgramToolStripMenuItem.Image = My.Resources.Resources.closesmall
        Me.ExitProgramToolStripMenuItem.Name = "ExitProgramToolStripMenuItem"
        Me.ExitProgramToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ExitProgramToolStripMenuItem.Text = "Exit Program"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisitWebsiteToolStripMenuItem, Me.OnlineDocumentationToolStripMenuItem, Me.CantDownloadToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'VisitWebsiteToolStripMenuItem
        '
        Me.VisitWebsiteToolStripMenuItem.Image = My.Resources.Resources.launch
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.VisitWebsiteToolStripMenuItem.Text = "Visit Website"
        '
        'OnlineDocumentationToolStripMenuItem
        '
        Me.OnlineDocumentationToolStripMenuItem.Image = My.Resources.Resources.help
        Me.OnlineDocumentationToolStripMenuItem.Name = "OnlineDocumentationToolStripMenuItem"
        Me.OnlineDocumentationToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.OnlineDocumentationToolStripMenuItem.Text = "Online Documentation"
        '
        'CantDownloadToolStripMenuItem
        '
        Me.CantDownloadToolStripMenuItem.Image = My.Resources.Resources.erroricon
        Me.CantDownloadToolStripMenuItem.Name = "CantDownloadToolStripMenuItem"
        Me.CantDownloadToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CantDownloadToolStripMenuItem.Text = "Can't Download?"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Where do you want to save the file?"
        '
        'txtFileName
        '
        Me.txtFileName.AutoSize = True
        Me.txtFileName.Location = New System.Drawing.Point(295, 473)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(39, 13)
        Me.txtFileName.TabIndex = 79
        Me.txtFileName.Text = "Label7"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.top
        Me.Panel1.Controls.Add(Me.lbTitleUI)
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 42)
        Me.Panel1.TabIndex = 80
        '
        'frmCCE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(406, 235)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.txtLast)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.lbDesc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCCE"
        Me.ShowIcon = False
        Me.Text = "System Ninja - CCEnhancer"
        Me.TransparencyKey = System.Drawing.SystemColors.ActiveCaption
        CType(Me.btnDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtLast As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.PictureBox
    Friend WithEvents lbDesc As System.Windows.Forms.Label
    Friend WithEvents lbTitleUI As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ExtraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCustomRulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallForPortableCCleanerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineDocumentationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtFileName As System.Windows.Forms.Label
    Friend WithEvents CantDownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
