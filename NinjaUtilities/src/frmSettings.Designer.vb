<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits DevComponents.DotNetBar.Office2007Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.boxNotify = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxDebug = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxCCEnhancer = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtPreviousCount = New System.Windows.Forms.TextBox()
        Me.lbIgnore = New System.Windows.Forms.ListBox()
        Me.tabProxy = New System.Windows.Forms.GroupBox()
        Me.boxUseProxy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.btnOK = New DevComponents.DotNetBar.ButtonX()
        Me.tabProxy.SuspendLayout()
        Me.SuspendLayout()
        '
        'boxNotify
        '
        Me.boxNotify.Checked = True
        Me.boxNotify.Location = New System.Drawing.Point(12, 12)
        Me.boxNotify.Name = "boxNotify"
        Me.boxNotify.Size = New System.Drawing.Size(260, 20)
        Me.boxNotify.Text = "显示通知"
        '
        'boxDebug
        '
        Me.boxDebug.Location = New System.Drawing.Point(12, 36)
        Me.boxDebug.Name = "boxDebug"
        Me.boxDebug.Size = New System.Drawing.Size(260, 20)
        Me.boxDebug.Text = "调试模式"
        '
        'boxCCEnhancer
        '
        Me.boxCCEnhancer.Location = New System.Drawing.Point(12, 60)
        Me.boxCCEnhancer.Name = "boxCCEnhancer"
        Me.boxCCEnhancer.Size = New System.Drawing.Size(260, 20)
        Me.boxCCEnhancer.Text = "显示 CCEnhancer"
        '
        'txtPreviousCount
        '
        Me.txtPreviousCount.Location = New System.Drawing.Point(12, 84)
        Me.txtPreviousCount.Name = "txtPreviousCount"
        Me.txtPreviousCount.Size = New System.Drawing.Size(260, 20)
        '
        'lbIgnore
        '
        Me.lbIgnore.Location = New System.Drawing.Point(12, 110)
        Me.lbIgnore.Name = "lbIgnore"
        Me.lbIgnore.Size = New System.Drawing.Size(260, 82)
        '
        'tabProxy
        '
        Me.tabProxy.Controls.Add(Me.boxUseProxy)
        Me.tabProxy.Controls.Add(Me.txtServer)
        Me.tabProxy.Controls.Add(Me.txtPort)
        Me.tabProxy.Controls.Add(Me.txtName)
        Me.tabProxy.Controls.Add(Me.txtPass)
        Me.tabProxy.Location = New System.Drawing.Point(12, 198)
        Me.tabProxy.Name = "tabProxy"
        Me.tabProxy.Size = New System.Drawing.Size(260, 150)
        Me.tabProxy.Text = "代理"
        Me.tabProxy.Visible = False
        '
        'boxUseProxy
        '
        Me.boxUseProxy.Location = New System.Drawing.Point(6, 19)
        Me.boxUseProxy.Name = "boxUseProxy"
        Me.boxUseProxy.Size = New System.Drawing.Size(248, 20)
        Me.boxUseProxy.Text = "使用代理"
        '
        'txtServer, txtPort, txtName, txtPass
        '
        Me.txtServer.Location = New System.Drawing.Point(6, 43)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(248, 20)
        Me.txtPort.Location = New System.Drawing.Point(6, 69)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(248, 20)
        Me.txtName.Location = New System.Drawing.Point(6, 95)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtPass.Location = New System.Drawing.Point(6, 121)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = "*"c
        Me.txtPass.Size = New System.Drawing.Size(248, 20)
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(197, 356)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "确定"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(284, 391)
        Me.Controls.Add(Me.boxNotify)
        Me.Controls.Add(Me.boxDebug)
        Me.Controls.Add(Me.boxCCEnhancer)
        Me.Controls.Add(Me.txtPreviousCount)
        Me.Controls.Add(Me.lbIgnore)
        Me.Controls.Add(Me.tabProxy)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "设置"
        Me.tabProxy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents boxNotify As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxDebug As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxCCEnhancer As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtPreviousCount As System.Windows.Forms.TextBox
    Friend WithEvents lbIgnore As System.Windows.Forms.ListBox
    Friend WithEvents tabProxy As System.Windows.Forms.GroupBox
    Friend WithEvents boxUseProxy As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As DevComponents.DotNetBar.ButtonX
End Class
