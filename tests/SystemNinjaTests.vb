Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit
Imports Ninja_Utilities
Imports Ninja_Utilities.My

''' <summary>
''' Opens System Ninja's main window (UIControl) as the program does, with a system drive, settings
''' files and windows of each test's own.
''' </summary>
Public MustInherit Class NinjaTest
    Implements IDisposable

    ''' <summary>
    ''' This is the base directory with exactly one slash at the end, so here &amp; "config.ini"
    ''' names the file the program keeps beside itself.
    ''' </summary>
    Protected ReadOnly here As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
    ''' <summary>
    ''' NewFolder gives each test a folder of its own, which the constructor makes the SystemDrive
    ''' the scan starts from.
    ''' </summary>
    Protected ReadOnly drive As String = NewFolder()
    ' The scan starts at SystemDrive & "\", which Mono keeps in the paths it lists.
    Protected ReadOnly root As String = drive & "\/"
    ''' <summary>
    ''' Holds every form Open hands out, so Dispose can release them even after they have closed
    ''' themselves.
    ''' </summary>
    Private ReadOnly opened As New List(Of Form)

    Public Sub New()
        Environment.SetEnvironmentVariable("SystemDrive", drive)
        ' Cleaning here as well as in Dispose keeps files left by an earlier failed run from
        ' changing what this test reads.
        Clean()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        ' A tray balloon left open outlives its window and fails when the display is gone.
        For Each form As UIControl In opened.OfType(Of UIControl)()
            form.notify.Visible = False
        Next
        opened.ForEach(Sub(form) form.Dispose())
        Clean()
    End Sub

    ''' <summary>
    ''' These are the files the program writes beside the test binary. File.Delete passes over any
    ''' that do not exist.
    ''' </summary>
    Private Sub Clean()
        For Each file As String In {"config.ini", "ignore.ini", "debug-errors.log", "OldChromeRemover.exe", "standin.log"}
            IO.File.Delete(Path.Combine(here, file))
        Next
    End Sub

    Protected Function Open() As UIControl
        Dim form As UIControl = MyProject.Forms.UIControl
        ' Opening UIControl loads the saved settings into frmSettings, which the tests read after
        ' Open, so that default instance is tracked and disposed too.
        opened.AddRange({form, MyProject.Forms.frmSettings})
        form.Show()
        Return form
    End Function

    Protected Shared Sub ShowTab(ByVal form As UIControl, ByVal tab As DevComponents.DotNetBar.SuperTabItem)
        ' Setting the index raises SelectedTabChanged just as a click on the tab's strip button
        ' does.
        form.SuperTabControl1.SelectedTabIndex = form.SuperTabControl1.Tabs.IndexOf(tab)
    End Sub

    ''' <summary>The main window with its Tools tab picked.</summary>
    Protected Function OpenTools() As UIControl
        Dim form As UIControl = Open()
        ShowTab(form, form.toolsTab)
        Return form
    End Function

    Protected Shared Function Rows(ByVal list As ListView) As String()
        ' Each row becomes path|third column, the junk kind in the scan list, for example root &
        ' "a.tmp|临时文件". The size column is left out.
        Return list.Items.Cast(Of ListViewItem).Select(Function(item) item.Text & "|" & item.SubItems(2).Text).ToArray()
    End Function

    Protected Shared Sub ClickColumn(ByVal list As ListView, ByVal column As Integer)
        ' OnColumnClick is protected, so it is called through reflection to raise ColumnClick as a
        ' click on that header would.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New ColumnClickEventArgs(column)})
    End Sub

    Protected Sub Junk(ByVal folder As String, ParamArray files As String())
        For Each file As String In files
            Directory.CreateDirectory(Path.GetDirectoryName(folder & "/" & file))
            ' Every file holds the four bytes of "junk", which is where the sizes the tests expect
            ' come from.
            IO.File.WriteAllText(folder & "/" & file, "junk")
        Next
    End Sub
End Class

''' <summary>The System Ninja main window's jobs.</summary>
Public Class SystemNinjaTests
    Inherits NinjaTest

    Private Shared Sub Scan(ByVal form As UIControl, ByVal start As ToolStripItem)
        form.lbStat.Text = ""
        start.PerformClick()
        ' lbStat is emptied first so that a 扫描完成 (scan complete) left from an earlier scan does
        ' not end the wait at once.
        WaitFor(Function() form.lbStat.Text = "扫描完成")
    End Sub

    <Fact>
    Public Sub OpeningReadsTheSettingsIgnoreListAndTrimsTheErrorLog()
        File.WriteAllLines(here & "config.ini", {"TemporaryFiles:False", "FolderConfig:True", "Notifications:False", "DebugMode:True", "PreviousCount:42",
                                                 "Style:Office 2010 Black", "UseProxy:True", "ProxyPort:8080"})
        File.WriteAllLines(here & "ignore.ini", {"/keep/", "/mine/"})
        ' A 110 KB error log is expected to be removed when the window opens.
        File.WriteAllText(here & "debug-errors.log", New String("x"c, 110 * 1024))

        Dim form As UIControl = Open()

        Assert.Equal(3, form.lb.Columns.Count)
        Assert.Equal(3, form.lbStartup.Columns.Count)
        ' The designer hides the Immunize tab; the others keep a button each, in their order.
        Dim buttons As ToolStripItemCollection = form.SuperTabControl1.Controls.OfType(Of ToolStrip).Single().Items
        Assert.Equal({True, True, True, False, True}, buttons.Cast(Of ToolStripItem).Select(Function(b) b.Available))
        Assert.Equal("Immunize", buttons(form.SuperTabControl1.Tabs.IndexOf(form.SuperTabItem1)).Text)
        Assert.False(form.boxTemp.Checked)
        Assert.True(form.boxFolderConfig.Checked)
        ' Thumbs is not in the config file, so the box shows its default, which the test expects
        ' to be checked.
        Assert.True(form.boxThumbs.Checked)
        Assert.False(MyProject.Forms.frmSettings.boxNotify.Checked)
        Assert.True(MyProject.Forms.frmSettings.boxDebug.Checked)
        Assert.True(MyProject.Forms.frmSettings.boxUseProxy.Checked)
        Assert.Equal("8080", MyProject.Forms.frmSettings.txtPort.Text)
        Assert.Equal("42", MyProject.Forms.frmSettings.txtPreviousCount.Text)
        Assert.Equal(DevComponents.DotNetBar.eStyle.Office2010Black, form.StyleManager1.ManagerStyle)
        Assert.Equal({"/keep/", "/mine/"}, MyProject.Forms.frmSettings.lbIgnore.Items.Cast(Of String))
        Assert.False(File.Exists(here & "debug-errors.log"))
    End Sub

    <Fact>
    Public Sub ScanListsTheJunkOfTheSystemDriveAgainstThePreviousCount()
        File.WriteAllLines(here & "config.ini", {"PreviousCount:12"})
        File.WriteAllLines(here & "ignore.ini", {"/mine/"})
        Junk(drive, "a.tmp", "deep/Thumbs.db", "deep/er/core.dmp", "deep/crude.nfo", "mine/b.tmp", "notes.txt")
        Dim form As UIControl = Open()
        ' With misc junk off, only the typed junk files are expected. notes.txt is not junk, and
        ' mine/b.tmp sits under an ignored folder.
        form.boxMisc.Checked = False

        Scan(form, form.RefreshLink)

        Assert.Equal({root & "deep/er/core.dmp|内存转储", root & "deep/Thumbs.db|缩略图缓存", root & "deep/crude.nfo|Torrent 标签",
                      root & "a.tmp|临时文件"}, Rows(form.lb))
        Assert.Equal("4", form.lbNumF.Text)
        ' Four files of four bytes make 16 bytes, and 16 / 1024 = 0.015625 KB, which shows with
        ' two decimals as 0.02KB.
        Assert.Equal("0.02KB", form.txtSize.Text)
        Assert.Equal("6", MyProject.Forms.frmSettings.txtPreviousCount.Text)
        ' The drive holds 6 files, which is saved as the new previous count. Against the old count
        ' of 12 that gives 6 / 12 = 50 percent.
        Assert.Equal(50, form.MainProgress.Value)
        Assert.True(form.btnClear.Enabled)
        Assert.True(form.RefreshLink.Enabled)
        Assert.False(form.btnStop.Visible)

        form.btnSelectAll.PerformClick()
        Assert.Equal(4, form.lb.SelectedItems.Count)
    End Sub

    <Fact>
    Public Sub ScanWithMiscJunkListsChromesOldVersionFolders()
        Dim chrome As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/Google/Chrome/Application"
        Directory.CreateDirectory(chrome & "/9.0.1.2")
        File.WriteAllText(chrome & "/9.0.1.2/chrome.dll", "old")
        Directory.CreateDirectory(chrome & "/10.0.1.2")
        Try
            Dim form As UIControl = Open()

            Scan(form, form.RefreshLink)

            Assert.Matches("Google.Chrome.Application.9\.0\.1\.2\\\|旧的 Chrome 目录$", Rows(form.lb).Single())
            Assert.Equal("0.00KB", form.lb.Items(0).SubItems(1).Text)
        Finally
            Directory.Delete(chrome, True)
        End Try
    End Sub

    <Fact>
    Public Sub ScanAsksToCloseARunningBrowserAndStopCancels()
        ' A running process named chrome makes the scan ask through frmBrowserRunning. Dialogs
        ' records that form's name each time it appears.
        Dim browser As Process = StartProcessNamed("chrome")
        Dim chrome As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/Google/Chrome/Application"
        Directory.CreateDirectory(chrome & "/9.0.1.2")
        Directory.CreateDirectory(chrome & "/10.0.1.2")
        ' Folders enough that the scan is still walking them when Stop is clicked.
        For i As Integer = 1 To 2000
            Directory.CreateDirectory(drive & "/" & i)
        Next
        Try
            Using dialogs As New Dialogs()
                Dim form As UIControl = Open()
                form.btnAnalyse.PerformClick()
                form.btnStop.PerformClick()
                ' Stop is expected to request cancellation and disable itself at once. The list
                ' stays empty after the cancelled scan ends.
                Assert.True(form.AnalysisWorker.CancellationPending)
                Assert.False(form.btnStop.Enabled)
                WaitFor(Function() form.lbStat.Text = "扫描完成")
                Assert.Equal({"frmBrowserRunning", "frmBrowserRunning"}, dialogs.Seen)
                Assert.Empty(form.lb.Items)
            End Using
        Finally
            browser.Kill()
            Directory.Delete(chrome, True)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedFilesAndFolders()
        Junk(drive, "a.tmp", "b.tmp", "old/c.dmp")
        Dim form As UIControl = Open()
        Scan(form, form.RefreshLink)
        ' This hand-made row of the old-Chrome-folder kind makes the delete remove a whole folder,
        ' alongside the file rows from the scan.
        form.lb.Items.Add(New ListViewItem({drive & "/old\", "1KB", "旧的 Chrome 目录"}))

        Using dialogs As New Dialogs()
            form.lb.Items(0).Selected = True
            ' Deleting the one selected row removes its file and its row without any message. The
            ' success message comes only from Clear on the whole list.
            form.mnuDelete.PerformClick()
            Assert.False(File.Exists(drive & "/old/c.dmp"))
            Assert.Equal(3, form.lb.Items.Count)
            Assert.Empty(dialogs.Seen)

            form.btnSelectAll.PerformClick()
            form.btnClear.PerformClick()
            Assert.Equal({"所有文件删除成功！"}, dialogs.Seen)
        End Using
        ' The folder row removed old together with its contents, which leaves the drive folder
        ' empty.
        Assert.Empty(Directory.GetFileSystemEntries(drive))
        Assert.False(form.btnClear.Enabled)
    End Sub

    <Fact>
    Public Sub ListMenuIgnoresAndAnalyzesTheSelectedFile()
        Junk(drive, "a.tmp", "b.tmp")
        Dim form As UIControl = Open()
        Scan(form, form.RefreshLink)

        form.lb.Items(0).Selected = True
        form.mnuIgnore.PerformClick()
        ' Ignoring writes the row's full path to ignore.ini and drops the row from the list.
        Assert.Equal({root & "a.tmp"}, File.ReadAllLines(here & "ignore.ini"))
        Assert.Equal({root & "b.tmp|临时文件"}, Rows(form.lb))

        form.lb.Items(0).Selected = True
        form.mnuAnalyze.PerformClick()
        Assert.Equal(root & "b.tmp", MyProject.Forms.frmAnalyze.txtPath.Text)
        ' The size here is in bytes: the four of "junk".
        Assert.Equal("4", MyProject.Forms.frmAnalyze.txtSize.Text)
    End Sub

    <Fact>
    Public Sub ColumnClicksSortBothListsAndMarkTheColumn()
        Junk(drive, "b.tmp", "a.tmp", "c.dmp")
        ' These two Run values give the startup list at least two rows to sort.
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "Zeta", "z.exe")
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "Alpha", "a.exe")
        Dim form As UIControl = Open()
        Scan(form, form.RefreshLink)

        ClickColumn(form.lb, 0)
        ' The sorted column's header gets a "> " prefix for ascending and "< " for descending.
        Assert.Equal("> 路径", form.lb.Columns(0).Text)
        Assert.Equal({root & "a.tmp", root & "b.tmp", root & "c.dmp"}, form.lb.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ClickColumn(form.lb, 0)
        Assert.Equal("< 路径", form.lb.Columns(0).Text)
        Assert.Equal(root & "c.dmp", form.lb.Items(0).Text)

        form.btnStartupRefresh.PerformClick()
        ClickColumn(form.lbStartup, 0)
        ' Sorting the startup list removes the mark from the scan list's header, so only one
        ' column in the window carries it.
        Assert.Equal("路径", form.lb.Columns(0).Text)
        Assert.Equal("> 项目。", form.lbStartup.Columns(0).Text)
        Dim names As String() = form.lbStartup.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
        Assert.Equal(names.OrderBy(Function(n) n, StringComparer.CurrentCulture), names)
        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("Zeta")
        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("Alpha")
    End Sub

    <Fact>
    Public Sub StartupTabListsDescribesRefreshesAndRemovesEntries()
        Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", "uTorrent", "ut.exe")
        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\RunOnce", "Setup2", "s.exe")
        Dim form As UIControl = Open()

        ShowTab(form, form.strtTab)
        ' Rows read name|source|description. 注册表运行 marks a Run value, 注册表仅运行一次 marks a RunOnce
        ' value, and the description comes from StartupRecognizer.
        Assert.Contains("uTorrent|注册表运行|Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage.", StartupRows(form))
        Assert.Contains("Setup2|注册表仅运行一次|Unknown Item.", StartupRows(form))

        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "CCEnhancer", "c.exe /BG")
        form.RefreshListToolStripMenuItem.PerformClick()
        Assert.Contains("CCEnhancer|注册表运行|Downloads the latest CCleaner definitions on system start. Can be removed.", StartupRows(form))

        form.lbStartup.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "uTorrent").Selected = True
        ' RemoveItem is expected to refresh the list itself, whereas each strtRemove below is
        ' followed by an explicit refresh.
        form.RemoveItemToolStripMenuItem.PerformClick()
        Assert.Null(Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", "uTorrent", Nothing))
        Assert.DoesNotContain(StartupRows(form), Function(row) row.StartsWith("uTorrent|"))

        form.lbStartup.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "CCEnhancer").Selected = True
        form.strtRemove.PerformClick()
        form.btnStartupRefresh.PerformClick()
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "CCEnhancer", Nothing))
        Assert.DoesNotContain(StartupRows(form), Function(row) row.StartsWith("CCEnhancer|"))

        form.lbStartup.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Setup2").Selected = True
        form.strtRemove.PerformClick()
        form.btnStartupRefresh.PerformClick()
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\RunOnce", "Setup2", Nothing))
        Assert.DoesNotContain(StartupRows(form), Function(row) row.StartsWith("Setup2|"))

        ' Without a WOW6432Node Run key (32-bit Windows), as with any absent key, no row is added.
        Registry.LocalMachine.DeleteSubKeyTree("Software\WOW6432Node\Microsoft\Windows\CurrentVersion\Run")
        Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", "uTorrent", "ut.exe")
        form.btnStartupRefresh.PerformClick()
        Registry.LocalMachine.CreateSubKey("Software\WOW6432Node\Microsoft\Windows\CurrentVersion\Run")
        Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("uTorrent")
        ' The key is recreated and the value deleted only after that refresh, so the list still
        ' holds what the refresh found: one uTorrent row, from the Run key alone.
        Assert.Single(StartupRows(form), Function(row) row.StartsWith("uTorrent|"))
    End Sub

    Private Shared Function StartupRows(ByVal form As UIControl) As String()
        Return form.lbStartup.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text & "|" & i.SubItems(2).Text).ToArray()
    End Function

    <Fact>
    Public Sub SaveLogOpensTheStartupLog()
        Dim form As UIControl = Open()
        form.SaveLogToolStripMenuItem.PerformClick()
        ' The startup log window is expected to open with the detected entries listed under that
        ' heading.
        Assert.True(MyProject.Forms.frmStartupLog.Visible)
        Assert.Contains("Detected Startup Programs:", MyProject.Forms.frmStartupLog.bbLog.Items.Cast(Of Object).Select(Function(i) i.ToString()))
    End Sub

    <Fact>
    Public Sub ProcessTabListsEndsCheckedAndMaliciousProcesses()
        Dim victim As Process = StartProcessNamed("victim")
        Dim malicious As Process = StartProcessNamed("seekmo")
        Dim form As UIControl = Open()

        ShowTab(form, form.procTab)
        ' lbProcess holds Process objects, so the test finds its own child process by Id and
        ' checks that row.
        Dim index As Integer = form.lbProcess.Items.Cast(Of Process).ToList().FindIndex(Function(p) p.Id = victim.Id)
        form.lbProcess.SetItemChecked(index, True)
        form.btnEndProcess.PerformClick()
        Assert.True(victim.WaitForExit(5000))
        Assert.DoesNotContain(form.lbProcess.Items.Cast(Of Process), Function(p) p.Id = victim.Id)

        ' seekmo is a name the malicious-process sweep is expected to end. Progress then reaches
        ' 100 and the tray balloon reports completion.
        form.btnMalicious.PerformClick()
        Assert.True(malicious.WaitForExit(5000))
        Assert.Equal(100, form.ProgressBar1.Value)
        Assert.StartsWith("System Ninja 已完成", form.notify.BalloonTipText)
    End Sub

    <Fact>
    Public Sub ToolsTabShowsCCleanerAndOpensTheToolWindows()
        ' InstallCCleaner is what makes the CCleaner panel on the Tools tab appear.
        InstallCCleaner()
        Dim form As UIControl = Open()

        ShowTab(form, form.toolsTab)
        Assert.True(form.PanelCCleaner.Visible)
        form.btnCCEnhancer.PerformClick()
        form.btnFileAnalyzr.PerformClick()
        form.btnFolderClean.PerformClick()
        Assert.True(MyProject.Forms.frmCCE.Visible)
        Assert.True(MyProject.Forms.frmAnalyze.Visible)
        Assert.True(MyProject.Forms.frmFolderCleaner.Visible)
    End Sub

    <Fact>
    Public Sub SettingsAreShownAsADialogAndSavedOnClose()
        Dim form As UIControl = Open()
        form.boxTemp.Checked = False
        Using dialogs As New Dialogs()
            ' This runs while the settings dialog is open modally, making the change a user would
            ' make there.
            dialogs.OnDialog = Sub() MyProject.Forms.frmSettings.boxDebug.Checked = True
            form.SettingsToolStripMenuItem.PerformClick()
            Assert.Equal({"frmSettings"}, dialogs.Seen)
        End Using
        MyProject.Forms.frmSettings.txtPreviousCount.Text = "7"
        form.Close()

        ' The saved file holds these six lines in this order. ShowCCEnhancer and the style are
        ' written even though the test did not touch them.
        Assert.Equal({"TemporaryFiles:False", "Notifications:True", "DebugMode:True", "ShowCCEnhancer:False", "Style:Office 2007 Black", "PreviousCount:7"},
                     File.ReadAllLines(here & "config.ini"))
        ' Setting a My.Forms default instance to Nothing disposes it, so the next Open reads the
        ' saved file into a fresh frmSettings.
        MyProject.Forms.frmSettings = Nothing
        form = Open()
        Assert.False(form.boxTemp.Checked)
        Assert.True(MyProject.Forms.frmSettings.boxDebug.Checked)
        Assert.Equal("7", MyProject.Forms.frmSettings.txtPreviousCount.Text)
    End Sub

    <Fact>
    Public Sub HelpAndFileMenusAndTheDraggableTopBar()
        Using dialogs As New Dialogs()
            Dim form As UIControl = Open()
            form.AboutToolStripMenuItem.PerformClick()
            form.mnuCheckForUpdate.PerformClick()
            ' The update check answers later than the About box, so the test waits until both
            ' messages are seen.
            WaitFor(Function() dialogs.Seen.Count = 2)
            Assert.Equal({"System Ninja 1.0.0.0", "You already have the most recent version of System Ninja."}, dialogs.Seen)

            Dim raise As Func(Of String, Integer, Integer, Object) =
                Function(name, x, y)
                    ' The event arguments carry position 0,0, so the expected movement follows the
                    ' cursor position set here before each call.
                    Cursor.Position = New Point(x, y)
                    Return GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance) _
                        .Invoke(form.Panel5, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                End Function
            Dim start As Point = form.Location
            raise("OnMouseDown", 300, 300)
            raise("OnMouseMove", 340, 320)
            raise("OnMouseUp", 340, 320)
            raise("OnMouseMove", 400, 400)
            ' Pressing at 300,300 and releasing at 340,320 moves the window by 40,20. The move to
            ' 400,400 after release must not move it further.
            Assert.Equal(New Point(start.X + 40, start.Y + 20), form.Location)

            form.CloseToolStripMenuItem.PerformClick()
            ' The Close menu item is expected to close the window and dispose it.
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class
