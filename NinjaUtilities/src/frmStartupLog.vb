''' <summary>
''' Builds a read-only startup report in the bbLog list box and lets the user save it as text.
''' Reset_Click does all the scanning, and the form's Load handler runs it by clicking Reset, so the
''' report is filled when the form opens and rebuilt from scratch on each Reset. The report has
''' these sections in order: known scheduled-task files with advice, every task file found, the
''' value names under four registry Run/RunOnce keys, advice for recognised startup names, and the
''' contents of the task scheduler log. The advice for startup entries is found by searching the
''' items already in the list, so it depends on the registry section having run first. The Save
''' handler writes each list item's text to a file the user picks, one per line.
''' </summary>
Public Class frmStartupLog
    Private Sub StartupLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs the whole scan through the Reset button's Click handler, so opening the form and
        ' pressing Reset produce the same report.
        Reset.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click
        ' Clearing first means a rerun replaces the report instead of adding a second copy below
        ' the first.
        bbLog.Items.Clear()
        bbLog.Items.Add("Startup + Task scan using System Ninja Startup Module 1.3") 'Add intro
        bbLog.Items.Add(" ") 'INtroduction part of Log
        'List the files startup will scan:

        bbLog.Items.Add("Known Detected Tasks Files:")
        ' Each known file that exists adds three entries: its path, a fixed advice line and a
        ' blank separator. Files not on the list are reported only in the "All Detected" section
        ' below.
        If My.Computer.FileSystem.DirectoryExists("C:\Windows\Tasks") = True Then

            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\at1.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\at1.job")
                bbLog.Items.Add("This file is often associated with a trojan and should be removed")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\GlaryInitialize.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\GlaryInitialize.job")
                bbLog.Items.Add("Used to automatically load Glary Utilities software. Removal recommended.")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\AppleSoftwareUpdate.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\AppleSoftwareUpdate.job")
                bbLog.Items.Add("Used to automatically update Apple software. Can be safely removed.")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\at2.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\at2.job")
                bbLog.Items.Add("This file is often associated with a trojan and should be removed")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\Defraggler Volume C Task.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\Defraggler Volume C Task.job")
                bbLog.Items.Add("Sets Defraggler to defragment your hard drive on a schedule")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\Defraggler Volume E Task.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\Defraggler Volume E Task.job")
                bbLog.Items.Add("Sets Defraggler to defragment your hard drive on a schedule")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\Defraggler Volume F Task.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\Defraggler Volume F Task.job")
                bbLog.Items.Add("Sets Defraggler to defragment your hard drive on a schedule")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\Defraggler Volume G Task.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\Defraggler Volume G Task.job")
                bbLog.Items.Add("Sets Defraggler to defragment your hard drive on a schedule")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\GoogleUpdateTaskMachineUA.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\GoogleUpdateTaskMachineUA.job")
                bbLog.Items.Add("A component of the Google updater, Safely removable")
                bbLog.Items.Add(" ")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\GoogleUpdateTaskMachineCore.job") Then
                bbLog.Items.Add("C:\Windows\Tasks\GoogleUpdateTaskMachineCore.job")
                bbLog.Items.Add("A component of the Google updater, Safely removable")
                bbLog.Items.Add(" ")
            End If
        End If
        ' Only two names are checked in this folder. The Ask Toolbar entry adds no blank separator
        ' after its advice.
        If My.Computer.FileSystem.DirectoryExists("C:\Windows\System32\Tasks") = True Then
            If My.Computer.FileSystem.FileExists("C:\Windows\System32\Tasks\Clean System Memory") Then
                bbLog.Items.Add("C:\Windows\System32\Tasks\Clean System Memory")
                bbLog.Items.Add("Allows CleanMem to peridically free memory. Essential for CleanMem to function.")
                bbLog.Items.Add("")
            End If
            If My.Computer.FileSystem.FileExists("C:\Windows\System32\Tasks\Scheduled Update for Ask Toolbar") Then
                bbLog.Items.Add("C:\Windows\System32\Tasks\Scheduled Update for Ask Toolbar")
                bbLog.Items.Add("Allows the Ask toolbar to automatically update itself. Removal of toolbar is recommended.")
            End If
        End If

        bbLog.Items.Add(" ")

        bbLog.Items.Add("All Detected Tasks Files:")

        If My.Computer.FileSystem.DirectoryExists("C:\Windows\Tasks") = True Then
            ' GetFiles lists only the top level of the folder, so any task files inside subfolders
            ' are not reported.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles("C:\Windows\Tasks")
                ' GetExtension keeps the leading dot, and the comparison is case-sensitive, so a
                ' file ending in ".JOB" is skipped.
                If System.IO.Path.GetExtension(foundFile) = ".job" Then
                    Dim taskinfo As New System.IO.FileInfo(foundFile)
                    ' FileInfo objects are added, not strings, so the list shows and saves their
                    ' text form. Because they are not strings, they can never match the Contains
                    ' checks further down.
                    bbLog.Items.Add(taskinfo)
                End If
            Next
        End If

        If My.Computer.FileSystem.DirectoryExists("C:\Windows\System32\Tasks") = True Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles("C:\Windows\System32\Tasks")
                ' Only files with no extension at all are listed from this folder. Anything with
                ' an extension is skipped.
                If System.IO.Path.GetExtension(foundFile) = "" Then
                    Dim taskinfo As New System.IO.FileInfo(foundFile)
                    bbLog.Items.Add(taskinfo)
                End If
            Next
        End If

        bbLog.Items.Add(" ")

        bbLog.Items.Add("Detected Startup Programs:")

        'Scan registry for base startup points
        Dim StartupKey As Microsoft.Win32.RegistryKey
        ' From here to the end of the method, any runtime error moves on to the next statement
        ' instead of stopping the scan. That covers a missing Run key, where OpenSubKey gives
        ' Nothing and GetValueNames fails. It also covers the file copy and reading at the end.
        On Error Resume Next
        ' The keys are only read, so they are opened without write access, which under
        ' LocalMachine would need elevation.
        StartupKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")

        'Show all values in this key.
        StartupKey.GetValueNames()
        Dim i As Integer
        ' Only the value names are listed, not the commands they run. With three values, UBound is
        ' 2 and names 0 to 2 are added. With none, UBound is -1 and the loop does not run.
        For i = 0 To UBound(StartupKey.GetValueNames())
            bbLog.Items.Add(StartupKey.GetValueNames()(i))
        Next i

        On Error Resume Next
        ' The same StartupKey variable is reused for each of the four keys. Each OpenSubKey
        ' replaces the key read before it.
        StartupKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        'Show all values in this key.
        StartupKey.GetValueNames()
        Dim j As Integer
        For j = 0 To UBound(StartupKey.GetValueNames())
            bbLog.Items.Add(StartupKey.GetValueNames()(j))
        Next j

        On Error Resume Next
        ' RunOnce keys are listed exactly like the Run keys, with no marking, so a name shows the
        ' same whichever of the four keys holds it.
        StartupKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
        'Show all values in this key.
        StartupKey.GetValueNames()
        Dim l As Integer
        For l = 0 To UBound(StartupKey.GetValueNames())
            bbLog.Items.Add(StartupKey.GetValueNames()(l))
        Next l

        On Error Resume Next
        ' This is the last of the four keys. Their names follow each other with no header or
        ' separator between keys.
        StartupKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
        'Show all values in this key.
        StartupKey.GetValueNames()
        Dim k As Integer
        For k = 0 To UBound(StartupKey.GetValueNames())
            bbLog.Items.Add(StartupKey.GetValueNames()(k))
        Next k

        bbLog.Items.Add("")
        bbLog.Items.Add("Known Detected Startup Items:")

        ' Contains compares whole entries, so a registry value name must equal the text exactly,
        ' including case. "Trend Micro Client Framework" is matched but "trend micro client
        ' framework" is not. The search covers every entry in the list, not only the startup
        ' names.
        If bbLog.Items.Contains("Trend Micro Client Framework") = True Then
            bbLog.Items.Add("Trend Micro Client Framework:")
            bbLog.Items.Add("Loads the Trend Micro Titanium Security 2010 and other Trend Micro")
            bbLog.Items.Add("anti-virus and firewall products at system start. Do not remove")
            bbLog.Items.Add("")
        End If

        ' The uTorrent and BitTorrent checks are separate, so both advice blocks appear when both
        ' names are present.
        If bbLog.Items.Contains("uTorrent") = True Then
            bbLog.Items.Add("uTorrent:")
            bbLog.Items.Add("Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("QuickTime Task") = True Then
            bbLog.Items.Add("QuickTime Task:")
            bbLog.Items.Add("Launches Apple Quicktime on startup to check for updates and allow quick loading. Removal recommended.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("SUPERAntiSpyware") = True Then
            bbLog.Items.Add("SUPERAntiSpyware:")
            bbLog.Items.Add("Runs SuperAntiSpyware on startup. This key is optional and can be safely deleted.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("BitTorrent") = True Then
            bbLog.Items.Add("BitTorrent:")
            bbLog.Items.Add("Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage.")
            bbLog.Items.Add("")
        End If

        ' The name is matched as written, with a zero in place of the letter o.
        If bbLog.Items.Contains("iexpl0re.exe") = True Then
            bbLog.Items.Add("iexpl0re.exe:")
            bbLog.Items.Add("Associated with the RBOT-SD worm - Should be removed, computer should be scanned for viruses.")
            bbLog.Items.Add("")
        End If

        ' Because the whole entry must match, a value named "services.dll" in lower case adds no
        ' advice.
        If bbLog.Items.Contains("Services.dll") = True Then
            bbLog.Items.Add("Services.dll:")
            bbLog.Items.Add("Possibly added by computer worm. Recommended you remove it - scan system.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("ADGJdet") = True Then
            bbLog.Items.Add("ADGJdet:")
            bbLog.Items.Add("Auto-detection for headphones. Safe to remove.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("Adobe Gamma Loader") = True Then
            bbLog.Items.Add("Adobe Gamma Loader:")
            bbLog.Items.Add("Used by designers to calibrate monitor colors across all software. Not required for average user.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("Adobe Reader Speed Launch") = True Then
            bbLog.Items.Add("Adobe Reader Speed Launch:")
            bbLog.Items.Add("Allows faster launch of Adobe Reader. Not required and can be removed to increase system startup speed.")
            bbLog.Items.Add("")
        End If

        ' Some of these names are short and generic, such as "Activation" and "Aim". Any value
        ' with exactly that name triggers the advice, whatever program it starts.
        If bbLog.Items.Contains("Activation") = True Then
            bbLog.Items.Add("Activation:")
            bbLog.Items.Add("Part of Microsoft Money. Not necessary to run Micrsoft Money correctly.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("Aim") = True Then
            bbLog.Items.Add("Aim:")
            bbLog.Items.Add("Automatically runs AIM messenger on startup. Not required.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("atiptaxx") = True Then
            bbLog.Items.Add("atiptaxx:")
            bbLog.Items.Add("Controller for inbuilt audio - not required and can be safely removed.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("Cmaudio") = True Then
            bbLog.Items.Add("Cmaudio:")
            bbLog.Items.Add("Controller for inbuilt audio - not required and can be safely removed.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("CTDVDDet") = True Then
            bbLog.Items.Add("CTDVDDet:")
            bbLog.Items.Add("Auto-detect and play DVD with certain software - not required.")
            bbLog.Items.Add("")
        End If

        ' Each of these blocks repeats the same pattern: a heading ending in a colon, the advice
        ' line, then a blank entry.
        If bbLog.Items.Contains("cftmon.exe") = True Then
            bbLog.Items.Add("cftmon.exe:")
            bbLog.Items.Add("Alternate language input driver for Office XP - Not required but cannot usually be removed.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("CTHELPER") = True Then
            bbLog.Items.Add("CTHELPER:")
            bbLog.Items.Add("Plugin manager for creative drivers - may not be required.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("jusched-Java Quick Start") = True Then
            bbLog.Items.Add("jusched-Java Quick Start:")
            bbLog.Items.Add("Autostarts certain Java components - Not Required!")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("UfSeAgnt.exe") = True Then
            bbLog.Items.Add("UfSeAgnt.exe:")
            bbLog.Items.Add("Component of Trend Micro Internet Security. Should NOT be deleted.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("CTsysVol") = True Then
            bbLog.Items.Add("CTsysVol:")
            bbLog.Items.Add("Creative sound card volume controls. Can be deleted.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("Malwarebytes' Anti-Malware") = True Then
            bbLog.Items.Add("Malwarebytes' Anti-Malware:")
            bbLog.Items.Add("Sets Malwarebytes Anti-Malware realtime protection module to start with Windows.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("avast5") = True Then
            bbLog.Items.Add("avast5:")
            bbLog.Items.Add("Launches avast5 antivirus to protect your computer. Do not remove if avast is installed.")
            bbLog.Items.Add("")
        End If

        If bbLog.Items.Contains("SunJavaUpdateSched") = True Then
            bbLog.Items.Add("SunJavaUpdateSched:")
            bbLog.Items.Add("Runs the Java Runtime Environment update checker when Windows starts. Removal recommended.")
            bbLog.Items.Add("")
        End If

        ' The heading shown, "Internode Monthly Usage Meter", differs from the value name matched.
        ' No blank entry is added here because the next line adds one.
        If bbLog.Items.Contains("InternodeUsage") = True Then
            bbLog.Items.Add("Internode Monthly Usage Meter:")
            bbLog.Items.Add("Provides Internode customers with monthly internet usage information. Can be removed.")
        End If

        bbLog.Items.Add("")
        bbLog.Items.Add("TASK SCHEDULE LOG:")

        ' When the scheduler log does not exist, a note is written into the report. No message box
        ' is shown in that case.
        If My.Computer.FileSystem.FileExists("C:\Windows\Tasks\SCHEDLGU.TXT") Then

            ' The log is read from a copy at the root of drive C. The True argument overwrites any
            ' existing TASKLOG.txt there.
            My.Computer.FileSystem.CopyFile("C:\Windows\Tasks\SCHEDLGU.TXT", "C:\TASKLOG.txt", True)

            ' The message box appears only if the copy step left no file at the target path.
            If My.Computer.FileSystem.FileExists("C:\TASKLOG.txt") Then

                Dim TaskLog As String = "C:\TASKLOG.txt"

                Dim sr As New System.IO.StreamReader(TaskLog)
                ' Peek returns -1 once no characters remain, so every line of the copy is added,
                ' including blank ones, in file order.
                While sr.Peek > -1
                    bbLog.Items.Add(sr.ReadLine)
                End While
                sr.Close()

                ' Deleting the copy after reading means a rerun starts from a fresh copy and no
                ' file is left behind at the root of drive C.
                My.Computer.FileSystem.DeleteFile(TaskLog)

            Else
                MsgBox("The log could not be found")
            End If

        Else
            bbLog.Items.Add("No sheduled tasks log could be found.")
        End If


    End Sub

    ''' <summary>
    ''' Writes the report exactly as listed. Any text the user selects or edits in the form is not
    ''' considered.
    ''' </summary>
    Private Sub SaveLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLogToolStripMenuItem.Click
        'saves the log to a text file.
        Dim myStream As System.IO.Stream
        ' A new dialog is created on each save, so the proposed name "StartupLog" applies every
        ' time. RestoreDirectory puts the process's current folder back after the dialog closes.
        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.Filter = "txt files (*.txt)|*.txt"
        saveFileDialog1.FileName = "StartupLog"
        saveFileDialog1.FilterIndex = 2
        saveFileDialog1.RestoreDirectory = True

        ' When the user cancels, nothing is opened or written.
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' OpenFile opens the file the user chose and replaces its contents.
            myStream = saveFileDialog1.OpenFile

            If (myStream IsNot Nothing) Then
                ' Code to write the stream goes here.
                Dim writer As New System.IO.StreamWriter(myStream)
                'dim I is the index when the ctr increases it will jump toward the next position
                For I As Integer = 0 To bbLog.Items.Count - 1
                    ' WriteLine is given the item as an object, so string entries and the FileInfo
                    ' entries are both written as their text form. Each one goes on its own line.
                    writer.WriteLine(bbLog.Items(I)) 'Write to the text file
                Next
                ' Closing the writer flushes the buffered text to the file. Without it the end of
                ' the report may never be written.
                writer.Close()
            End If
            myStream.Close()
        End If
    End Sub

End Class
