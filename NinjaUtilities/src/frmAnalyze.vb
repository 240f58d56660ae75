' Shows the hashes, size, attributes, timestamps and icon of one chosen file, appends those
' details to a log in the temp folder, opens or deletes that log, and sends the MD5 to online
' lookups. A file reaches the form either through the browse button or by filling txtPath before
' the form loads, and both routes fill the same text boxes. The log writer and the lookup menu
' items later read those boxes back. oldbtn's visibility tracks whether the log exists and is
' updated at load, after saving and after deleting.
Imports DevComponents.DotNetBar
Public Class frmAnalyze

    ''' <summary>
    ''' Holds the last analyzed file; it is copied from txtPath before the helper calls that use it.
    ''' </summary>
    Dim path As String
    ''' <summary>
    ''' True only between MouseDown and MouseUp on Panel1; x and y keep the cursor's offset from the
    ''' form's top-left corner during that drag.
    ''' </summary>
    Dim doDrag As Boolean
    Dim x As Integer
    Dim y As Integer
    Dim util As New DotNetUtils.vbUtils

    ''' <summary>
    ''' Runs the same steps as analysis, but only after the dialog returns OK, so cancelling keeps
    ''' the earlier results and menu state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor

        Dim FOD As New OpenFileDialog

        FOD.Filter = "所有文件| *.*"
        FOD.InitialDirectory = True

        If FOD.ShowDialog = DialogResult.OK Then

            ' The menus are enabled only once a file has been chosen, because saving and lookups
            ' read the filled text boxes.
            FileToolStripMenuItem.Enabled = True
            VirusAnalysisToolStripMenuItem.Enabled = True
            txtPath.Text = FOD.FileName
            path = txtPath.Text
            PictureBox3.Image = Nothing

            txtMD5.Text = util.GetMD5(path)
            txtShA1.Text = util.GetSHA1(path)
            txtSHA256.Text = util.GetSHA256(path)
            txtSize.Text = util.GetSize(path)
            txtSizeKB.Text = util.GetSizeKB(path)


            ' The flags are tested in order, so a hidden read-only file shows only the first
            ' label; if none of the three flags is set (for example archive only), the box keeps
            ' its previous text.
            If (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                txtAttribute.Text = "隐藏"
            ElseIf (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                txtAttribute.Text = "只读"
            ElseIf (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.Normal) = System.IO.FileAttributes.Normal Then
                txtAttribute.Text = "正常"
            End If

            ' Each DateTime becomes text through implicit conversion in the current culture.
            txtAccess.Text = System.IO.File.GetLastAccessTime(path)

            txtCreate.Text = System.IO.File.GetCreationTime(path)

            txtWritten.Text = System.IO.File.GetLastWriteTime(path)

            ' Icon failures are ignored, and the picture stays empty because it was cleared above.
            Try
                PictureBox3.Image = ReturnIcon(txtPath.Text, 0, False).ToBitmap
            Catch ex As Exception

            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub frmAnalyze_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MessageBoxEx.EnableGlass = False

        Try
            ' Shows oldbtn when a log from an earlier session is still present.
            Dim check As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\AnalyzrLog.txt"
            If My.Computer.FileSystem.FileExists(check) Then
                Me.oldbtn.Visible = True
            End If
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try

        ' A caller can set txtPath before showing the form to have that file analyzed at load.
        If txtPath.Text <> "" Then

            analysis()

        End If
    End Sub


    ''' <summary>
    ''' Expects txtPath to name an existing file and reads the details from it into the text boxes.
    ''' </summary>
    Sub analysis()

        FileToolStripMenuItem.Enabled = True
        VirusAnalysisToolStripMenuItem.Enabled = True
        path = txtPath.Text
        PictureBox3.Image = Nothing

        txtMD5.Text = util.GetMD5(path)
        txtShA1.Text = util.GetSHA1(path)
        txtSHA256.Text = util.GetSHA256(path)
        txtSize.Text = util.GetSize(path)
        txtSizeKB.Text = util.GetSizeKB(path)


        If (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
            txtAttribute.Text = "隐藏"
        ElseIf (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
            txtAttribute.Text = "只读"
        ElseIf (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.Normal) = System.IO.FileAttributes.Normal Then
            txtAttribute.Text = "正常"
        End If

        txtAccess.Text = System.IO.File.GetLastAccessTime(path)

        txtCreate.Text = System.IO.File.GetCreationTime(path)

        txtWritten.Text = System.IO.File.GetLastWriteTime(path)

        Try
            PictureBox3.Image = ReturnIcon(txtPath.Text, 0, False).ToBitmap
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SaveToTextFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToTextFileToolStripMenuItem.Click
        Try
            ' AppendText creates the log if it is absent, so records accumulate across saves, each
            ' followed by a blank line.
            Dim objWriter As System.IO.TextWriter = System.IO.File.AppendText(My.Computer.FileSystem.SpecialDirectories.Temp & "\AnalyzrLog.txt")
            objWriter.WriteLine("文件路径：" & txtPath.Text)
            objWriter.WriteLine("MD5 码：" & txtMD5.Text)
            objWriter.WriteLine("SHA1 码：" & txtShA1.Text)
            objWriter.WriteLine("SHA256 码：" & txtSHA256.Text)
            objWriter.WriteLine("字节大小：" & txtSize.Text)
            objWriter.WriteLine("千字节大小：" & txtSizeKB.Text)
            objWriter.WriteLine("日期创建：" & txtCreate.Text)
            objWriter.WriteLine("上次访问" & txtAccess.Text)
            objWriter.WriteLine("最后写入：" & txtWritten.Text)
            objWriter.WriteLine("")

            objWriter.Close()
            ' Marks that a log now exists, matching the check done at load.
            oldbtn.Visible = True
        Catch ex As Exception
            MessageBoxEx.Show("无法保存到日志文件")
        End Try

        ' This second Try runs even when saving failed, so Notepad may show an older log or an
        ' error may appear.
        Try
            Dim log As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\AnalyzrLog.txt"
            System.Diagnostics.Process.Start("Notepad.Exe", log)

        Catch ex As Exception
            MessageBoxEx.Show("无法打开日志文件。")
        End Try


    End Sub

    Private Sub DeleteOldLogsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOldLogsToolStripMenuItem.Click
        Dim check As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\AnalyzrLog.txt"
        ' Deletes the single shared log and hides oldbtn so the form state matches the file
        ' system.
        If My.Computer.FileSystem.FileExists(check) Then
            My.Computer.FileSystem.DeleteFile(check)
            MessageBoxEx.Show("所有旧的日志文件将被删除。")
            Me.oldbtn.Visible = False
        Else
            MessageBoxEx.Show("有什么可以被删除的。")
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub DocumentationToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentationToolStripMenuItem2.Click
        System.Diagnostics.Process.Start("http://www.vendor-site.example/programs/fileanalyzr/")
    End Sub

    Private Sub ViCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViCheckToolStripMenuItem.Click
        ' The MD5 text is appended to the query as is, so the query carries an empty hash if no
        ' file was analyzed.
        System.Diagnostics.Process.Start("https://www.vicheck.ca/md5query.php?hash=" & txtMD5.Text)
    End Sub

    Private Sub ThreatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThreatToolStripMenuItem.Click
        MessageBoxEx.Show("如果在ThreatExpert数据库中没有这个文件威胁定义，它会自动跳转首页")
        System.Diagnostics.Process.Start("http://www.threatexpert.com/report.aspx?md5=" & txtMD5.Text)
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        doDrag = True
        ' For example, with Left at 100 and the cursor at X 130, x becomes 30, and moving the
        ' cursor to X 200 then sets Left to 170.
        x = System.Windows.Forms.Cursor.Position.X - Me.Left
        y = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If (doDrag = True) Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - y
            Me.Left = System.Windows.Forms.Cursor.Position.X - x
        End If
    End Sub
    ''' <summary>
    ''' Clearing the flag stops MouseMove from repositioning the form.
    ''' </summary>
    Private Sub Panel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        doDrag = False
    End Sub
End Class
