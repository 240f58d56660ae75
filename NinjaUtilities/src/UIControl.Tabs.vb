' Handles the main form's tab switches, finds leftover version folders of an installed browser and
' feeds found junk into the main list view. Scans on worker threads post rows back through the
' delegates below with BeginInvoke. AddFolder and AddItems both update the shared fields
' cumulative_file_size, str and itm, plus the labels txtSize and lbNumF, so every added row also
' raises the running size and count. Errors go to write_error, which writes only while debug mode
' is on.
Imports System.Collections.Generic
Imports System.Data
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports DotNetUtils.Net
Imports DevComponents.DotNetBar

Partial Public Class UIControl
    Inherits Office2007Form

    ' ReSharper disable InconsistentNaming

#Region "Delegates"
    ''' <summary>
    ''' These delegate signatures match AddAll, AddFolder and AddItems, so background code can post
    ''' those methods to the UI thread.
    ''' </summary>
    Delegate Sub UpdateProgress(ByVal percentage As String)

    Delegate Sub AddDirectory(ByVal item As String, ByVal type As String)

    Delegate Sub AddFile(ByVal num As String)

    Delegate Sub AddValue(ByVal item As String, ByVal type As String)
#End Region

    ''' <summary>
    ''' Only the branch for the newly selected tab runs; the other tabs do nothing here.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged

        '启动tab内容
        If strtTab.IsSelected Then
            ' The cursor is set back to default once the startup scan returns.
            startup_items_scan()
            Me.Cursor = Cursors.Default

        ElseIf procTab.IsSelected Then
            return_processes()

            'Tool Box Tab
        ElseIf toolsTab.IsSelected Then
            Try
                ' With Nothing as the value name, GetValue reads the key's default value and
                ' returns Nothing when the key is absent, so any result means the App Paths entry
                ' exists.
                Dim value As Object = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\ccleaner.exe", Nothing, Nothing)

                If Not value Is Nothing Then
                    PanelCCleaner.Visible = True
                    frmSettings.boxCCEnhancer.Enabled = False
                End If
            Catch ex As Exception
                write_error(DateTime.Today & " " & TimeOfDay & ": " & ex.Message)
            End Try

            ' The remover panel appears only in test mode, and only when the browser is installed
            ' under the per-user local app data folder.
            If is_test_mode Then
                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Google\Chrome\Application\chrome.exe") Then
                    panelOldChromeRemover.Visible = True

                    'reorient this panel so it stays at the top
                    If PanelCCleaner.Visible = False Then
                        panelOldChromeRemover.Location = New Point(271, 3)
                    Else
                        panelOldChromeRemover.Location = New Point(404, 3)
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' If the executable is missing from aPath, the click only starts the download; a later click,
    ''' once the file exists, launches it.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        'if file does not exists, download it
        If Not My.Computer.FileSystem.FileExists(aPath & "\OldChromeRemover.exe") Then
            frmDownload.DownloadFile("https://content.example/files/OldChromeRemover.exe", aPath & "\OldChromeRemover.exe", True, "OldChromeRemover Module", False, False)
        Else
            Process.Start(aPath & "\OldChromeRemover.exe")
        End If
    End Sub

    Private Sub btnStartupRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartupRefresh.Click, RefreshListToolStripMenuItem.Click
        startup_items_scan()
        'Set the cursor
        Me.Cursor = Cursors.Default

    End Sub

    'This function accesses the data in the old chrome directories and counts how many there are
    Sub GetOldChromeVersions()
        ' Counts every version-named folder, including the newest.
        Dim totalOldChome As String = 0
        Dim chromePath As String = Nothing
        Dim newestChromeVersion As Version
        ' The loop below keeps the last existing path, so Program Files wins when both locations
        ' exist.
        Dim paths(1) As String
        ' Matching is unanchored, so a folder passes if any part of its name fits, e.g.
        ' "80.0.3987.149".
        Dim versionPatern As String = "[0-9]{0,3}\.[0-9]{0,3}\.?[0-9]{0,3}\.?[0-9]{0,3}"

        'Find Chrome, look in the local app data dir and the program files dir
        paths(0) = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Google\Chrome\Application"
        paths(1) = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Google\Chrome\Application"

        For Each tmp As String In paths
            If IO.Directory.Exists(tmp) Then
                chromePath = tmp
            End If
        Next

        ' Starts at version 0.0, so the first parsed folder always becomes the newest.
        newestChromeVersion = New Version()
        ' Without an install nothing is posted to the list.
        If chromePath Is Nothing Then
            Exit Sub
        End If

        'find out what Chrome's newest folder is
        For Each folder In IO.Directory.GetDirectories(chromePath)
            If Regex.Match(IO.Path.GetFileName(folder), versionPatern).Success Then
                Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(folder)
                Dim tmpversion As Version = New Version(di.Name)
                ' Version compares each part as a number, so 10.0 ranks above 9.9, unlike a string
                ' comparison.
                If tmpversion > newestChromeVersion Then
                    newestChromeVersion = tmpversion
                End If

            End If
        Next

        'add each path that is NOT the newest chrome directory
        For Each folder In IO.Directory.GetDirectories(chromePath)
            If Regex.Match(IO.Path.GetFileName(folder), versionPatern).Success Then
                totalOldChome += 1
                Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(folder)
                ' With folders 79.0.3945.130 and 80.0.3987.149, only the 79 folder is posted; a
                ' trailing backslash is appended and AddFolder runs on lb's UI thread.
                If Not di.Name = newestChromeVersion.ToString() Then
                    Me.lb.BeginInvoke(New AddDirectory(AddressOf AddFolder), folder & "\", "旧的 Chrome 目录")
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds one whole folder as a row, with its total size and the number of files inside it.
    ''' </summary>
    Public Sub AddFolder(ByVal items As String, ByVal types As String)
        Dim ctr As Integer = 0
        ' An ignore entry excludes any path that contains it as a substring.
        For ctr = 0 To frmSettings.lbIgnore.Items.Count - 1
            If items.Contains(frmSettings.lbIgnore.Items(ctr)) Then
                'if it's in the list to ignore, return immediately
                Exit Sub
            End If
        Next

        'get the item's file size
        Dim file_size As String = util.GetContentsSize(items, True)
        cumulative_file_size = CInt(cumulative_file_size) + CInt(file_size)
        Dim human_file_size As String = FormatNumber(cumulative_file_size, 2)

        ' The total is in KB and switches to MB above 1024, e.g. a total of 2048 shows "2.00MB".
        If human_file_size > 1024 Then
            human_file_size = cumulative_file_size / 1024
            human_file_size = FormatNumber(human_file_size, 2)
            txtSize.Text = human_file_size & "MB"
        Else
            txtSize.Text = human_file_size & "KB"
        End If

        Dim fileLength As String = FormatNumber(file_size, 2)

        ' str and itm are class-level fields reused for each row.
        str(0) = items
        str(1) = fileLength & "KB"
        str(2) = types
        itm = New System.Windows.Forms.ListViewItem(str)
        lb.Items.Add(itm)
        ' lbNumF keeps the running file count as text; this adds every file inside the folder.
        lbNumF.Text = CInt(lbNumF.Text) + util.FileCount(items, True)
    End Sub

    ''' <summary>
    ''' Posted by ScanFiles for each junk file: the main list's counterpart of
    ''' frmFolderCleaner.AddItems.
    ''' </summary>
    Public Sub AddItems(ByVal items As String, ByVal types As String)
        ' Unlike AddFolder, this adds one file, sized by GetSizeKB as a Double, and any exception
        ' is logged instead of being raised.
        Try
            For i As Integer = 0 To frmSettings.lbIgnore.Items.Count - 1
                If items.Contains(frmSettings.lbIgnore.Items(i)) Then Exit Sub
            Next

            Dim file_size As Double = util.GetSizeKB(items)
            cumulative_file_size = cumulative_file_size + file_size
            Dim totalSize As String = FormatNumber(cumulative_file_size, 2)
            If totalSize > 1024 Then
                txtSize.Text = FormatNumber(cumulative_file_size / 1024, 2) & "MB"
            Else
                txtSize.Text = totalSize & "KB"
            End If

            str(0) = items
            str(1) = FormatNumber(file_size, 2) & "KB"
            str(2) = types
            itm = New ListViewItem(str)
            lb.Items.Add(itm)
            ' VB converts the label text to a number, so the count goes up by one per file.
            lbNumF.Text += 1
        Catch ex As Exception
            write_error(DateTime.Today & " " & TimeOfDay & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Posted by ScanFiles after each folder with the number of files seen so far. MainProgress
    ''' shows that number against the previous scan's count.
    ''' </summary>
    Public Sub AddAll(ByVal nums As String)
        ' The progress value is files seen × 100 ÷ previous_file_count, capped at 100, e.g. 150 of
        ' 300 gives 50 and 450 of 300 gives 100.
        lbEach.Text = nums
        If MainProgress.Enabled Then
            MainProgress.Value = Math.Min(100, CInt(nums * 100 / previous_file_count))
        End If
    End Sub

    ''' <summary>
    ''' Appends a line to debug-errors.log beside the program while debug mode is on.
    ''' </summary>
    Public Sub write_error(ByVal message As String)
        ' Callers prefix the message with the date and time; nothing is written unless debug_mode
        ' is True.
        If debug_mode = True Then
            IO.File.AppendAllText(aPath & "\debug-errors.log", message & Environment.NewLine)
        End If
    End Sub

    ''' <summary>
    ''' Every size change, not only maximizing, calls UIControl_Maximized.
    ''' </summary>
    Private Sub UIControl_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        UIControl_Maximized()
    End Sub

End Class
