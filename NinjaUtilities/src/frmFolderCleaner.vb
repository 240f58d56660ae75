' Scans a chosen folder on a background worker for junk files in the categories ticked on the
' form, lists each with its size and type, and deletes the rows the user selects. The worker
' thread never adds rows itself: it posts each match through BeginInvoke to AddItems, AddFolder or
' AddAll, which run on the UI thread and keep the running size total and counters. btnAnalyse must
' reset those counters and the list before starting the worker. btnStop requests cancellation,
' which the recursive scan and the empty-folder pass check as they go. RunWorkerCompleted
' re-enables the controls afterwards.
Imports System.IO
Imports DevComponents.DotNetBar

Partial Public Class frmFolderCleaner
    ''' <summary>
    ''' Drag state shared by the form and Panel2 mouse handlers: doDrag is set on button down and
    ''' cleared on button up, and x, y hold the cursor's offset from the form's top-left corner
    ''' while the button is held.
    ''' </summary>
    Dim doDrag As Boolean
    Dim x, y As Integer
    ''' <summary>
    ''' Supplies the in-use checks, file sizes and file and folder counts that the scan and the
    ''' listing rely on.
    ''' </summary>
    Dim util As New DotNetUtils.vbUtils
    ''' <summary>
    ''' Tally of files and folders visited in the current scan, reset by btnAnalyse and shown in
    ''' lbEach through AddAll.
    ''' </summary>
    Dim countAll As String
    Dim cumfilesize As String
    ''' <summary>
    ''' Shared row buffer of path, size and type, filled by both AddItems and AddFolder before each
    ''' ListViewItem is built.
    ''' </summary>
    Dim str(2) As String
    Dim itm As ListViewItem

    ''' <summary>
    ''' Only an OK result writes the path, so cancelling the dialog leaves the previous folder in
    ''' the text box.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim objFolderDlg As New FolderBrowserDialog
        objFolderDlg.ShowNewFolderButton = False
        objFolderDlg.Description = "请选择一个文件夹让忍者扫描垃圾文件。"
        If objFolderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = objFolderDlg.SelectedPath
        End If
    End Sub

    Private Sub btnAnalyse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyse.Click
        ' Checked before any state is reset, so an invalid path leaves the previous results on
        ' screen.
        If My.Computer.FileSystem.DirectoryExists(txtFolder.Text) = False Then
            MessageBoxEx.Show("你必须选择一个有效的路径扫描垃圾文件。", "请选择一个目录", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If
        ' AddItems adds to cumulative_file_size and lbNumF one match at a time, so both must start
        ' from zero here or the totals of the last scan would carry over.
        Me.Cursor = Cursors.WaitCursor
        lbNumF.Text = 0
        lbStat.Text = "当前扫描中..."
        txtSize.Text = "0"
        cumfilesize = "0"
        cumulative_file_size = "0"
        countAll = 0
        ' The settings stay disabled while the worker reads the category checkboxes, and
        ' RunWorkerCompleted enables them again.
        settings.Enabled = False
        lb.Items.Clear()
        btnAnalyse.Enabled = False
        btnStop.Visible = True
        btnStop.Enabled = True
        ' btnAnalyse is disabled just above, so a second start cannot happen while the worker is
        ' busy.
        AnalysisWorker.RunWorkerAsync()


    End Sub

    Private Sub frmFolderCleaner_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        doDrag = True
        ' Example: cursor at screen X 500 with the form's Left at 420 gives x = 80; moving the
        ' cursor to 600 then sets Left to 520, keeping the grabbed point under the cursor.
        x = Cursor.Position.X - Me.Left
        y = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub frmFolderCleaner_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If doDrag Then
            Me.Top = Cursor.Position.Y - y
            Me.Left = Cursor.Position.X - x
        End If
    End Sub

    Private Sub frmFolderCleaner_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        doDrag = False
    End Sub

    ''' <summary>
    ''' Running total in KB of every listed file, updated only by AddItems on the UI thread.
    ''' </summary>
    Dim cumulative_file_size As String

    ''' <summary>
    ''' These delegates carry calls from the worker to the UI thread: AddDir wraps AddFolder,
    ''' AddFile wraps AddAll and AddValue wraps AddItems.
    ''' </summary>
    Private Delegate Sub AddDir(ByVal item As String)
    Private Delegate Sub AddFile(ByVal num As String)

    Public Delegate Sub AddValue(ByVal item As String, ByVal type As String)

    ''' <summary>
    ''' Works depth first: it recurses into every subfolder before testing the files of rootFolder
    ''' against each enabled category, and posts any match that is not in use to AddItems. An
    ''' exception abandons the rest of the current folder, but unless a cancel is pending, control
    ''' still reaches the count update at the end.
    ''' </summary>
    Public Sub ScanFiles(ByVal rootFolder As String, ByVal fileExtension As String)
        Try

            Dim subDirectories() As String = Directory.GetDirectories(rootFolder)

            For Each subFolder As String In subDirectories

                ScanFiles(subFolder, fileExtension)

                ' Checked after each child returns, so a cancel unwinds the recursion one level at
                ' a time as each parent sees the flag.
                If AnalysisWorker.CancellationPending = True Then
                    AnalysisWorker.Dispose()
                    Exit Sub
                End If

            Next

            For Each fileName As String In Directory.GetFiles(rootFolder, fileExtension)
                ' Counts every file seen, whether it matches a category or not.
                countAll += 1

                If boxTemp.Checked = True Then
                    If System.IO.Path.GetExtension(fileName) = ".tmp" Then
                        ' Files reported in use are skipped, so they never reach the list or the
                        ' size total.
                        If util.FileInUse(fileName) = False Then
                            ' BeginInvoke queues AddItems on the UI thread without waiting, so the
                            ' scan keeps going while rows are added.
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "临时文件"})

                        End If
                    End If
                End If

                If boxTorrent.Checked = True Then

                    ' This category matches exact file names rather than extensions.
                    If System.IO.Path.GetFileName(fileName) = "Torrent downloaded from Demonoid.com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "crude.nfo" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "Torrent downloaded from Rarbg.com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "www.torrentkit.com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "tracked_by_h33t_com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "Torrent verified and recommended by vertor.com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "file_id.diz" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    ElseIf System.IO.Path.GetFileName(fileName) = "www.torrentkit.com.txt" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "Torrent 标签"})
                        End If
                    End If
                End If

                If boxMac.Checked = True Then
                    ' A name that starts with a dot has the whole name as its extension, so
                    ' GetExtension returns ".DS_Store" for such a file.
                    If System.IO.Path.GetExtension(fileName) = ".DS_Store" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "媒体文件缓存"})
                        End If
                    End If
                    If System.IO.Path.GetExtension(fileName) = ".icns" Then

                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "不兼容的图标"})
                        End If
                    End If
                End If


                If boxThumbs.Checked = True Then
                    If System.IO.Path.GetFileName(fileName) = "Thumbs.db" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "缩略图缓存"})
                        End If
                    End If
                End If

                If boxFolderConfig.Checked = True Then
                    If System.IO.Path.GetFileName(fileName) = "Desktop.ini" Then

                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "文件夹配置文件"})
                        End If
                    End If
                End If
                If boxDumps.Checked = True Then
                    If System.IO.Path.GetExtension(fileName) = ".dmp" Then
                        If util.FileInUse(fileName) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {fileName, "内存转储"})
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Unless cancelling, the exception is swallowed and control falls through, so one
            ' unreadable folder does not stop its siblings.
            If AnalysisWorker.CancellationPending = True Then
                AnalysisWorker.Dispose()
                Exit Sub
            End If

        End Try
        ' Every level that finishes posts the current count, so lbEach climbs as the scan returns
        ' up the tree.
        lbEach.BeginInvoke(New AddFile(AddressOf AddAll), New Object() {countAll})


    End Sub
    ''' <summary>Every folder under parent, depth first, passing over those that deny listing.</summary>
    Private Iterator Function AllFolders(ByVal parent As String) As IEnumerable(Of String)
        ' Starting empty means a folder whose listing is denied yields nothing instead of
        ' throwing; other exception types still propagate.
        Dim children As String() = {}
        Try
            children = Directory.GetDirectories(parent)
        Catch ex As UnauthorizedAccessException
        End Try
        ' Each child is yielded before its own descendants, giving for example A, A\B, A\B\C, then
        ' D.
        For Each child As String In children
            Yield child
            For Each grandchild As String In AllFolders(child)
                Yield grandchild
            Next
        Next
    End Function

    Private Sub AnalysisWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles AnalysisWorker.DoWork
        Dim folder As String

        ' CancelAsync raises InvalidOperationException while this is False, and this flag is only
        ' set once DoWork runs.
        AnalysisWorker.WorkerSupportsCancellation = True

        ' Checked again here because the folder could vanish between the click and the worker's
        ' start.
        If My.Computer.FileSystem.DirectoryExists(txtFolder.Text) = True Then

            ' The "*.*" pattern passes every file to the category tests.
            ScanFiles(txtFolder.Text, "*.*")

        End If


        ' This pass stops at a cancel, also one that has ended ScanFiles.
        If boxFolders.Checked = True Then
            Try
                ' A folder is empty only with no files and no subfolders, so a folder holding only
                ' empty folders needs another run, as the warning in boxFolders_CheckedChanged says.
                For Each folder In AllFolders(txtFolder.Text)
                    If AnalysisWorker.CancellationPending Then Exit For
                    countAll += 1

                    ' A folder is listed only when both counts are zero.
                    If util.FileCount(folder, False) = 0 AndAlso util.FolderCount(folder, False) = 0 Then
                        lb.BeginInvoke(New AddDir(AddressOf AddFolder), New Object() {folder})
                    End If


                Next

                ' Posted after the folder pass, so the shown count includes the folders visited as
                ' well as the files.
                lbEach.BeginInvoke(New AddFile(AddressOf AddAll), New Object() {countAll})
            Catch ex As Exception

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Runs on the UI thread once DoWork returns, whether it finished or stopped on a cancel, and
    ''' enables btnClear only when rows exist.
    ''' </summary>
    Private Sub AnalysisWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AnalysisWorker.RunWorkerCompleted
        settings.Enabled = True
        btnAnalyse.Enabled = True
        If lb.Items.Count <> 0 Then
            btnClear.Enabled = True
        Else
            btnClear.Enabled = False

        End If
        btnStop.Visible = False
        lbStat.Text = "扫描完成"
        If lb.Items.Count = 0 Then
            If frmSettings.boxNotify.Checked = True Then
                UIControl.notify.ShowBalloonTip(5, "扫描已经完成。", "System Ninja 已完成你的计算机扫描。我们未找到任何垃圾文件。", ToolTipIcon.Info)
            End If
        Else
            If frmSettings.boxNotify.Checked = True Then
                UIControl.notify.ShowBalloonTip(5, "扫描已经完成。", "System Ninja 已完成你的计算机扫描。总共" & lb.Items.Count & " 垃圾文件被找到。", ToolTipIcon.Info)
            End If
        End If

        GC.Collect()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Swallows the error CancelAsync raises if DoWork has not yet turned on cancellation
        ' support.
        On Error Resume Next

        AnalysisWorker.CancelAsync()
        ' Disabling the button stops a second cancel request; btnAnalyse enables it again for the
        ' next scan.
        btnStop.Enabled = False
    End Sub

    ''' <summary>
    ''' Column currently sorted on; its header text carries a "&gt; " or "&lt; " prefix that records
    ''' the direction.
    ''' </summary>
    Dim m_SortingColumn As ColumnHeader

    Private Sub lb_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lb.ColumnClick
        Dim new_sorting_column As ColumnHeader = lb.Columns(e.Column)

        Dim sort_order As System.Windows.Forms.SortOrder

        ' Example: a first click on Size gives "> Size" ascending, a second sees "> " and gives "<
        ' Size" descending, and a third sees "< " and sorts ascending again.
        If m_SortingColumn Is Nothing Then

            sort_order = System.Windows.Forms.SortOrder.Ascending

        Else

            If new_sorting_column.Equals(m_SortingColumn) Then

                If m_SortingColumn.Text.StartsWith("> ") Then

                    sort_order = System.Windows.Forms.SortOrder.Descending

                Else

                    sort_order = System.Windows.Forms.SortOrder.Ascending

                End If

            Else

                sort_order = System.Windows.Forms.SortOrder.Ascending

            End If

            ' Removes the old two-character prefix before the new one is added, otherwise prefixes
            ' would pile up. Any stored column was given a prefix below, so Substring(2) never
            ' cuts real header text.
            m_SortingColumn.Text = _
                m_SortingColumn.Text.Substring(2)

        End If

        m_SortingColumn = new_sorting_column

        If sort_order = System.Windows.Forms.SortOrder.Ascending Then

            m_SortingColumn.Text = "> " & m_SortingColumn.Text

        Else

            m_SortingColumn.Text = "< " & m_SortingColumn.Text

        End If

        ' A new sorter is built on every click from the column index and order, and Sort applies
        ' it at once.
        lb.ListViewItemSorter = _
            New Functions.clsListviewSorter(e.Column, _
                                sort_order)

        lb.Sort()
    End Sub


    Private Sub frmFolderCleaner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MessageBoxEx.EnableGlass = False
        lb.Items.Clear()
        ' Column order matters: index 0 is the path, 1 the size and 2 the type, matching str and
        ' the SubItems that btnClear reads.
        lb.Columns.Add("路径", 400, HorizontalAlignment.Left)
        lb.Columns.Add("大小", 60, HorizontalAlignment.Left)
        lb.Columns.Add("类型", 80, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Panel2 repeats the form's drag handlers and shares doDrag, x and y, so the form can be
    ''' dragged from the panel too.
    ''' </summary>
    Private Sub Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        doDrag = True
        x = Cursor.Position.X - Me.Left
        y = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        If doDrag Then
            Me.Top = Cursor.Position.Y - y
            Me.Left = Cursor.Position.X - x
        End If
    End Sub

    Private Sub Panel2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseUp
        doDrag = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.Cursor = Cursors.WaitCursor
        ' Iterates over a copied list because itm.Remove changes lb.Items, and removing from the
        ' live collection during the loop would break it.
        For Each itm As ListViewItem In lb.Items.Cast(Of ListViewItem).ToList()
            Dim fname As String = itm.SubItems(0).Text
            Dim type As String = itm.SubItems(2).Text
            If itm.Selected = True Then
                ' The type column decides whether the path is removed as a folder or as a file.
                If type = "空的文件夹" Then
                    Try

                        If My.Computer.FileSystem.DirectoryExists(fname) = True Then

                            ' A folder that got contents after the scan is left, with them.
                            My.Computer.FileSystem.DeleteDirectory(fname, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
                        End If
                    Catch ex As Exception
                    End Try

                Else
                    Try
                        If My.Computer.FileSystem.FileExists(fname) = True Then

                            My.Computer.FileSystem.DeleteFile(fname)
                        End If

                    Catch ex As Exception
                    End Try
                End If
                If type = "空的文件夹" Then
                    Try
                        If My.Computer.FileSystem.DirectoryExists(fname) = True Then

                            My.Computer.FileSystem.DeleteDirectory(fname, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
                        End If
                    Catch ex As Exception
                    End Try
                End If
                ' A row whose delete failed stays listed.
                If Not (File.Exists(fname) OrElse Directory.Exists(fname)) Then itm.Remove()
            End If

        Next

        ' The message appears only once every row is gone. Unselected rows, and rows whose delete
        ' failed, suppress it.
        If lb.Items.Count = 0 Then
            MessageBoxEx.Show("全部文件和目录已被成功删除！", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)

            btnClear.Enabled = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Selecting every row lets btnClear act on all of them.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer

        For i = 0 To lb.Items.Count - 1
            lb.Items(i).Selected = True
        Next
    End Sub


    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke and shows the visited count.
    ''' </summary>
    Public Sub AddAll(ByVal nums As String)
        Try
            lbEach.Text = nums
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It drops ignored paths, adds the file's size to the running total,
    ''' shows the total in KB or MB, and appends a row.
    ''' </summary>
    Public Sub AddItems(ByVal items As String, ByVal types As String)
        Try
            Dim i As Integer
            For i = 0 To frmSettings.lbIgnore.Items.Count - 1
                ' Ignore entries match as substrings, so an entry excludes every path that
                ' contains it. AddFolder matches the same way.
                If items.Contains(frmSettings.lbIgnore.Items(i)) Then
                    Exit Sub

                End If
            Next

            cumulative_file_size = cumulative_file_size + util.GetSizeKB(items)

            Dim totalSizeKB As String
            totalSizeKB = FormatNumber(cumulative_file_size, 2)

            ' Example: a total of 1536.5 KB is over 1024, so it shows as 1536.5 / 1024 = "1.50MB",
            ' while 800 KB stays "800.00KB".
            If totalSizeKB > 1024 Then
                Dim newMb As String
                newMb = cumulative_file_size / 1024
                newMb = FormatNumber(newMb, 2)
                txtSize.Text = newMb & "MB"
            Else
                txtSize.Text = totalSizeKB & "KB"
            End If



            str(0) = items
            str(1) = FormatNumber(util.GetSizeKB(items), 2) & "KB"
            str(2) = types
            itm = New ListViewItem(str)
            lb.Items.Add(itm)


            ' Counts the listed rows; btnAnalyse resets it to 0.
            lbNumF.Text += 1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds a folder row like AddItems does, but with no size and without changing the size total.
    ''' </summary>
    Public Sub AddFolder(ByVal items As String)
        Try

            If frmSettings.lbIgnore.Items.Cast(Of String).Any(Function(ignored) items.Contains(ignored)) Then Exit Sub

            str(0) = items
            str(1) = "N/A"

            ' btnClear compares against this same label, so changing one without the other would
            ' make folder rows be handled as files.
            str(2) = "空的文件夹"
            itm = New ListViewItem(str)
            lb.Items.Add(itm)


            lbNumF.Text += 1

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only checking the box asks for confirmation. Unchecking it inside the handler raises the
    ''' event again, but the If skips that call.
    ''' </summary>
    Private Sub boxFolders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxFolders.CheckedChanged
        If boxFolders.Checked = True Then
            Dim result As DialogResult

            result = _
                 MessageBoxEx.Show _
                 ("警告。此选项会提示你删除指定路径内的所有空目录。" & System.Environment.NewLine & _
                  "请谨慎使用，因为在系统驱动器上运行此工具可能会产生严重的后果。" & System.Environment.NewLine & _
                  System.Environment.NewLine & _
                  "您可能需要多次运行此工具，才能让目录包含空目录状态。" & System.Environment.NewLine & _
                  "才能检测到。", "注意！", _
                  MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)


            ' A Cancel result unchecks the box, so the empty-folder pass runs only after the
            ' warning is accepted.
            If result = Windows.Forms.DialogResult.Cancel Then
                boxFolders.Checked = False
            End If
        End If
    End Sub
End Class
