Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports CCEnhancer_2._0

''' <summary>
''' xUnit makes a new instance for each test, so the constructor and Dispose wrap every test. Each
''' starts with no config file, no CCEnhancer Run value, default arguments and both makersite files
''' served.
''' </summary>
Public Class CCEnhancerTests
    Implements IDisposable

    Private Const RunKey As String = "HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run"
    ''' <summary>
    ''' This is a one-section rules file. The tests write or serve it and then compare winapp2.ini
    ''' with it exactly, so a download that alters the text fails.
    ''' </summary>
    Private Const Rules As String = "[Example Cache *]" & vbCrLf & "FileKey1=%AppData%\Example|*.tmp" & vbCrLf
    ''' <summary>
    ''' The tests expect Form1 to keep its run-on-completion choice here as the line RunEXE:True,
    ''' and to delete the file when that choice is off.
    ''' </summary>
    Private ReadOnly config As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cc_config.ini")
    Private ReadOnly content As New Content()
    Private ReadOnly opened As New List(Of Form)

    Public Sub New()
        ' Called without extra arguments, so a /BG start set by an earlier test does not carry
        ' into this one.
        SetArguments(Global.CCEnhancer_2._0.My.MyProject.Application)
        File.Delete(config)
        ' The False argument lets DeleteValue pass silently when there is no value to delete.
        Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("CCEnhancer", False)
        ' confirm.txt is the file tests delete to make the makersite server look unreachable,
        ' which forces the fallback to Upload Central.
        content.Serve("http://content.makersite.example/files/confirm.txt", "OK")
        content.Serve("http://content.makersite.example/files/winapp2.ini", Rules)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        ' Disposing every form Open handed out also covers the forms the test or the form itself
        ' already closed.
        opened.ForEach(Sub(form) form.Dispose())
        content.Dispose()
        File.Delete(config)
        ' Tray icons left to the finalizer would reach for the display after it is gone.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Private Function Open() As Form1
        ' The My.Forms default instance is created anew once the previous one is disposed, which
        ' is how a second Open in one test gets a fresh window.
        Dim form As Form1 = Global.CCEnhancer_2._0.My.MyProject.Forms.Form1
        opened.Add(form)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub OpeningShowsTheRulesDateAndTheSavedChoices()
        Dim cc As String = InstallCCleaner()
        File.WriteAllText(cc & "/winapp2.ini", Rules)
        Registry.SetValue(RunKey, "CCEnhancer", "CCEnhancer20.exe /BG")
        File.WriteAllText(config, "RunEXE:True" & vbCrLf)

        Dim form As Form1 = Open()

        Assert.Equal("Rules Last Updated: " & File.GetLastWriteTime(cc & "/winapp2.ini"), form.txtLast.Text)
        ' Available, unlike Visible, does not depend on whether the menu is dropped down, so it
        ' tells whether the item itself is set to show.
        Assert.True(form.DeleteCustomRulesToolStripMenuItem.Available)
        Assert.True(form.boxStartup.Checked)
        Assert.True(form.boxRun.Checked)
    End Sub

    <Fact>
    Public Sub OpeningWithoutRulesOrStartupEntrySaysSoAndHidesDelete()
        InstallCCleaner()
        File.WriteAllText(config, "RunEXE:True" & vbCrLf)

        Dim form As Form1 = Open()

        Assert.Equal("The rules have not been downloaded yet.", form.txtLast.Text)
        Assert.False(form.DeleteCustomRulesToolStripMenuItem.Available)
        Assert.False(form.boxStartup.Checked)
        Assert.False(form.boxRun.Checked)
    End Sub

    <Fact>
    Public Sub OpeningWithoutCCleanerAsksAndNoLeavesDownloadDisabled()
        UninstallCCleaner()
        ' No answers the question about CCleaner being missing. The window stays open with the
        ' download button off.
        Using dialogs As New Dialogs(DialogResult.No)
            Dim form As Form1 = Open()

            Assert.StartsWith("CCleaner is not installed", dialogs.Seen.Single())
            Assert.False(form.btnDownload.Enabled)
            Assert.Equal("The rules have not been downloaded yet.", form.txtLast.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadLatestEndsCCleanerFetchesTheRulesAndRunsCCleaner()
        Dim cc As String = InstallCCleaner()
        Dim running As Process = StartProcessNamed("ccleaner")
        Dim labels As String = Nothing
        Using dialogs As New Dialogs(DialogResult.Yes)
            Dim form As Form1 = Open()
            ' The form closes itself after the download, so the labels are captured at the moment
            ' the run-CCleaner question appears.
            dialogs.OnDialog = Sub() labels = form.Label3.Text & "|" & form.Label4.Text & "|" & form.Label2.Text

            form.btnDownload.PerformClick()
            ' The download runs while the test waits, and the form disposing itself marks the end
            ' of it.
            WaitFor(Function() form.IsDisposed)

            Assert.Equal({"Would you like to run CCleaner now?"}, dialogs.Seen)
        End Using
        Assert.True(running.WaitForExit(5000))
        Assert.Equal(Rules, File.ReadAllText(cc & "/winapp2.ini"))
        Assert.Matches("^File Size: .* KB\|Successfully downloaded\|Speed: ", labels)
        ' CCleaner is launched after the dialog and the closing, so this check polls rather than
        ' asserting once.
        WaitFor(Function() Launched(cc).Contains("ccleaner.exe"))
    End Sub

    <Fact>
    Public Sub DownloadLatestFallsBackToUploadCentralWithoutTheConfirmFile()
        Dim cc As String = InstallCCleaner()
        ' Without confirm.txt the makersite check fails, so the rules must come from the Upload
        ' Central address served below.
        File.Delete(content.Root & "/content.makersite.example/files/confirm.txt")
        content.Serve("http://www.uploadcentral.com/makersite/winapp2.ini", "upload central")
        Using New Dialogs(DialogResult.No)
            Dim form As Form1 = Open()
            form.btnDownload.PerformClick()
            WaitFor(Function() form.IsDisposed)
        End Using
        Assert.Equal("upload central", File.ReadAllText(cc & "/winapp2.ini"))
    End Sub

    <Fact>
    Public Sub DownloadLatestWithNoServerReachableSaysSo()
        Dim cc As String = InstallCCleaner()
        File.Delete(content.Root & "/content.makersite.example/files/confirm.txt")
        Using dialogs As New Dialogs()
            Dim form As Form1 = Open()
            form.btnDownload.PerformClick()

            ' With neither server answering, the message is expected at once, with no wait, and
            ' the button is enabled again for another try.
            Assert.Equal({"Could not make a connection to the Makersite server or the Upload Central server. Please see our online help for assistance."}, dialogs.Seen)
            Assert.True(form.btnDownload.Enabled)

            ' The server answers the check but not the download: no offer to run CCleaner.
            content.Serve("http://content.makersite.example/files/confirm.txt", "OK")
            File.Delete(content.Root & "/content.makersite.example/files/winapp2.ini")
            form.btnDownload.PerformClick()
            WaitFor(Function() form.IsDisposed)
            ' The check succeeds but winapp2.ini is gone from the server, so the download fails
            ' and no winapp2.ini may be left in the CCleaner folder.
            Assert.Equal("Download has been cancelled.", dialogs.Seen.Last())
        End Using
        Assert.False(File.Exists(cc & "/winapp2.ini"))
    End Sub

    <Fact>
    Public Sub StartedInTheBackgroundItUpdatesRunsCCleanerAndCloses()
        Dim cc As String = InstallCCleaner()
        Registry.SetValue(RunKey, "CCEnhancer", "CCEnhancer20.exe /BG")
        File.WriteAllText(config, "RunEXE:True" & vbCrLf)
        ' /BG makes Form1 update with no dialogs and close itself. Because config holds
        ' RunEXE:True, it also starts CCleaner with /AUTO.
        SetArguments(Global.CCEnhancer_2._0.My.MyProject.Application, "/BG")

        Dim form As Form1 = Open()
        WaitFor(Function() form.IsDisposed)

        Assert.Equal(Rules, File.ReadAllText(cc & "/winapp2.ini"))
        WaitFor(Function() Launched(cc).Contains("ccleaner.exe /AUTO"))
    End Sub

    <Fact>
    Public Sub UpdateOnStartupWritesAndDeletesTheRunEntry()
        InstallCCleaner()
        Dim form As Form1 = Open()

        form.boxStartup.Checked = True
        ' The Run value is the full path of CCEnhancer20.exe beside the test binary, followed by
        ' /BG.
        Assert.Equal(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CCEnhancer20.exe") & " /BG", Registry.GetValue(RunKey, "CCEnhancer", Nothing))
        Assert.True(form.boxRun.Enabled)

        form.boxRun.Checked = True
        ' Unchecking the startup box is expected to clear and disable the run box as well, so
        ' run-on-completion cannot stay on without a startup entry.
        form.boxStartup.Checked = False
        Assert.Null(Registry.GetValue(RunKey, "CCEnhancer", Nothing))
        Assert.False(form.boxRun.Checked)
        Assert.False(form.boxRun.Enabled)
    End Sub

    <Fact>
    Public Sub ClosingKeepsRunOnCompletionForTheNextStart()
        InstallCCleaner()
        Dim form As Form1 = Open()
        form.boxStartup.Checked = True
        form.boxRun.Checked = True
        ' Closing saves the choice, and the next Open, a new instance, reads it back. Closing with
        ' the choice off removes the config file.
        form.Close()
        Assert.Equal("RunEXE:True" & Environment.NewLine, File.ReadAllText(config))

        form = Open()
        Assert.True(form.boxRun.Checked)
        form.boxRun.Checked = False
        form.Close()
        Assert.False(File.Exists(config))
    End Sub

    <Fact>
    Public Sub DeleteCustomRulesRemovesTheRules()
        Dim cc As String = InstallCCleaner()
        File.WriteAllText(cc & "/winapp2.ini", Rules)
        Using dialogs As New Dialogs()
            Dim form As Form1 = Open()
            form.DeleteCustomRulesToolStripMenuItem.PerformClick()

            Assert.Equal({"The custom rules were successfully removed."}, dialogs.Seen)
            Assert.False(File.Exists(cc & "/winapp2.ini"))
            Assert.False(form.DeleteCustomRulesToolStripMenuItem.Available)
            Assert.Equal("The rules have not been downloaded yet.", form.txtLast.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InstallForPortableCCleanerDownloadsIntoTheChosenFolderOnly()
        InstallCCleaner()
        Dim portable As String = NewFolder()
        ' The portable folder holds only CCleaner64.exe, which the test expects to be accepted as
        ' CCleaner. The empty folder is chosen first and must be rejected.
        File.WriteAllText(portable & "/CCleaner64.exe", "")
        Dim empty As String = NewFolder()
        Using dialogs As New Dialogs(DialogResult.OK, DialogResult.No)
            dialogs.Paths.Enqueue(empty)
            dialogs.Paths.Enqueue(portable)
            Dim form As Form1 = Open()

            form.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            Assert.Equal({"CCleaner.exe could not be found in the directory you selected."}, dialogs.Seen)
            Assert.False(File.Exists(empty & "/winapp2.ini"))

            form.InstallForPortableCCleanerToolStripMenuItem.PerformClick()
            WaitFor(Function() form.IsDisposed)
        End Using
        Assert.Equal(Rules, File.ReadAllText(portable & "/winapp2.ini"))
    End Sub
End Class
