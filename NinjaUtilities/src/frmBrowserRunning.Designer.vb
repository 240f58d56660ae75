<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowserRunning
    Inherits DevComponents.DotNetBar.Office2007Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbMessage = New System.Windows.Forms.Label()
        Me.btnSkip = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'lbMessage
        '
        Me.lbMessage.Location = New System.Drawing.Point(12, 12)
        Me.lbMessage.Name = "lbMessage"
        Me.lbMessage.Size = New System.Drawing.Size(300, 48)
        Me.lbMessage.Text = "一个网页浏览器正在运行。请先关闭浏览器，System Ninja 才能扫描或删除它的文件。"
        '
        'btnSkip
        '
        Me.btnSkip.Location = New System.Drawing.Point(237, 66)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(75, 23)
        Me.btnSkip.Text = "跳过"
        '
        'frmBrowserRunning
        '
        Me.ClientSize = New System.Drawing.Size(324, 101)
        Me.Controls.Add(Me.lbMessage)
        Me.Controls.Add(Me.btnSkip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmBrowserRunning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "浏览器正在运行"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbMessage As System.Windows.Forms.Label
    Friend WithEvents btnSkip As DevComponents.DotNetBar.ButtonX
End Class
