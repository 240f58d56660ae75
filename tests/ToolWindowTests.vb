Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports Ninja_Utilities
Imports Ninja_Utilities.My

''' <summary>System Ninja's tool windows, opened from the main window as the program opens them.</summary>
Public Class ToolWindowTests
    Inherits NinjaTest

    ''' <summary>
    ''' Serves fixed bodies for the addresses the windows fetch. Files placed under its Root are
    ''' served by host and path, and its Port is handed to the child process in the update test; it
    ''' is disposed after the base class in Dispose.
    ''' </summary>
    Private ReadOnly content As New Content()
    ''' <summary>
    ''' The update window saves its setup file here and the analyzer writes its log here, so tests
    ''' delete those files first to keep results from earlier runs from passing the checks.
    ''' </summary>
    Private ReadOnly temp As String = My.Computer.FileSystem.SpecialDirectories.Temp

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        content.Dispose()
    End Sub

    ''' <summary>
    ''' Goes through the tools page button, then takes the default instance of the form that the
    ''' click showed. It only fills in the path and does not scan, so a test can change the check
    ''' boxes before calling Scan.
    ''' </summary>
    Private Function FolderCleaner(ByVal folder As String) As frmFolderCleaner
        OpenTools().btnFolderClean.PerformClick()
        Dim cleaner As frmFolderCleaner = MyProject.Forms.frmFolderCleaner
        cleaner.txtFolder.Text = folder
        Return cleaner
    End Function

    ''' <summary>
    ''' Analyse starts the scan in the background, so this waits for the status label to show the
    ''' completed text rather than reading the list right after the click.
    ''' </summary>
    Private Shared Sub Scan(ByVal cleaner As frmFolderCleaner)
        cleaner.btnAnalyse.PerformClick()
        WaitFor(Function() cleaner.lbStat.Text = "扫描完成")
    End Sub

    <Fact>
    Public Sub FolderCleanerListsTheJunkOfTheChosenFolderByTheBoxes()
        ' Entries under a folder named mine are ignored, so mine/b.tmp is left out of the expected
        ' rows even though .tmp files are junk.
        File.WriteAllLines(here & "ignore.ini", {"/mine/"})
        Dim folder As String = NewFolder()
        ' Of these files, notes.txt is not junk, Thumbs.db is dropped because its box is unchecked
        ' below, and mine/b.tmp is ignored, which leaves six file rows.
        Junk(folder, "a.tmp", "t/Torrent downloaded from Demonoid.com.txt", "m/.DS_Store", "m/x.icns", "Thumbs.db", "Desktop.ini", "core.dmp",
             "mine/b.tmp", "notes.txt")
        Directory.CreateDirectory(folder & "/empty")
        Dim cleaner As frmFolderCleaner = FolderCleaner(folder)
        cleaner.boxThumbs.Checked = False
        ' Checking the folders box raises exactly one warning, which is answered OK. The empty
        ' folder only becomes a seventh row once this box is on.
        Using dialogs As New Dialogs(DialogResult.OK)
            cleaner.boxFolders.Checked = True
            Assert.StartsWith("警告。", dialogs.Seen.Single())
        End Using

        Scan(cleaner)

        ' Each row is read as path and type joined by a bar. The rows are sorted ordinally here
        ' because this test checks which rows appear, not their order in the list.
        Assert.Equal({folder & "/Desktop.ini|文件夹配置文件", folder & "/a.tmp|临时文件", folder & "/core.dmp|内存转储", folder & "/empty|空的文件夹",
                      folder & "/m/.DS_Store|媒体文件缓存", folder & "/m/x.icns|不兼容的图标", folder & "/t/Torrent downloaded from Demonoid.com.txt|Torrent 标签"},
                     Rows(cleaner.lb).OrderBy(Function(row) row, StringComparer.Ordinal))
        Assert.Equal("7", cleaner.lbNumF.Text)
        Assert.Equal("0.02KB", cleaner.txtSize.Text)
        ' Thirteen matches the nine files plus the four subfolders that were created, so this
        ' count covers every entry visited, including ignored and non-junk ones.
        Assert.Equal("13", cleaner.lbEach.Text)
        Assert.True(cleaner.btnClear.Enabled)
    End Sub

    <Fact>
    Public Sub FolderCleanerSortsSelectsAndDeletes()
        Dim folder As String = NewFolder()
        Junk(folder, "b.tmp", "a.dmp")
        Directory.CreateDirectory(folder & "/empty")
        Dim cleaner As frmFolderCleaner = FolderCleaner(folder)
        Using New Dialogs(DialogResult.OK)
            cleaner.boxFolders.Checked = True
        End Using
        Scan(cleaner)

        ' Sorting by the type column marks that header with a leading "> ", and the rows follow
        ' the order of their type text.
        ClickColumn(cleaner.lb, 2)
        Assert.Equal("> 类型", cleaner.lb.Columns(2).Text)
        Assert.Equal({"临时文件", "内存转储", "空的文件夹"}, cleaner.lb.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))

        ' Select all followed by Clear deletes every listed entry and reports success in one
        ' message. The folder is then empty and Clear is disabled again.
        Using dialogs As New Dialogs()
            cleaner.btnSelectAll.PerformClick()
            cleaner.btnClear.PerformClick()
            Assert.Equal({"全部文件和目录已被成功删除！"}, dialogs.Seen)
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(folder))
        Assert.False(cleaner.btnClear.Enabled)

        ' A folder listed as empty that got a file since is kept, file and row.
        Directory.CreateDirectory(folder & "/later")
        Scan(cleaner)
        File.WriteAllText(folder & "/later/new.txt", "")
        Using dialogs As New Dialogs()
            cleaner.btnSelectAll.PerformClick()
            cleaner.btnClear.PerformClick()
            Assert.Empty(dialogs.Seen)
        End Using
        Assert.True(File.Exists(folder & "/later/new.txt"))
        Assert.Single(cleaner.lb.Items)
    End Sub

    <Fact>
    Public Sub FolderCleanerWantsAValidFolderAndStopCancels()
        ' An empty path is refused with a message as soon as Analyse is clicked, before any scan
        ' starts.
        Dim cleaner As frmFolderCleaner = FolderCleaner("")
        Using dialogs As New Dialogs()
            cleaner.btnAnalyse.PerformClick()
            Assert.Equal({"你必须选择一个有效的路径扫描垃圾文件。"}, dialogs.Seen)
        End Using

        ' Two hundred folders at the drive root make the scan long enough that Stop arrives while
        ' the worker is still running.
        For i As Integer = 1 To 200
            Directory.CreateDirectory(drive & "/" & i)
        Next
        Using New Dialogs(DialogResult.OK)
            cleaner.boxFolders.Checked = True
        End Using
        cleaner.txtFolder.Text = drive
        cleaner.btnAnalyse.PerformClick()
        cleaner.btnStop.PerformClick()
        ' Stop asks the worker to cancel rather than ending it, so the pending flag is set right
        ' away. The status still reaches the completed text, the Stop button is hidden and no rows
        ' are added.
        Assert.True(cleaner.AnalysisWorker.CancellationPending)
        WaitFor(Function() cleaner.lbStat.Text = "扫描完成")
        Assert.False(cleaner.btnStop.Visible)
        Assert.Empty(cleaner.lb.Items)
    End Sub

    <Fact>
    Public Sub FileAnalyzerShowsTheChosenFilesHashesSizesAndDates()
        Dim file As String = NewFolder() & "/abc.txt"
        IO.File.WriteAllText(file, "abc")
        OpenTools().btnFileAnalyzr.PerformClick()
        Dim analyzer As frmAnalyze = MyProject.Forms.frmAnalyze
        Using dialogs As New Dialogs()
            ' Button1 opens a file dialog, and the queued path is the one it returns.
            dialogs.Paths.Enqueue(file)
            analyzer.Button1.PerformClick()
        End Using

        Assert.Equal(file, analyzer.txtPath.Text)
        ' These are the standard MD5, SHA-1 and SHA-256 digests of the three bytes "abc" written
        ' above.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", analyzer.txtMD5.Text)
        Assert.Equal("a9993e364706816aba3e25717850c26c9cd0d89d", analyzer.txtShA1.Text)
        Assert.Equal("ba7816bf8f01cfea414140de5dae2223b00361a396177a9cb410ff61f20015ad", analyzer.txtSHA256.Text)
        Assert.Equal("3", analyzer.txtSize.Text)
        ' The KB value is the raw quotient 3/1024 converted by CStr, with no rounding. The dates
        ' are compared through CStr as well, so their format follows the current culture.
        Assert.Equal(CStr(3 / 1024), analyzer.txtSizeKB.Text)
        Assert.Equal("正常", analyzer.txtAttribute.Text)
        Assert.Equal(CStr(IO.File.GetLastWriteTime(file)), analyzer.txtWritten.Text)
        Assert.Equal(CStr(IO.File.GetCreationTime(file)), analyzer.txtCreate.Text)
    End Sub

    <Fact>
    Public Sub FileAnalyzerSavesItsLogOpensItInNotepadAndDeletesIt()
        ' The log is deleted first so the reads below can only see the file that this save writes.
        Dim log As String = temp & "/AnalyzrLog.txt"
        IO.File.Delete(log)
        ' Launched reads the record of programs started from this folder. The check below needs a
        ' command that begins with "Notepad.Exe " and names the log file.
        Dim notepad As String = Environment.GetEnvironmentVariable("NINJA_STATE") & "/programs"
        Dim analyzer As frmAnalyze = MyProject.Forms.frmAnalyze
        analyzer.txtPath.Text = here & "StandIn.exe"
        analyzer.Show()

        Using dialogs As New Dialogs()
            analyzer.SaveToTextFileToolStripMenuItem.PerformClick()
            Assert.Contains("文件路径：" & here & "StandIn.exe", IO.File.ReadAllLines(log))
            Assert.Contains("MD5 码：" & analyzer.txtMD5.Text, IO.File.ReadAllLines(log))
            WaitFor(Function() Launched(notepad).StartsWith("Notepad.Exe ") AndAlso Launched(notepad).Contains("AnalyzrLog.txt"))

            ' The first delete removes the log and shows a notice. The second finds nothing and
            ' says so. Saving adds no message of its own, which is why exactly two texts are seen.
            analyzer.DeleteOldLogsToolStripMenuItem.PerformClick()
            Assert.False(IO.File.Exists(log))
            analyzer.DeleteOldLogsToolStripMenuItem.PerformClick()
            Assert.Equal({"所有旧的日志文件将被删除。", "有什么可以被删除的。"}, dialogs.Seen)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the default instance after the tools button shows it. Once a test closes that
    ''' instance, the next call gets a new window, and the new window reads the rules state again.
    ''' </summary>
    Private Function CCEnhancer() As frmCCE
        OpenTools().btnCCEnhancer.PerformClick()
        Return MyProject.Forms.frmCCE
    End Function

    <Fact>
    Public Sub CCEnhancerWindowShowsTheRulesStateOrAsksForCCleaner()
        Dim cc As String = InstallCCleaner()
        IO.File.WriteAllText(cc & "/winapp2.ini", "[rules]")
        ' When the rules file exists, the label shows its last write time. When it is absent, the
        ' label shows the not-present text. When the program is not installed, the window asks; a
        ' No answer leaves the download button hidden.
        Assert.Equal("Last Updated: " & IO.File.GetLastWriteTime(cc & "/winapp2.ini"), CCEnhancer().txtLast.Text)
        MyProject.Forms.frmCCE.Close()

        IO.File.Delete(cc & "/winapp2.ini")
        Assert.Equal("Custom Rules Not Present.", CCEnhancer().txtLast.Text)
        MyProject.Forms.frmCCE.Close()

        UninstallCCleaner()
        Using dialogs As New Dialogs(DialogResult.No)
            Dim window As frmCCE = CCEnhancer()
            Assert.StartsWith("CCleaner is not installed", dialogs.Seen.Single())
            Assert.False(window.btnDownload.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CCEnhancerWindowDownloadsTheRulesAndRunsCCleaner()
        Dim cc As String = InstallCCleaner()
        ' A running process with the program's name must exit within five seconds of the download,
        ' before the window writes the rules and starts the program again.
        Dim running As Process = StartProcessNamed("ccleaner")
        content.Serve("http://content.brightfield.example/files/winapp2.ini", "[brightfield]")
        Using dialogs As New Dialogs(DialogResult.Yes)
            Dim window As frmCCE = CCEnhancer()
            Dim labels As String = Nothing
            ' The window disposes itself after the last prompt, so its size labels are captured at
            ' the moment the prompt opens. The 13 bytes of "[brightfield]" are 13/1024, about
            ' 0.0127, and show as 0.01 KB.
            dialogs.OnDialog = Sub() labels = window.Label3.Text & "|" & window.Label4.Text
            ClickOn(window.btnDownload)
            WaitFor(Function() window.IsDisposed)
            Assert.Equal({"Would you like to run CCleaner now?"}, dialogs.Seen)
            Assert.Equal("File Size: 0.01 KB|Downloaded 0.01 KB of 0.01KB (100%)", labels)
        End Using
        Assert.True(running.WaitForExit(5000))
        Assert.Equal("[brightfield]", IO.File.ReadAllText(cc & "/winapp2.ini"))
        WaitFor(Function() Launched(cc).Contains("ccleaner.exe"))

        ' A second download in the same run, over https, of rules sent with a length of zero.
        content.Serve("http://content.brightfield.example/files/winapp2.ini", "")
        ' This prompt is answered No, so only one message appears. The zero-length body still
        ' replaces the earlier rules with an empty file.
        Using dialogs As New Dialogs(DialogResult.No)
            Dim again As frmCCE = CCEnhancer()
            ClickOn(again.btnDownload)
            WaitFor(Function() dialogs.Seen.Count = 1)
            Assert.Equal("https://content.brightfield.example/files/winapp2.ini", again.txtFileName.Text)
        End Using
        Assert.Equal("", IO.File.ReadAllText(cc & "/winapp2.ini"))
    End Sub

    <Fact>
    Public Sub CCEnhancerWindowCancelRemovesThePartDownloaded()
        Dim cc As String = InstallCCleaner()
        ' The rules are served only at the second address, so the download has to come from there.
        ' The 16 MiB body keeps it running long enough for Cancel to arrive after some progress.
        content.Serve("http://www.uploadcentral.com/brightfield/winapp2.ini", New String("x"c, 16 * 1024 * 1024))
        Using dialogs As New Dialogs()
            Dim window As frmCCE = CCEnhancer()
            ClickOn(window.btnDownload)
            WaitFor(Function() window.ProgressBar1.Value > 0)
            ' Cancel reports that the download was aborted, removes the partly written rules file
            ' and resets the label to the not-present text.
            window.btnCancel.PerformClick()
            WaitFor(Function() dialogs.Seen.Count = 1)
            Assert.Equal({"Download aborted"}, dialogs.Seen)
            Assert.Equal("Custom Rules Not Present.", window.txtLast.Text)
        End Using
        Assert.False(IO.File.Exists(cc & "/winapp2.ini"))
    End Sub

    <Fact>
    Public Sub CCEnhancerWindowMenus()
        Dim cc As String = InstallCCleaner()
        IO.File.WriteAllText(cc & "/winapp2.ini", "[rules]")
        Dim portable As String = NewFolder()
        IO.File.WriteAllText(portable & "/CCleaner.exe", "")
        ' Answers are used in order as prompts appear. With nothing served, the download fails at
        ' both servers. The rules are then deleted and the firewall advice is shown. The first
        ' portable pick is an empty folder, so the executable is not found. The second pick holds
        ' the executable, which an empty file satisfies, but only the first server is tried and it
        ' fails.
        Using dialogs As New Dialogs(DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.No)
            dialogs.Paths.Enqueue(NewFolder())
            dialogs.Paths.Enqueue(portable)
            Dim window As frmCCE = CCEnhancer()
            ClickOn(window.btnDownload)
            window.DeleteCustomRulesToolStripMenuItem.PerformClick()
            window.CantDownloadToolStripMenuItem.PerformClick()
            window.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            window.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            WaitFor(Function() dialogs.Seen.Count = 5)

            Assert.Equal({"Could not make a connection to the Brightfield Labs server or the Upload Central server. Please see our online help for assistance.",
                          "The custom rules were successfully removed.",
                          "Please add an exception for 'http://content.brightfield.example' in your firewall settings. You must also ensure that your antivirus and firewall product allows System Ninja to connect to the internet.",
                          "CCleaner.exe could not be found in the directory you selected.",
                          "Could not make a connection to the Brightfield Labs server."}, dialogs.Seen)
            Assert.False(IO.File.Exists(cc & "/winapp2.ini"))

            ' Once the rules are served, a portable install writes them next to the chosen
            ' executable. A second install overwrites them with the newer body.
            content.Serve("http://content.brightfield.example/files/winapp2.ini", "[portable]")
            dialogs.Paths.Enqueue(portable)
            window.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            WaitFor(Function() dialogs.Seen.Count = 6)
            Assert.Equal("[portable]", IO.File.ReadAllText(portable & "/winapp2.ini"))

            content.Serve("http://content.brightfield.example/files/winapp2.ini", "[again]")
            dialogs.Paths.Enqueue(portable)
            window.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            WaitFor(Function() dialogs.Seen.Count = 7)
        End Using
        Assert.Equal("[again]", IO.File.ReadAllText(portable & "/winapp2.ini"))
    End Sub

    <Fact>
    Public Sub UpdateOffersTheNewVersionAndCancelRemovesTheSetup()
        ' Opening the window fetches the version page, and a body of "9" makes it announce a new
        ' version and fill in an https setup address.
        content.Serve("http://content.files.example/updates/systemninja/version9.html", "9")
        content.Serve("http://files.example/content/files/ninja-setup.exe", New String("x"c, 16 * 1024 * 1024))
        Using dialogs As New Dialogs()
            Dim update As frmUpdate = MyProject.Forms.frmUpdate
            update.Show()
            WaitFor(Function() dialogs.Seen.Count = 1)
            Assert.Equal("There is a new version of System Ninja available!", dialogs.Seen(0))
            Assert.Equal("New Version Of System Ninja.", update.lbName.Text)
            Assert.Equal("https://files.example/content/files/ninja-setup.exe", update.txtFileName.Text)

            update.btnDownload.PerformClick()
            WaitFor(Function() update.ProgressBar1.Value > 0)
            update.btnCancel.PerformClick()
            WaitFor(Function() dialogs.Seen.Count = 2)
            Assert.Equal("Download has been cancelled.", dialogs.Seen(1))
            Assert.False(IO.File.Exists(temp & "/ninja-setup.exe"))

            ' Both ftp and http addresses are refused synchronously, because the message is
            ' present right after the click. Neither starts a download.
            update.txtFileName.Text = "ftp://files.example/ninja-setup.exe"
            update.btnDownload.PerformClick()
            Assert.Equal("Please insert valid URL for download", dialogs.Seen(2))
            update.txtFileName.Text = "http://files.example/content/files/ninja-setup.exe"
            update.btnDownload.PerformClick()
            Assert.Equal("Please insert valid URL for download", dialogs.Seen(3))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateDownloadsAndStartsTheSetupThenEndsSystemNinja()
        content.Serve("http://content.files.example/updates/systemninja/version9.html", "9")
        content.Serve("http://files.example/content/files/ninja-setup.exe", "")
        ' The empty served body is overwritten with a real executable in the content root, so the
        ' setup that gets downloaded can actually be started.
        IO.File.Copy(here & "StandIn.exe", content.Root & "/files.example/content/files/ninja-setup.exe", True)
        IO.File.Delete(temp & "/ninja-setup.exe")
        IO.File.Delete(temp & "/standin.log")

        ' The update runs in a separate process under mono, given the content port, because the
        ' program ends once it starts the setup. A zero exit code within sixty seconds is
        ' required.
        Dim child As Process = Process.Start(New ProcessStartInfo("mono", """" & here & "Tests.exe"" update " & content.Port) With {.UseShellExecute = False})

        Assert.True(child.WaitForExit(60000))
        Assert.Equal(0, child.ExitCode)
        Assert.Equal(IO.File.ReadAllBytes(here & "StandIn.exe"), IO.File.ReadAllBytes(temp & "/ninja-setup.exe"))
        WaitFor(Function() Launched(temp).Contains("ninja-setup.exe"))
    End Sub

    <Fact>
    Public Sub StartupLogReportsTheEntriesWithAdviceAndSavesIt()
        ' A Run entry in the current user's registry key makes a known program appear in the
        ' startup report, together with its advice text.
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "uTorrent", "ut.exe")
        Dim saved As String = NewFolder() & "/StartupLog.txt"
        Open().SaveLogToolStripMenuItem.PerformClick()
        Dim log As frmStartupLog = MyProject.Forms.frmStartupLog
        Dim report As Func(Of String()) = Function() log.bbLog.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()

        Dim lines As String() = report()
        Assert.Equal("Startup + Task scan using System Ninja Startup Module 1.3", lines(0))
        Assert.Equal({"Detected Startup Programs:", "uTorrent"}, lines.SkipWhile(Function(l) l <> "Detected Startup Programs:").Take(2))
        Assert.Equal({"uTorrent:", "Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage."},
                     lines.SkipWhile(Function(l) l <> "uTorrent:").Take(2))
        Assert.Equal("No sheduled tasks log could be found.", lines.Last())

        ' Reset rebuilds the report from scratch, and it must produce the same lines. Saving then
        ' writes exactly those lines to the chosen file.
        log.Reset.PerformClick()
        Assert.Equal(lines, report())
        Using dialogs As New Dialogs()
            dialogs.Paths.Enqueue(saved)
            log.SaveLogToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(lines, IO.File.ReadAllLines(saved))
        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("uTorrent")
    End Sub

    <Fact>
    Public Sub ProxySettingsShowOnlyInBetaMode()
        Dim shown As New List(Of Boolean)
        For Each config As String In {"enable_beta_tester_mode", "Notifications:True"}
            IO.File.WriteAllLines(here & "config.ini", {config})
            ' Clearing the default settings form forces a new instance for each config, so the
            ' proxy tab's visibility is worked out again from that config.
            MyProject.Forms.frmSettings = Nothing
            Dim form As UIControl = Open()
            Using dialogs As New Dialogs()
                ' The visibility is recorded when a dialog opens while the settings form is up.
                ' The tab is expected to show only for the beta flag, and the flag line must not
                ' remain in config.ini afterwards.
                dialogs.OnDialog = Sub() shown.Add(MyProject.Forms.frmSettings.tabProxy.Visible)
                form.SettingsToolStripMenuItem.PerformClick()
            End Using
            form.Close()
        Next
        Assert.Equal({True, False}, shown)
        Assert.DoesNotContain("enable_beta_tester_mode", IO.File.ReadAllLines(here & "config.ini"))
    End Sub

    <Fact>
    Public Sub OldChromeRemoverShowsInBetaModeAndFetchesOrRunsTheModule()
        IO.File.WriteAllLines(here & "config.ini", {"enable_beta_tester_mode"})
        ' A chrome.exe in local app data, together with the beta flag, makes the remover panel
        ' visible on the tools page.
        Dim chrome As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/Google/Chrome/Application"
        Directory.CreateDirectory(chrome)
        IO.File.WriteAllText(chrome & "/chrome.exe", "")
        Try
            Dim form As UIControl = OpenTools()
            Assert.True(form.panelOldChromeRemover.Visible)

            ' The first click finds nothing served, so the download fails and leaves no module
            ' file. After the module is served, the second click downloads it byte for byte. The
            ' third click finds the module present and starts it.
            form.ButtonX1.PerformClick()
            Dim download As frmDownload = MyProject.Forms.frmDownload
            Assert.Equal("OldChromeRemover Module", download.Text)
            WaitFor(Function() download.lbStatus.Text.StartsWith("下载失败"))
            Assert.False(IO.File.Exists(here & "OldChromeRemover.exe"))

            Directory.CreateDirectory(content.Root & "/content.example/files")
            IO.File.Copy(here & "StandIn.exe", content.Root & "/content.example/files/OldChromeRemover.exe")
            form.ButtonX1.PerformClick()
            WaitFor(Function() download.lbStatus.Text.StartsWith("下载完成"))
            Assert.Equal(IO.File.ReadAllBytes(here & "StandIn.exe"), IO.File.ReadAllBytes(here & "OldChromeRemover.exe"))
            form.ButtonX1.PerformClick()
            WaitFor(Function() Launched(here).Contains("OldChromeRemover.exe"))
        Finally
            ' The browser folder is removed even when an assertion fails, so later tests do not
            ' see it.
            Directory.Delete(chrome, True)
        End Try
    End Sub
End Class
