' Handlers on the main form that run the junk-file scan, list its results and delete what the user
' picks. A click on Analyse resets the counters and list, may warn about running browsers, and
' starts AnalysisWorker; DoWork scans off the UI thread and RunWorkerCompleted restores the
' controls and stores the found-file count for the next run. Clear deletes the selected rows'
' paths, and context-menu handlers ignore, analyse or open a row. The form's closing handler
' rewrites config.ini from the current checkboxes and settings form.
Imports DotNetUtils.Base64
Imports DotNetUtils.Utils
Imports DotNetUtils.FileUtils
Imports Ninja_Utilities.Updater
Imports DevComponents.DotNetBar

Partial Public Class UIControl
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnAnalyse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalyse.Click, RefreshLink.Click

        ' Every control that could start another scan is disabled here, including RefreshLink, so
        ' RunWorkerAsync is never called while the worker is still busy. The flags are turned back
        ' on by SearchComplete and RunWorkerCompleted.
        Me.Cursor = Cursors.WaitCursor
        lbNumF.Text = 0
        lbStat.Text = "当前扫描中..."
        txtSize.Text = "0"
        cumulative_file_size = "0"
        total_found_files = 0
        settings.Enabled = False
        lb.Items.Clear()
        btnAnalyse.Enabled = False
        btnSelectAll.Enabled = False
        btnStop.Visible = True
        btnStop.Enabled = True
        RefreshLink.Enabled = False

        ' An empty count means no earlier scan recorded a baseline, so the progress bar is
        ' disabled for this run.
        If frmSettings.txtPreviousCount.Text = "" Then
            MainProgress.Enabled = False
        Else
            previous_file_count = frmSettings.txtPreviousCount.Text
        End If

        ' ShowDialog is modal, so the scan does not start until the warning is closed. Only the
        ' first running browser in each chain triggers it, and with both cookie and cache boxes
        ' checked the dialog can appear twice.
        If boxIECookies.Checked Then
            'check to make sure no browsers are running
            If util.ProcessRunning("iexplore") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("chrome") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("firefox") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("flock") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("opera") Then
                frmBrowserRunning.ShowDialog()
            End If
        End If


        If boxIECache.Checked Then
            'check to make sure no browsers are running
            If util.ProcessRunning("iexplore") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("chrome") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("firefox") Then
                frmBrowserRunning.ShowDialog()
            ElseIf util.ProcessRunning("opera") Then
                frmBrowserRunning.ShowDialog()
            End If
        End If


        ' Cancellation support must be on, or the CancelAsync call in btnStop_Click would throw an
        ' InvalidOperationException.
        AnalysisWorker.WorkerReportsProgress = False
        AnalysisWorker.WorkerSupportsCancellation = True
        AnalysisWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Re-enables the controls that btnAnalyse_Click turned off. btnStop and RefreshLink are
    ''' handled by RunWorkerCompleted instead.
    ''' </summary>
    Public Sub SearchComplete(ByVal finished As Boolean)
        Me.Cursor = Cursors.Default
        settings.Enabled = True
        btnAnalyse.Enabled = True
        btnSelectAll.Enabled = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click, mnuDelete.Click
        Me.Cursor = Cursors.WaitCursor

        ' The loop walks a copied list because lvw.Remove() changes lb.Items, and enumerating the
        ' live collection while removing rows would fail.
        For Each lvw As ListViewItem In lb.Items.Cast(Of ListViewItem).ToList()
            ' Column 0 holds the path and column 2 the category label set by the scan. The browser
            ' checks below match those labels exactly.
            Dim item_path As String = lvw.SubItems(0).Text
            Dim category As String = lvw.SubItems(2).Text

            If lvw.Selected = True Then
                'Now, check to make sure selected browsers aren't running
                If category = "Chrome 缓存" Or category = "Chrome 媒体缓存" Or category = "Chrome History" Then
                    'check to make sure no browsers are running 
                    If util.ProcessRunning("chrome") Then
                        frmBrowserRunning.btnSkip.Enabled = False
                        frmBrowserRunning.ShowDialog()
                    End If
                ElseIf category = "Firefox 缓存" Or category = "Firefox History" Then
                    'check to make sure no browsers are running
                    If util.ProcessRunning("firefox") Then
                        frmBrowserRunning.btnSkip.Enabled = False
                        frmBrowserRunning.ShowDialog()
                    End If
                End If

                ' A trailing backslash marks a folder row, whose whole contents are deleted. Any
                ' other path is treated as a single file.
                If item_path.EndsWith("\") Then
                    If My.Computer.FileSystem.DirectoryExists(item_path) Then
                        Try
                            My.Computer.FileSystem.DeleteDirectory(item_path, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Catch ex As Exception
                            ' A failed delete is logged with the date and time. The item stays
                            ' listed.
                            write_error(Date.Today & " " & TimeOfDay & ": " & ex.Message)
                        End Try
                    End If
                Else
                    If My.Computer.FileSystem.FileExists(item_path) = True Then
                        Try
                            My.Computer.FileSystem.DeleteFile(item_path)
                        Catch ex As Exception
                            write_error(Date.Today & " " & TimeOfDay & ": " & ex.Message)
                        End Try
                    End If
                End If

                ' The row goes only when the path no longer exists as either a file or a folder. A
                ' path that had already vanished before the click is dropped too, even though
                ' nothing was deleted.
                If Not (IO.File.Exists(item_path) OrElse IO.Directory.Exists(item_path)) Then lvw.Remove()
            End If
        Next
        ' The message appears only when nothing remains. If unselected or undeleted items are left in
        ' the list, no confirmation is shown and btnClear stays enabled.
        If lb.Items.Count = 0 Then
            MessageBoxEx.Show("所有文件删除成功！")
            btnClear.Enabled = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' config.ini is deleted and then reopened with AppendText, which creates it fresh, so no old
    ''' keys survive. Most checkboxes write a line only when they differ from the default (False for
    ''' most, True for FolderConfig), so an absent key means the default. Notifications and
    ''' ShowCCEnhancer are always written.
    ''' </summary>
    Private Sub UIControl_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Try
            Dim config_path As String = aPath & "\config.ini"
            If My.Computer.FileSystem.FileExists(config_path) Then
                My.Computer.FileSystem.DeleteFile(config_path)
            End If

            Dim writer As IO.TextWriter = IO.File.AppendText(config_path)

            If boxDumps.Checked = False Then
                writer.WriteLine("MemoryDumps:False")
            End If
            If boxFolderConfig.Checked = True Then
                writer.WriteLine("FolderConfig:True")
            End If
            If boxGames.Checked = False Then
                writer.WriteLine("GamesCache:False")
            End If
            If boxIECache.Checked = False Then
                writer.WriteLine("BrowserCache:False")
            End If
            If boxIECookies.Checked = False Then
                writer.WriteLine("BrowserCookies:False")
            End If
            If boxIEHistory.Checked = False Then
                writer.WriteLine("BrowserHistory:False")
            End If
            If boxLogs.Checked = False Then
                writer.WriteLine("WindowsLogs:False")
            End If
            If boxMac.Checked = False Then
                writer.WriteLine("MacFileTypes:False")
            End If
            ' Both the MacFileTypes and the MacIcons keys follow the single boxMac checkbox.
            If boxMac.Checked = False Then
                writer.WriteLine("MacIcons:False")
            End If
            If boxRecent.Checked = False Then
                writer.WriteLine("RecentFiles:False")
            End If
            If boxTemp.Checked = False Then
                writer.WriteLine("TemporaryFiles:False")
            End If
            If boxTorrent.Checked = False Then
                writer.WriteLine("TorrentTags:False")
            End If
            If boxThumbs.Checked = False Then
                writer.WriteLine("ThumbnailCaches:False")
            End If
            If frmSettings.boxNotify.Checked Then
                writer.WriteLine("Notifications:True")
            Else
                writer.WriteLine("Notifications:False")
            End If
            If frmSettings.boxDebug.Checked = True Then
                writer.WriteLine("DebugMode:True")
            End If
            If is_test_mode = True Then
                writer.WriteLine("enable_beta_tester_mode")
            End If
            If frmSettings.boxCCEnhancer.Checked Then
                writer.WriteLine("ShowCCEnhancer:True")
            Else
                writer.WriteLine("ShowCCEnhancer:False")
            End If
            'Check info file for proper style
            If StyleManager1.ManagerStyle = eStyle.Office2010Black Then
                writer.WriteLine("Style:Office 2010 Black")
            End If
            If StyleManager1.ManagerStyle = eStyle.Office2007Black Then
                writer.WriteLine("Style:Office 2007 Black")
            End If
            If StyleManager1.ManagerStyle = eStyle.Office2007VistaGlass Then
                writer.WriteLine("Style:Office 2007 Vista")
            End If
            If StyleManager1.ManagerStyle = eStyle.Windows7Blue Then
                writer.WriteLine("Style:Windows 7 Blue")
            End If
            If frmSettings.boxUseProxy.Checked Then
                writer.WriteLine("UseProxy:True")
                writer.WriteLine("ProxyName:" & frmSettings.txtName.Text)
                writer.WriteLine("ProxyPass:" & frmSettings.txtPass.Text)
                writer.WriteLine("ProxyPort:" & frmSettings.txtPort.Text)
                writer.WriteLine("ProxySrvr:" & frmSettings.txtServer.Text)
            End If
            ' The count written by RunWorkerCompleted is kept, so the next session can measure
            ' progress against it.
            If frmSettings.txtPreviousCount.Text <> "" Then
                writer.WriteLine("PreviousCount:" & frmSettings.txtPreviousCount.Text)
            End If

            writer.Close()

        Catch ex As Exception
            write_error(Date.Today & " " & TimeOfDay & ": " & ex.Message)
        End Try
    End Sub

    Private Sub UIControl_Maximized()
        ' The rebuild runs only when maximized and the list is empty, so listed results keep their
        ' columns. The widths add up to 700 + 124 + 200 = 1024 pixels.
        If Me.WindowState = FormWindowState.Maximized Then
            If lb.Items.Count = 0 Then
                'Get the maximum amount of screen space and adjust the listview and columns accordingly
                lb.Columns.Clear()
                lb.Columns.Add("路径", 700, HorizontalAlignment.Left)
                lb.Columns.Add("大小", 124, HorizontalAlignment.Left)
                lb.Columns.Add("类型", 200, HorizontalAlignment.Left)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans the system drive's root, and Chrome's old version folders while boxMisc is checked
    ''' and the scan was not stopped.
    ''' Runs on the worker thread, so it reads only controls of Me.
    ''' </summary>
    Private Sub AnalysisWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles AnalysisWorker.DoWork
        ' SystemDrive is a value such as "C:", so the scan starts at "C:\". The boxMisc check
        ' below also reads CancellationPending, so a stop during the drive scan skips the old
        ' Chrome versions step.
        ScanFiles(Environment.GetEnvironmentVariable("SystemDrive") & "\", "*.*")
        If boxMisc.Checked AndAlso Not AnalysisWorker.CancellationPending Then
            GetOldChromeVersions()
        End If
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this event on the thread that started it, here the UI thread, so the
    ''' controls can be updated directly.
    ''' </summary>
    Private Sub AnalysisWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AnalysisWorker.RunWorkerCompleted
        SearchComplete(True)
        btnStop.Visible = False
        ' Clear is offered only when the scan listed at least one row.
        btnClear.Enabled = lb.Items.Count <> 0
        RefreshLink.Enabled = True
        lbStat.Text = "扫描完成"
        ' The next scan measures its progress against this count.
        frmSettings.txtPreviousCount.Text = total_found_files
        If frmSettings.boxNotify.Checked = True Then
            If lb.Items.Count = 0 Then
                notify.ShowBalloonTip(5, "扫描已经完成。", "System Ninja 已完成你的计算机扫描。我们未找到任何垃圾文件。", ToolTipIcon.Info)
            Else
                notify.ShowBalloonTip(5, "扫描已经完成。", "System Ninja 已完成你的计算机扫描。总共" & lb.Items.Count & " 垃圾文件被找到。", ToolTipIcon.Info)
            End If
        End If
    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' The scan stops the next time ScanFiles polls the flag.
        AnalysisWorker.CancelAsync()
        ' Disabling the button keeps repeat clicks from calling CancelAsync again while the worker
        ' winds down.
        btnStop.Enabled = False
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' Clear and Ignore act only on selected rows, so this makes them cover the whole list.
        For Each item As ListViewItem In lb.Items
            item.Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Sorts either list by the clicked column, as frmFolderCleaner does: "> " marks an ascending
    ''' column, "< " a descending one, and a second click on the same column turns the order.
    ''' </summary>
    Private Sub List_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lb.ColumnClick, lbStartup.ColumnClick
        ' m_SortingColumn is shared by lb and lbStartup. A click on the other list strips the
        ' marker from the column sorted before and starts that list ascending.
        Dim list As ListView = sender
        Dim new_sorting_column As ColumnHeader = list.Columns(e.Column)
        Dim sort_order As System.Windows.Forms.SortOrder = System.Windows.Forms.SortOrder.Ascending
        If m_SortingColumn IsNot Nothing Then
            ' Example: the first click on "大小" gives "> 大小", ascending. A second click sees "> "
            ' and switches to descending, and the text becomes "< 大小". A third click finds "< "
            ' rather than "> ", so the order goes back to ascending.
            If new_sorting_column.Equals(m_SortingColumn) AndAlso m_SortingColumn.Text.StartsWith("> ") Then
                sort_order = System.Windows.Forms.SortOrder.Descending
            End If
            ' Substring(2) removes the two-character marker before the new one is added.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If
        m_SortingColumn = new_sorting_column
        m_SortingColumn.Text = If(sort_order = System.Windows.Forms.SortOrder.Ascending, "> ", "< ") & m_SortingColumn.Text
        list.ListViewItemSorter = New Functions.clsListviewSorter(e.Column, sort_order)
        list.Sort()
    End Sub

    ''' <summary>
    ''' Adds the selected paths to the ignore list, saves that list to ignore.ini (read by
    ''' UIControl_Load) and drops their rows.
    ''' </summary>
    Private Sub mnuIgnore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIgnore.Click
        ' The copy allows item.Remove() inside the loop. item.Text is the first column, the path.
        For Each item As ListViewItem In lb.SelectedItems.Cast(Of ListViewItem).ToList()
            frmSettings.lbIgnore.Items.Add(item.Text)
            item.Remove()
        Next
        ' The whole ignore list is rewritten on each use, replacing the file's earlier contents.
        IO.File.WriteAllLines(aPath & "\ignore.ini", frmSettings.lbIgnore.Items.Cast(Of String))
    End Sub

    Private Sub mnuAnalyze_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAnalyze.Click
        ' frmAnalyze analyses the file in txtPath when it loads.
        frmAnalyze.txtPath.Text = lb.SelectedItems(0).Text
        frmAnalyze.Show()
    End Sub

    Private Sub OpenContainingFolderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenContainingFolderToolStripMenuItem.Click
        ' For a file row such as "C:\x\a.tmp" this opens "C:\x". For a folder row such as
        ' "C:\x\cache\", GetDirectoryName gives "C:\x\cache", the folder itself.
        Process.Start(IO.Path.GetDirectoryName(lb.SelectedItems(0).Text))
    End Sub

End Class
