' Fills UIControl.lbStartup with startup entries from the scheduled-task folders and the Run and
' RunOnce registry keys. It also pulls icons out of files through the shell, ends a fixed list of
' named processes while reporting each one through UIControl's tray balloon and progress bar, and
' sorts ListView rows by one column. The scan writes every row through the module-level str buffer
' and itm, with recog supplying the third column, so two scans must not run at the same time.
' EndMalicious relies on util to find and end processes, and always hands control back to
' UIControl.return_processes at the end. Every routine here writes to UIControl's controls
' directly, so WinForms requires callers to run them on the thread that owns that form.
Imports System.IO
Imports Microsoft.Win32
Imports StartupRecognizer.Data
Imports System.Drawing
''' <summary>
''' Module members are shared for the whole program: str, itm, recog and util are created once, and
''' each call reuses them instead of making its own.
''' </summary>
Module Functions
    ''' <summary>
    ''' Holds the row most recently built by the scan; it is replaced for each entry before being
    ''' added to lbStartup.
    ''' </summary>
    Private itm As ListViewItem
    ''' <summary>
    ''' Binds ExtractIconExW, the Unicode form. Each handle comes back through a ByRef IntPtr that
    ''' stays zero when nothing is extracted. nIcons is the number of icons to pull from nIconIndex
    ''' onward.
    ''' </summary>
    Declare Unicode Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconExW" _
    (ByVal lpszFile As String, ByVal nIconIndex As Integer, _
    ByRef phiconLarge As IntPtr, ByRef phiconSmall As IntPtr, _
    ByVal nIcons As Integer) As Integer
    ''' <summary>Frees an icon handle that the shell handed out.</summary>
    Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' Three-slot row buffer holding the name, category label and description, in that order, to
    ''' match the columns of lbStartup. Every slot is written again for each entry, so no value
    ''' carries over from the previous row.
    ''' </summary>
    Private str(2) As String
    ''' <summary>
    ''' GetDetails takes either a file path or a registry value name and returns a description text;
    ''' the scan compares that text with "Unknown Item." when deciding which extensionless task
    ''' files to show.
    ''' </summary>
    Private recog As New StartupRecognizer.Data
    ''' <summary>
    ''' Process lookup and termination in EndMalicious go through this object, always by bare name
    ''' without the .exe suffix.
    ''' </summary>
    Private util As New DotNetUtils.vbUtils


    ''' <summary>
    ''' Rebuilds lbStartup in a fixed order: .job files, extensionless task files, HKLM Run, the
    ''' WOW6432Node copy of HKLM Run, HKCU Run, HKCU RunOnce, then HKLM RunOnce. Rows are appended
    ''' in that order, so the list shows them that way until a sorter is applied.
    ''' </summary>
    Sub startup_items_scan()
        ' The wait cursor is set here and is not put back anywhere in this method.
        UIControl.Cursor = Cursors.WaitCursor
        ' Clearing first means a repeated scan replaces the rows instead of adding duplicates of
        ' every entry.
        UIControl.lbStartup.Items.Clear()
        Dim key As RegistryKey
        Dim item As String
        ' GetFiles throws on a missing directory, so this test keeps a machine without the folder
        ' from stopping the scan before the registry keys are read.
        If My.Computer.FileSystem.DirectoryExists("C:\Windows\Tasks") Then
            ' Only the top level is searched, so task files inside subfolders are not listed.
            For Each item In My.Computer.FileSystem.GetFiles("C:\Windows\Tasks", FileIO.SearchOption.SearchTopLevelOnly)
                ' The extension comparison is case-sensitive, so a file ending in .JOB is skipped.
                If Path.GetExtension(item) = ".job" Then
                    ' Removes the 17 characters of "C:\Windows\Tasks\" so the first column shows
                    ' only the file name: C:\Windows\Tasks\Backup.job becomes Backup.job. The
                    ' count is tied to this exact folder string, so changing the path above also
                    ' means changing 17.
                    str(0) = item.Remove(0, 17)
                    ' Both task branches use this same category label.
                    str(1) = "计划任务"
                    ' recog receives the full path here, not the trimmed name.
                    str(2) = recog.GetDetails(item)
                    itm = New ListViewItem(str)
                    UIControl.lbStartup.Items.Add(itm)
                End If
            Next
        End If
        If My.Computer.FileSystem.DirectoryExists("C:\Windows\System32\Tasks") Then
            For Each tasks In My.Computer.FileSystem.GetFiles("C:\Windows\System32\Tasks", FileIO.SearchOption.SearchTopLevelOnly)
                ' Task files in this folder are expected to have no extension, so only those are
                ' considered; a file with any extension is ignored.
                If System.IO.Path.GetExtension(tasks) = "" Then
                    ' Tasks that StartupRecognizer does not know are left off the list. The .job
                    ' files above are always listed, whatever their description.
                    If recog.GetDetails(tasks) = "Unknown Item." Then

                    Else
                        ' 26 is the length of "C:\Windows\System32\Tasks\", which leaves only the
                        ' task name: C:\Windows\System32\Tasks\Cleanup becomes Cleanup.
                        str(0) = tasks.Remove(0, 26)
                        str(1) = "计划任务"
                        ' GetDetails is called a second time for the same path; the earlier call
                        ' only decided whether the row is shown.
                        str(2) = recog.GetDetails(tasks)
                        itm = New ListViewItem(str)
                        UIControl.lbStartup.Items.Add(itm)
                    End If
                End If
            Next
        End If
        ' Opens the machine-wide Run key read-only. Each value name becomes one row, and the
        ' value's data, the command line, is never read.
        key = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Dim i As Integer
        ' GetValueNames is fetched again for the bound and for every indexed access. With a key
        ' that has no values, UBound gives -1 and the loop body never runs.
        For i = 0 To UBound(key.GetValueNames)
            str(0) = key.GetValueNames(i)
            str(1) = "注册表运行"
            ' Here recog receives the registry value name, not a file path as in the task
            ' branches.
            str(2) = recog.GetDetails(key.GetValueNames(i))
            itm = New ListViewItem(str)
            UIControl.lbStartup.Items.Add(itm)
        Next i

        'WOW
        On Error Resume Next
        ' From the On Error Resume Next above to the end of the method, a runtime error moves on
        ' to the next statement instead of stopping the scan. On 64-bit Windows, this key holds
        ' the 32-bit view of the machine Run entries.
        key = Registry.LocalMachine.OpenSubKey("Software\WOW6432Node\Microsoft\Windows\CurrentVersion\Run")
        Dim ii As Integer
        ' If only evaluates the branch it picks, so an absent key gives an upper bound of -1 and
        ' no rows. A key with three value names gives a bound of 2 and reads indices 0, 1 and 2.
        For ii = 0 To If(key Is Nothing, -1, UBound(key.GetValueNames))
            str(0) = key.GetValueNames(ii)
            str(1) = "注册表运行"
            str(2) = recog.GetDetails(key.GetValueNames(ii))
            itm = New ListViewItem(str)
            UIControl.lbStartup.Items.Add(itm)
        Next ii

        ' Repeats an error mode that is already on; each following block still tests key for
        ' Nothing itself.
        On Error Resume Next
        ' Per-user Run key of the current account. Its rows get the same category label as the
        ' machine key, so the list does not show which hive a row came from.
        key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Dim i1 As Integer
        For i1 = 0 To If(key Is Nothing, -1, UBound(key.GetValueNames))
            str(0) = key.GetValueNames(i1)
            str(1) = "注册表运行"
            str(2) = recog.GetDetails(key.GetValueNames(i1))
            itm = New ListViewItem(str)
            UIControl.lbStartup.Items.Add(itm)
        Next i1

        On Error Resume Next
        ' RunOnce entries get their own category label, separate from the Run label, in both
        ' hives.
        key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
        Dim i2 As Integer
        For i2 = 0 To If(key Is Nothing, -1, UBound(key.GetValueNames))
            str(0) = key.GetValueNames(i2)
            str(1) = "注册表仅运行一次"
            str(2) = recog.GetDetails(key.GetValueNames(i2))
            itm = New ListViewItem(str)
            UIControl.lbStartup.Items.Add(itm)
        Next i2
        On Error Resume Next
        Dim i3 As Integer
        ' key is reassigned for each hive, and the handles opened before are not used again after
        ' their loops.
        key = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
        ' Uses the same Nothing guard as the other hives, so a machine without this key adds no
        ' rows.
        For i3 = 0 To If(key Is Nothing, -1, UBound(key.GetValueNames))
            str(0) = key.GetValueNames(i3)
            str(1) = "注册表仅运行一次"
            str(2) = recog.GetDetails(key.GetValueNames(i3))
            itm = New ListViewItem(str)
            UIControl.lbStartup.Items.Add(itm)
        Next i3
    End Sub

    ''' <summary>
    ''' Returns a managed Icon for the icon at Index in the file at Path, or Nothing when neither
    ''' Index nor 0 gives one; small selects the small variant instead of the large one. The
    ''' parameter named Path hides System.IO.Path inside this function, so Path here always means
    ''' the string argument.
    ''' </summary>
    Function ReturnIcon(ByVal Path As String, ByVal Index As Integer, Optional ByVal small As Boolean = False) As Icon
        Dim ic, smic As IntPtr
        ' Asks for exactly one icon. The count the function returns is ignored, and success is
        ' judged only by the handles.
        ExtractIcon(Path, Index, ic, smic, 1)

        ' ic stays zero when the index is out of range or the file has no icon at that position.
        ' Falling back to index 0 still gives the file a picture.
        If ic = IntPtr.Zero Then
            ' smic is overwritten as well, so after a fallback both handles refer to icon 0.
            ExtractIcon(Path, 0, ic, smic, 1)
        End If

        ' This tests that a large handle was returned, even when the small one is wanted.
        If ic = IntPtr.Zero Then Return Nothing
        ' The icon made from a handle doesn't own it, so a copy is returned and both handles freed.
        ReturnIcon = Icon.FromHandle(If(small, smic, ic)).Clone()
        ' Both handles are freed only after Clone, so the returned icon no longer depends on
        ' either shell handle.
        DestroyIcon(ic)
        DestroyIcon(smic)
    End Function

    ''' <summary>
    ''' Goes through a fixed list of process names, ends each one found running, announces it by
    ''' balloon, and advances ProgressBar1 one step per name toward 100. Any exception leaves the
    ''' Try silently and skips the remaining names and the final balloon, but
    ''' UIControl.return_processes is still called afterwards.
    ''' </summary>
    Sub EndMalicious()
        ' Common prefix for every per-process balloon; the executable name in angle brackets is
        ' appended to it.
        Dim balloonPrefix As String = "System Ninja 终止一个被关联的恶意进程： "

        Try
            ' Names are passed without .exe; the suffix appears only in the balloon text, for
            ' display.
            If util.ProcessRunning("searchsettings") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<searchsettings.exe>"
                ' The argument is a timeout in milliseconds. Each later ShowBalloonTip sets new
                ' text on the same NotifyIcon, so ending several processes in a row produces one
                ' balloon after another.
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("searchsettings")
            End If
            ' Setting Value outside ProgressBar1's Minimum to Maximum range throws, and the Catch
            ' below turns that into a silent stop. The bar's Maximum must be at least 100 for
            ' every step to succeed.
            UIControl.ProgressBar1.Value = 1

            ' Every block has the same shape: test, set the text, show the balloon, end the
            ' process, then advance the bar. The bar moves whether or not anything was ended, so
            ' it counts names checked, not processes ended.
            If util.ProcessRunning("vistadrive") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<vistadrive.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("vistadrive")
            End If
            UIControl.ProgressBar1.Value = 2

            If util.ProcessRunning("flashget") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<flashget.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("flashget")
            End If
            UIControl.ProgressBar1.Value = 3

            If util.ProcessRunning("freezescreensaver") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<freezescreensaver.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("freezescreensaver")
            End If
            UIControl.ProgressBar1.Value = 4

            If util.ProcessRunning("rlvknlg") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<rlvknlg.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("rlvknlg")
            End If
            UIControl.ProgressBar1.Value = 5

            If util.ProcessRunning("oeaddon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<oeaddon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("oeaddon")
            End If
            UIControl.ProgressBar1.Value = 6

            If util.ProcessRunning("nnrun") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<nnrun.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("nnrun")
            End If
            UIControl.ProgressBar1.Value = 7

            ' Only a bare name reaches util, with no path, so any running process carrying this
            ' short name matches the test.
            If util.ProcessRunning("icon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<icon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("icon")
            End If
            UIControl.ProgressBar1.Value = 8

            If util.ProcessRunning("m3impipe") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<m3impipe.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("m3impipe")
            End If
            UIControl.ProgressBar1.Value = 9

            If util.ProcessRunning("uaservice") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<uaservice.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("uaservice")
            End If
            UIControl.ProgressBar1.Value = 10

            If util.ProcessRunning("pcs") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pcs.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pcs")
            End If
            UIControl.ProgressBar1.Value = 11

            If util.ProcessRunning("winsys2") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winsys2.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winsys2")
            End If
            UIControl.ProgressBar1.Value = 12

            If util.ProcessRunning("tbps") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<tbps.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("tbps")
            End If
            UIControl.ProgressBar1.Value = 13

            If util.ProcessRunning("b2bupdate") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<b2bupdate.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("b2bupdate")
            End If
            UIControl.ProgressBar1.Value = 14

            If util.ProcessRunning("netsurf") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<netsurf.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("netsurf")
            End If
            UIControl.ProgressBar1.Value = 15

            If util.ProcessRunning("slsk") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<slsk.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("slsk")
            End If
            UIControl.ProgressBar1.Value = 16

            If util.ProcessRunning("dssagent") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<dssagent.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("dssagent")
            End If
            UIControl.ProgressBar1.Value = 17

            If util.ProcessRunning("partygaming") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<partygaming.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("partygaming")
            End If
            UIControl.ProgressBar1.Value = 18

            If util.ProcessRunning("safeshare") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<safeshare.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("safeshare")
            End If
            UIControl.ProgressBar1.Value = 19

            If util.ProcessRunning("sbinst") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<sbinst.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("sbinst")
            End If
            UIControl.ProgressBar1.Value = 20

            If util.ProcessRunning("sbtv") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<sbtv.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("sbtv")
            End If
            UIControl.ProgressBar1.Value = 21

            If util.ProcessRunning("stillmnt") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<stillmnt.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("stillmnt")
            End If
            UIControl.ProgressBar1.Value = 22

            If util.ProcessRunning("tbpssvc") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<tbpssvc.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("tbpssvc")
            End If
            UIControl.ProgressBar1.Value = 23

            If util.ProcessRunning("uss") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<uss.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("uss")
            End If
            UIControl.ProgressBar1.Value = 24

            If util.ProcessRunning("zbsrv") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<zbsrv.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("zbsrv")
            End If
            UIControl.ProgressBar1.Value = 25

            If util.ProcessRunning("qxchost") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<qxchost.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("qxchost")
            End If
            UIControl.ProgressBar1.Value = 26

            If util.ProcessRunning("qwerty12") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<qwerty12.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("qwerty12")
            End If
            UIControl.ProgressBar1.Value = 27

            If util.ProcessRunning("semanticinsight") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<semanticinsight.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("semanticinsight")
            End If
            UIControl.ProgressBar1.Value = 28

            If util.ProcessRunning("seekmo") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<seekmo.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("seekmo")
            End If
            UIControl.ProgressBar1.Value = 29

            If util.ProcessRunning("seekeen") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<seekeen.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("seekeen")
            End If
            UIControl.ProgressBar1.Value = 30

            If util.ProcessRunning("nvctrl") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<nvctrl.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("nvctrl")
            End If
            UIControl.ProgressBar1.Value = 31

            If util.ProcessRunning("nusrmgr") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<nusrmgr.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("nusrmgr")
            End If
            UIControl.ProgressBar1.Value = 32

            If util.ProcessRunning("ntsrv") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<ntsrv.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("ntsrv")
            End If
            UIControl.ProgressBar1.Value = 33

            If util.ProcessRunning("ntft") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<ntft.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("ntft")
            End If
            UIControl.ProgressBar1.Value = 34

            If util.ProcessRunning("topsearch") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<topsearch.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("topsearch")
            End If
            UIControl.ProgressBar1.Value = 35

            If util.ProcessRunning("retadpu72") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<retadpu72.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("retadpu72")
            End If
            UIControl.ProgressBar1.Value = 36

            If util.ProcessRunning("retadpu11") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<retadpu11.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("retadpu11")
            End If
            UIControl.ProgressBar1.Value = 37

            If util.ProcessRunning("regscan") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<regscan.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("regscan")
            End If
            UIControl.ProgressBar1.Value = 38

            If util.ProcessRunning("registrydefender") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<registrydefender.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("registrydefender")
            End If
            UIControl.ProgressBar1.Value = 39

            If util.ProcessRunning("reader_s") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<reader_s.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("reader_s")
            End If
            UIControl.ProgressBar1.Value = 40

            If util.ProcessRunning("redistributor") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<redistributor.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("redistributor")
            End If
            UIControl.ProgressBar1.Value = 41

            If util.ProcessRunning("ramsaverpro") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<ramsaverpro.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("ramsaverpro")
            End If
            UIControl.ProgressBar1.Value = 42

            If util.ProcessRunning("pvmodule") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pvmodule.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pvmodule")
            End If
            UIControl.ProgressBar1.Value = 43

            If util.ProcessRunning("afinding") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<afinding.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("afinding")
            End If
            UIControl.ProgressBar1.Value = 44

            If util.ProcessRunning("actalert") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<actalert.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("actalert")
            End If
            UIControl.ProgressBar1.Value = 45

            ' Generic words like this one and several that follow are matched by name alone, just
            ' like the more distinctive names.
            If util.ProcessRunning("proxy") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<proxy.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("proxy")
            End If
            UIControl.ProgressBar1.Value = 46

            If util.ProcessRunning("private") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<private.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("private")
            End If
            UIControl.ProgressBar1.Value = 47

            If util.ProcessRunning("printer") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<printer.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("printer")
            End If
            UIControl.ProgressBar1.Value = 48

            If util.ProcessRunning("precisiontime") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<precisiontime.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("precisiontime")
            End If
            UIControl.ProgressBar1.Value = 49

            If util.ProcessRunning("pokapoka79") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pokapoka79.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pokapoka79")
            End If
            UIControl.ProgressBar1.Value = 50

            If util.ProcessRunning("manager") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<manager.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("manager")
            End If
            UIControl.ProgressBar1.Value = 51

            If util.ProcessRunning("pmsngr") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pmsngr.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pmsngr")
            End If
            UIControl.ProgressBar1.Value = 52

            If util.ProcessRunning("pmmon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pmmon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pmmon")
            End If
            UIControl.ProgressBar1.Value = 53

            If util.ProcessRunning("stopthepop") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<stopthepop.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("stopthepop")
            End If
            UIControl.ProgressBar1.Value = 54

            If util.ProcessRunning("p2pnetworking") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<p2pnetworking.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("p2pnetworking")
            End If
            UIControl.ProgressBar1.Value = 55

            If util.ProcessRunning("sysdxvid") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<sysdxvid.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("sysdxvid")
            End If
            UIControl.ProgressBar1.Value = 56

            If util.ProcessRunning("ghynf") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<ghynf.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("ghynf")
            End If
            UIControl.ProgressBar1.Value = 57

            If util.ProcessRunning("bearflix") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<bearflix.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("bearflix")
            End If
            UIControl.ProgressBar1.Value = 58

            If util.ProcessRunning("nobicyt") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<nobicyt.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("nobicyt")
            End If
            UIControl.ProgressBar1.Value = 59

            If util.ProcessRunning("ers_startupmon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<ers_startupmon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("ers_startupmon")
            End If
            UIControl.ProgressBar1.Value = 60

            If util.ProcessRunning("cool") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<cool.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("cool")
            End If
            UIControl.ProgressBar1.Value = 61

            If util.ProcessRunning("winstall") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winstall.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winstall")
            End If
            UIControl.ProgressBar1.Value = 62

            If util.ProcessRunning("blockchecker") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<blockchecker.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("blockchecker")
            End If
            UIControl.ProgressBar1.Value = 63

            If util.ProcessRunning("winav") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winav.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winav")
            End If
            UIControl.ProgressBar1.Value = 64

            If util.ProcessRunning("personalweb") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<personalweb.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("personalweb")
            End If
            UIControl.ProgressBar1.Value = 65

            If util.ProcessRunning("isnotify") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<isnotify.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("isnotify")
            End If
            UIControl.ProgressBar1.Value = 66

            If util.ProcessRunning("pasmon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<pasmon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("pasmon")
            End If
            UIControl.ProgressBar1.Value = 67

            If util.ProcessRunning("n9nyb") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<n9nyb.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("n9nyb")
            End If
            UIControl.ProgressBar1.Value = 68

            ' The dollar signs are literal characters of the name; a plain VB string literal does
            ' no interpolation.
            If util.ProcessRunning("$sys$drmserver") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<$sys$drmserver.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("$sys$drmserver")
            End If
            UIControl.ProgressBar1.Value = 69

            If util.ProcessRunning("icthis") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<icthis.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("icthis")
            End If
            UIControl.ProgressBar1.Value = 70

            If util.ProcessRunning("icmntr") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<icmntr.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("icmntr")
            End If
            UIControl.ProgressBar1.Value = 71

            If util.ProcessRunning("bundle") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<bundle.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("bundle")
            End If
            UIControl.ProgressBar1.Value = 72

            If util.ProcessRunning("macidwe") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<macidwe.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("macidwe")
            End If
            UIControl.ProgressBar1.Value = 73

            If util.ProcessRunning("dc6cw") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<dc6cw.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("dc6cw")
            End If
            UIControl.ProgressBar1.Value = 74

            If util.ProcessRunning("bargains") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<bargains.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("bargains")
            End If
            UIControl.ProgressBar1.Value = 75

            If util.ProcessRunning("uwasers") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<uwasers.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("uwasers")
            End If
            UIControl.ProgressBar1.Value = 76

            If util.ProcessRunning("v6") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<v6.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("v6")
            End If
            UIControl.ProgressBar1.Value = 77

            If util.ProcessRunning("webrebates") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<webrebates.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("webrebates")
            End If
            UIControl.ProgressBar1.Value = 78

            ' Names can contain spaces. They are passed as whole strings, and the balloon shows
            ' them with .exe added after the full name.
            If util.ProcessRunning("weatherstudio desktop") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<weatherstudio desktop.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("weatherstudio desktop")
            End If
            ' The bar goes from 78 straight to 80 here. Step values are written by hand, so
            ' inserting or removing a name means renumbering every step after it.
            UIControl.ProgressBar1.Value = 80
            If util.ProcessRunning("webbuying") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<webbuying.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("webbuying")
            End If
            UIControl.ProgressBar1.Value = 81
            If util.ProcessRunning("weatherontray") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<weatherontray.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("weatherontray")
            End If
            UIControl.ProgressBar1.Value = 82
            If util.ProcessRunning("mav_startupmon") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<mav_startupmon.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("mav_startupmon")
            End If
            UIControl.ProgressBar1.Value = 83
            If util.ProcessRunning("winpop") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winpop.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winpop")
            End If
            UIControl.ProgressBar1.Value = 84
            ' The dot belongs to the name itself; as everywhere else, only the .exe suffix is left
            ' off.
            If util.ProcessRunning("virusprotectpro 3.6") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<virusprotectpro 3.6.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("virusprotectpro 3.6")
            End If
            UIControl.ProgressBar1.Value = 85
            If util.ProcessRunning("sp2update00") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<sp2update00.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("sp2update00")
            End If
            UIControl.ProgressBar1.Value = 86
            If util.ProcessRunning("tsitra11") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<tsitra11.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("tsitra11")
            End If
            UIControl.ProgressBar1.Value = 87
            ' This name was already checked at step 47, and the test runs again here near the end
            ' of the list.
            If util.ProcessRunning("private") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<private.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("private")
            End If
            UIControl.ProgressBar1.Value = 88
            If util.ProcessRunning("lnetinfo") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<lnetinfo.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("lnetinfo")
            End If
            UIControl.ProgressBar1.Value = 89
            If util.ProcessRunning("lnwin") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<lnwin.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("lnwin")
            End If
            UIControl.ProgressBar1.Value = 90
            If util.ProcessRunning("wfxqhv") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<wfxqhv.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("wfxqhv")
            End If
            UIControl.ProgressBar1.Value = 91
            If util.ProcessRunning("winupdates") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winupdates.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winupdates")
            End If
            UIControl.ProgressBar1.Value = 92
            If util.ProcessRunning("tsadbot") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<tsadbot.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("tsadbot")
            End If
            UIControl.ProgressBar1.Value = 93
            If util.ProcessRunning("mrofinu572") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<mrofinu572.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("mrofinu572")
            End If
            UIControl.ProgressBar1.Value = 94
            If util.ProcessRunning("winable") Then
                UIControl.notify.BalloonTipText = balloonPrefix & "<winable.exe>"
                UIControl.notify.ShowBalloonTip(5)
                util.EndProcess("winable")
            End If
            ' 100 is written directly rather than counted, so the bar ends full whatever value the
            ' previous step left.
            UIControl.ProgressBar1.Value = 100
            ' The completion balloon is reached only when no exception cut the list short.
            UIControl.notify.BalloonTipText = "System Ninja 已完成可能会产生威胁的进程检查。你可以看到已经被关闭的进程相关提醒。"
            UIControl.notify.ShowBalloonTip(5)
        Catch ex As Exception

        End Try
        ' Sits outside the Try, so it runs after a full pass and after an interrupted one alike.
        UIControl.return_processes()

    End Sub

    ''' <summary>
    ''' IComparer that orders ListView items by one column, ascending or descending. Text that is
    ''' numeric on both sides compares as numbers, text that is a date on both sides compares as
    ''' dates, and anything else compares as strings. Column and order are fixed at construction, so
    ''' changing either needs a new instance.
    ''' </summary>
    Public Class clsListviewSorter
        Implements IComparer

        ''' <summary>
        ''' Zero-based subitem index; 0 is the item's own text.
        ''' </summary>
        Private m_ColumnNumber As Integer
        ''' <summary>
        ''' Compare treats any value other than Ascending, None included, as descending.
        ''' </summary>
        Private m_SortOrder As SortOrder
        ''' <summary>
        ''' Both arguments are cast with DirectCast, so anything other than a ListViewItem throws
        ''' InvalidCastException. The column text is then compared by the first test that both sides
        ''' pass.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
            Dim item_y As ListViewItem = DirectCast(y, ListViewItem)
            Dim string_x As String
            ' A row with fewer subitems than the column index counts as empty text, and
            ' String.Compare puts empty text before non-empty text.
            If item_x.SubItems.Count <= m_ColumnNumber Then
                string_x = ""
            Else
                string_x = item_x.SubItems(m_ColumnNumber).Text
            End If
            Dim string_y As String
            If item_y.SubItems.Count <= m_ColumnNumber Then
                string_y = ""
            Else
                string_y = item_y.SubItems(m_ColumnNumber).Text
            End If
            If m_SortOrder = SortOrder.Ascending Then
                ' Both sides must be numeric. "9" against "10" compares 9 with 10 and returns -1,
                ' so 9 comes first, while plain string comparison would put "10" first. And is not
                ' short-circuiting, so both IsNumeric calls always run.
                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return Val(string_x).CompareTo(Val(string_y))
                ElseIf IsDate(string_x) And IsDate(string_y) Then
                    Return DateTime.Parse(string_x).CompareTo(DateTime.Parse(string_y))
                Else
                    ' Culture-aware, case-sensitive comparison, used when the two texts are
                    ' neither both numeric nor both dates; "10" against "abc" ends up here.
                    Return String.Compare(string_x, string_y)
                End If
            Else
                ' Descending runs the same three tests with the operands swapped, so each result
                ' is the ascending result reversed.
                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return Val(string_y).CompareTo(Val(string_x))
                ElseIf IsDate(string_x) And IsDate(string_y) Then
                    Return DateTime.Parse(string_y).CompareTo(DateTime.Parse(string_x))
                Else
                    Return String.Compare(string_y, string_x)
                End If
            End If
        End Function
        ''' <summary>
        ''' Stores the column and order that every later Compare call uses.
        ''' </summary>
        Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
            m_ColumnNumber = column_number
            m_SortOrder = sort_order
        End Sub
    End Class
End Module
