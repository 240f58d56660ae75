' Event handlers for the main cleaner window. On load, the handlers build the list columns, read
' ignore.ini and config.ini from the executable's folder into this form and the settings form,
' trim an oversized error log, and sync the debug flag. ScanFiles walks folders recursively on the
' analysis worker and posts each matching file to the result list through BeginInvoke. Other
' handlers remove startup entries from the registry or task folders, list and end processes, open
' the tool forms, and move the window by dragging the top panel. The shared flags debug_mode,
' is_test_mode and total_found_files are set here and read by other members of the class.
Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports DotNetUtils
Imports DevComponents.DotNetBar


Partial Public Class UIControl
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub UIControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The result list gets three columns for path, size and type; the startup list gets three
        ' for item, type and details. Their order matters because strtRemove_Click reads sub-item
        ' 0 as the name and sub-item 1 as the type.
        lb.Columns.Add("路径", 425, HorizontalAlignment.Left)
        lb.Columns.Add("大小", 50, HorizontalAlignment.Left)
        lb.Columns.Add("类型", 80, HorizontalAlignment.Left)
        lbStartup.Columns.Add("项目。", 250, HorizontalAlignment.Left)
        lbStartup.Columns.Add("类型", 100, HorizontalAlignment.Left)
        lbStartup.Columns.Add("详情", 370, HorizontalAlignment.Left)

        ' The path of the first loaded module is the executable, so aPath is its folder and both
        ' ini files are looked for beside it.
        aName = System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName
        aPath = Path.GetDirectoryName(aName)
        Dim lPath As String = aPath & "\ignore.ini"
        If My.Computer.FileSystem.FileExists(lPath) = True Then
            Try
                Dim objReader As System.IO.StreamReader
                objReader = New System.IO.StreamReader(lPath)
                ' Each line of ignore.ini becomes one entry in the settings form's ignore list; a
                ' read error is swallowed and leaves whatever was added so far.
                Do While objReader.Peek() > -1
                    frmSettings.lbIgnore.Items.Add(objReader.ReadLine())
                Loop
                objReader.Close()
            Catch ex As Exception

            End Try
        End If

        Dim cPath As String = aPath & "\config.ini"
        If My.Computer.FileSystem.FileExists(cPath) = True Then
            Try
                Dim ObjReadConfig As StreamReader
                ObjReadConfig = New StreamReader(cPath)
                ' Lines are compared exactly, so case or spacing differences are ignored silently.
                ' Most options only switch a box off on "False" or on on "True", so a box keeps
                ' its designer default unless the file says otherwise.
                Do While ObjReadConfig.Peek() > -1
                    Dim gotWhat As String = ObjReadConfig.ReadLine()
                    If gotWhat = "ShowCCEnhancer:True" Then
                        frmSettings.boxCCEnhancer.Checked = True
                    ElseIf gotWhat = "Notifications:False" Then
                        frmSettings.boxNotify.Checked = False
                    ElseIf gotWhat = "ThumbnailCaches:False" Then
                        boxThumbs.Checked = False
                    ElseIf gotWhat = "TorrentTags:False" Then
                        boxTorrent.Checked = False
                    ElseIf gotWhat = "TemporaryFiles:False" Then
                        boxTemp.Checked = False
                    ElseIf gotWhat = "RecentFiles:False" Then
                        boxRecent.Checked = False
                    ElseIf gotWhat = "MacIcons:False" Then
                        ' The MacIcons and MacFileTypes keys both clear the same boxMac checkbox.
                        boxMac.Checked = False
                    ElseIf gotWhat = "MacFileTypes:False" Then
                        boxMac.Checked = False
                    ElseIf gotWhat = "BrowserHistory:False" Then
                        boxIEHistory.Checked = False
                    ElseIf gotWhat = "WindowsLogs:False" Then
                        boxLogs.Checked = False
                    ElseIf gotWhat = "BrowserCookies:False" Then
                        boxIECookies.Checked = False
                    ElseIf gotWhat = "DebugMode:True" Then
                        debug_mode = True
                        frmSettings.boxDebug.Checked = True
                    ElseIf gotWhat = "BrowserCache:False" Then
                        boxIECache.Checked = False
                    ElseIf gotWhat = "GamesCache:False" Then
                        boxGames.Checked = False
                    ElseIf gotWhat = "FolderConfig:True" Then
                        boxFolderConfig.Checked = True
                    ElseIf gotWhat = "MemoryDumps:False" Then
                        boxDumps.Checked = False
                    ElseIf gotWhat = "enable_beta_tester_mode" Then
                        is_test_mode = True
                        frmSettings.tabProxy.Visible = True
                    ElseIf gotWhat.StartsWith("PreviousCount:") Then
                        ' Everything after the prefix is kept as text, so "PreviousCount:3" puts
                        ' "3" in the box.
                        frmSettings.txtPreviousCount.Text = gotWhat.Replace("PreviousCount:", "")
                    End If
                    ' The style and proxy checks are separate If chains, so every line is tested
                    ' against all three groups. A line can match at most one key in each group.
                    If gotWhat = "Style:Office 2010 Black" Then
                        StyleManager1.ManagerStyle = eStyle.Office2010Black
                    ElseIf gotWhat = "Style:Office 2007 Black" Then
                        StyleManager1.ManagerStyle = eStyle.Office2007Black
                    ElseIf gotWhat = "Style:Office 2007 Vista" Then
                        StyleManager1.ManagerStyle = eStyle.Office2007VistaGlass
                    End If
                    If gotWhat = "UseProxy:True" Then
                        frmSettings.boxUseProxy.Checked = True
                    ElseIf gotWhat.StartsWith("ProxyName:") Then
                        ' Remove(0, 10) drops the ten-character prefix each proxy key shares in
                        ' length, so "ProxyPort:8080" yields "8080".
                        frmSettings.txtName.Text = gotWhat.Remove(0, 10)
                    ElseIf gotWhat.StartsWith("ProxyPass:") Then
                        frmSettings.txtPass.Text = gotWhat.Remove(0, 10)
                    ElseIf gotWhat.StartsWith("ProxyPort:") Then
                        frmSettings.txtPort.Text = gotWhat.Remove(0, 10)
                    ElseIf gotWhat.StartsWith("ProxySrvr:") Then
                        frmSettings.txtServer.Text = gotWhat.Remove(0, 10)
                    End If
                Loop
                ObjReadConfig.Close()
            Catch ex As Exception

            End Try
        End If

        If frmSettings.txtPreviousCount.Text <> "" Then
            ' The text is converted implicitly for the numeric comparison; a saved count of 1 or
            ' less disables the progress control.
            If frmSettings.txtPreviousCount.Text <= 1 Then
                MainProgress.Enabled = False
            End If
        End If
        ' This runs after config.ini has set the style, so the message box colour matches the
        ' chosen theme.
        establish_font_colour()

        If My.Computer.FileSystem.FileExists(aPath & "\debug-errors.log") = True Then
            Try
                Dim errLogSize As Double = util.GetSizeKB(aPath & "\debug-errors.log")
                ' The log is deleted once util.GetSizeKB reports more than 100.
                If errLogSize > 100 Then
                    My.Computer.FileSystem.DeleteFile(aPath & "\debug-errors.log")
                End If
            Catch ex As Exception

            End Try
        End If

        ' The debug flag is re-derived from the checkbox, which config.ini may have set above.
        check_debug_mode()
        Me.Cursor = Cursors.Default

    End Sub

    Sub establish_font_colour()
        ' Black message text is used for the Office 2010 Black style and white text for every
        ' other style.
        If Me.StyleManager1.ManagerStyle = eStyle.Office2010Black Then
            DevComponents.DotNetBar.MessageBoxEx.MessageBoxTextColor = Color.Black
        Else
            DevComponents.DotNetBar.MessageBoxEx.MessageBoxTextColor = Color.White
        End If
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
    End Sub

    Sub check_debug_mode()
        ' Called on load and after the settings dialog closes, so debug_mode always follows the
        ' checkbox state at those points.
        If frmSettings.boxDebug.Checked = True Then
            debug_mode = True
        Else
            debug_mode = False
        End If
    End Sub

    Sub return_processes() Handles btnRefresh.Click
        lbProcess.Items.Clear()
        Dim thisProc As Process
        Try
            ' The items are Process objects, so DisplayMember shows their names while
            ' btnEndProcess_Click can cast checked items straight back to Process.
            lbProcess.DisplayMember = "ProcessName"
            For Each thisProc In Process.GetProcesses
                lbProcess.Items.Add(thisProc)
            Next
        Catch ex As Exception
            ' Any failure while listing is logged with a date and time prefix and leaves the list
            ' partly filled.
            Me.write_error(DateTime.Today & " " & TimeOfDay & ": " + ex.Message)
        End Try
    End Sub

    Private Sub strtRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles strtRemove.Click, RemoveItemToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ' The items are copied into a list first so lvi.Remove() does not change the collection
        ' being enumerated.
        For Each lvi As ListViewItem In lbStartup.Items.Cast(Of ListViewItem).ToList()
            Dim whatType As String = lvi.SubItems.Item(1).Text
            Dim itemName As String = lvi.SubItems.Item(0).Text
            If lvi.Selected() = True Then

                If whatType.StartsWith("注册表运行") Then
                    ' On Error Resume Next lets the line continue if the key is missing or the
                    ' value is absent in one hive. This is the case where OpenSubKey returns
                    ' Nothing or DeleteValue throws, so both hives are tried.
                    On Error Resume Next
                    My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(itemName)
                    On Error Resume Next
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(itemName)
                    lvi.Remove()
                    Me.Cursor = Cursors.Default
                    ' Exit Sub ends the whole method after the first matching registry row, so
                    ' later selected rows stay until the next click.
                    Exit Sub
                ElseIf whatType.StartsWith("注册表仅运行一次") Then
                    On Error Resume Next
                    My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce", True).DeleteValue(itemName)
                    On Error Resume Next
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce", True).DeleteValue(itemName)
                    lvi.Remove()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf whatType.StartsWith("") Then
                    On Error Resume Next
                    ' Both task folders are tried with the item's name; the resume-on-error
                    ' setting lets the row be removed even when either file is missing.
                    My.Computer.FileSystem.DeleteFile("C:\Windows\Tasks\" + itemName)
                    My.Computer.FileSystem.DeleteFile("C:\Windows\System32\Tasks\" + itemName)
                    lvi.Remove()
                End If

            End If

        Next

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PictureBox2_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click, PictureBox3.Click, VisitWebsiteToolStripMenuItem.Click, SubmitDefinitionToolStripMenuItem.Click
        Process.Start("http://fenvefen.net")
    End Sub

    Sub ScanFiles(ByVal rootFolder As String, ByVal fileExtension As String)
        Try
            Dim fSystemEntry As String
            ' Subfolders are scanned depth first before this folder's own files. Cancellation is
            ' checked after each subfolder returns, so a cancel request stops the walk one level
            ' at a time.
            For Each fSystemEntry In System.IO.Directory.GetDirectories(rootFolder)
                ScanFiles(fSystemEntry, fileExtension)
                If AnalysisWorker.CancellationPending = True Then
                    AnalysisWorker.Dispose()
                    Exit Sub
                End If
            Next
            ' The pattern in fileExtension filters the files, and every file that passes is
            ' counted in total_found_files even if no category matches it.
            For Each fSystemEntry In Directory.GetFiles(rootFolder, fileExtension)
                total_found_files = CDbl(total_found_files) + 1
                If boxTemp.Checked = True Then
                    ' GetExtension keeps the leading dot and the comparison is case-sensitive, so
                    ' "A.TMP" does not match.
                    If Path.GetExtension(fSystemEntry) = ".tmp" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            ' BeginInvoke queues AddItems on lb's owning thread and returns at
                            ' once, so the worker never touches the control directly.
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "临时文件")
                        End If
                    End If
                End If
                If boxTorrent.Checked = True Then
                    ' Only exact file names from this fixed set count as torrent tags; the name
                    ' match is case-sensitive.
                    If System.IO.Path.GetFileName(fSystemEntry) = "Torrent downloaded from Demonoid.com.txt" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "crude.nfo" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "Torrent downloaded from Rarbg.com.txt" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "www.torrentkit.com.txt" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "tracked_by_h33t_com.txt" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "Torrent verified and recommended by vertor.com.txt" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    ElseIf System.IO.Path.GetFileName(fSystemEntry) = "file_id.diz" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "Torrent 标签")
                        End If
                    End If
                End If
                If boxMac.Checked = True Then
                    ' For a file named ".DS_Store", GetExtension returns the whole name
                    ' ".DS_Store", so an extension test catches it.
                    If Path.GetExtension(fSystemEntry) = ".DS_Store" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "媒体文件缓存")
                        End If
                    End If
                    If Path.GetExtension(fSystemEntry) = ".icns" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "不兼容的图标")
                        End If
                    End If
                End If
                If boxThumbs.Checked = True Then
                    If System.IO.Path.GetFileName(fSystemEntry) = "Thumbs.db" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "缩略图缓存")
                        End If
                    End If
                End If
                If boxFolderConfig.Checked = True Then
                    ' The match is case-sensitive, so a file spelled "desktop.ini" in lower case
                    ' is not listed.
                    If System.IO.Path.GetFileName(fSystemEntry) = "Desktop.ini" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "文件夹配置文件")
                        End If
                    End If
                End If
                If boxDumps.Checked = True Then
                    If Path.GetExtension(fSystemEntry) = ".dmp" Then
                        If util.FileInUse(fSystemEntry) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), fSystemEntry, "内存转储")
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Me.write_error(DateTime.Today & " " & TimeOfDay & ": " + ex.Message)
            If AnalysisWorker.CancellationPending = True Then
                AnalysisWorker.Dispose()
                Exit Sub
            End If
        End Try
        ' The running total is posted after each folder finishes, so the counter updates as the
        ' scan proceeds rather than only at the end.
        lbEach.BeginInvoke(New AddFile(AddressOf AddAll), total_found_files)
    End Sub

    Private Sub btnEndProcess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEndProcess.Click
        ' A process that cannot be killed is logged and skipped; the list is then rebuilt so ended
        ' processes disappear.
        For Each proc As Process In lbProcess.CheckedItems
            Try
                proc.Kill()
            Catch ex As Exception
                write_error(DateTime.Today & " " & TimeOfDay & ": " & ex.Message)
            End Try
        Next
        return_processes()
    End Sub

    Private Sub btnMalicious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMalicious.Click
        EndMalicious()
    End Sub

    Private Sub SaveLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveLogToolStripMenuItem.Click
        frmStartupLog.Show()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A dialog, so the settings stay on the default instance for UIControl_Closing to save.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsToolStripMenuItem.Click
        frmSettings.ShowDialog()
        ' The dialog may have toggled the debug box, so the flag is re-read once it closes.
        check_debug_mode()
    End Sub

    Private Sub mnuCheckForUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCheckForUpdate.Click
        frmUpdate.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBoxEx.Show(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString())
    End Sub

    Private Sub btnCCEnhancer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCCEnhancer.Click
        frmCCE.Show()
    End Sub

    Private Sub btnFileAnalyzr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFileAnalyzr.Click
        frmAnalyze.Show()
    End Sub

    Private Sub btnFolderClean_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFolderClean.Click
        frmFolderCleaner.Show()
    End Sub

    ''' <summary>
    ''' Dragging the top bar moves the window, keeping the cursor's offset from its corner.
    ''' </summary>
    Private Sub Panel5_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseDown
        doDrag = True
        ' The offset from the window corner is stored. For example, a cursor at (500, 300) on a
        ' window at Left 400 and Top 250 gives x = 100 and y = 50.
        x = Cursor.Position.X - Me.Left
        y = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Panel5_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseMove
        If doDrag Then
            ' Subtracting the stored offset keeps the grab point under the cursor. With the
            ' example offsets, moving the cursor to (600, 320) puts the window at Left 500 and Top
            ' 270.
            Me.Top = Cursor.Position.Y - y
            Me.Left = Cursor.Position.X - x
        End If
    End Sub

    Private Sub Panel5_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseUp
        ' Clearing the flag stops MouseMove from moving the window until the next MouseDown.
        doDrag = False
    End Sub

End Class
