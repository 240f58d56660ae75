Imports System.Net
Imports System.IO
Imports Microsoft.Win32

Public Class Form1


    ''' <summary>
    ''' Path of the executable launched after an update: it comes from the App Paths registry value
    ''' in Form1_Load, or from the folder chosen for a portable install.
    ''' </summary>
    Private exePath As String
    ''' <summary>
    ''' Folder of exePath as returned by Functions.FolderFromFileName; winapp is built by appending
    ''' the file name to it with no separator added.
    ''' </summary>
    Private dir As String
    Private winapp As String
    Private aName As String
    Private aPath As String
    ''' <summary>
    ''' Path of cc_config.ini beside the running assembly; form_closing leaves this file in place
    ''' only when the run-after-update option is checked.
    ''' </summary>
    Private config As String
    ''' <summary>
    ''' Target file for BackgroundWorker1_DoWork; it must be assigned before RunWorkerAsync is
    ''' called.
    ''' </summary>
    Private whereToSave As String
    ''' <summary>
    ''' theResponse and theRequest only carry the reachability probe in btnDownload_Click; the
    ''' download itself uses local objects in the worker.
    ''' </summary>
    Private theResponse As HttpWebResponse
    Private theRequest As HttpWebRequest

    ''' <summary>
    ''' Lets the worker thread run DownloadComplete on the UI thread through Invoke.
    ''' </summary>
    Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean)
    ''' <summary>
    ''' Re-enables the inputs and reports the outcome. When the program was started with any
    ''' argument, it launches the executable with /AUTO only if boxRun is checked. Otherwise it asks
    ''' whether to run it. Every branch closes the form.
    ''' </summary>
    Public Sub DownloadComplete(ByVal cancelled As Boolean)
        txtFileName.Enabled = True
        btnDownload.Enabled = True
        If cancelled Then
            Label4.Text = "Cancelled"
            MessageBox.Show("Download has been cancelled.", "Cancelled.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Label4.Text = "Successfully downloaded"
        End If

        ProgressBar1.Value = 0

        If My.Application.CommandLineArgs.Count > 0 Then
            If boxRun.Checked = True Then
                Shell(exePath & " /AUTO", AppWinStyle.MinimizedFocus)
                Close()
            Else
                Close()
            End If

        Else
            ' A cancelled or failed download skips the question by substituting No, so it falls
            ' into the plain close branch.
            Dim resp As DialogResult = If(cancelled, DialogResult.No, MessageBox.Show("Would you like to run CCleaner now?", "Update completed", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If resp = DialogResult.Yes Then
                Process.Start(exePath)
                Close()
            Else
                Close()
            End If
        End If

        Label5.Text = "Downloading: "
        Label6.Text = "Save to: "
        Label3.Text = "File size: "
        Label2.Text = "Download speed: "
        Label4.Text = ""
        txtFileName.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rewrites the config from scratch: it deletes the old file, then writes "RunEXE:True" only
    ''' when boxRun is checked. Otherwise the empty file it just created is deleted, so a missing
    ''' file means the option is off.
    ''' </summary>
    Sub form_closing() Handles MyBase.FormClosing
        If My.Computer.FileSystem.FileExists(config) Then
            My.Computer.FileSystem.DeleteFile(config) 'deleting config file
        End If
        'write to file
        Dim objWriter1 As System.IO.TextWriter = System.IO.File.AppendText(config)
        If boxRun.Checked = True Then
            objWriter1.WriteLine("RunEXE:True")
            objWriter1.Close()
        Else
            objWriter1.Close()
            'delete empty file
            If My.Computer.FileSystem.FileExists(config) Then
                My.Computer.FileSystem.DeleteFile(config) 'deleting config file
            End If
        End If
    End Sub

    ''' <summary>
    ''' Signature shared with ChangeTexts so the worker can pass its values as an Object array
    ''' through Invoke.
    ''' </summary>
    Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    ''' <summary>
    ''' Sizes are shown in KB, dividing by 1024 and rounding to two decimals; for example, a length
    ''' of 153600 bytes shows as 150 KB. A speed of -1 is the worker's sentinel for "not measured
    ''' yet".
    ''' </summary>
    Public Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
        Label3.Text = "File Size: " & Math.Round((length / 1024), 2) & " KB"
        Label5.Text = "Downloading: " & txtFileName.Text
        Label4.Text = "Downloaded " & Math.Round((position / 1024), 2) & " KB of " & Math.Round((length / 1024), 2) & "KB (" & percent & "%)"

        If speed = -1 Then
            Label2.Text = "Speed: calculating..."
        Else
            Label2.Text = "Speed: " & Math.Round((speed / 1024), 2) & " KB/s"
        End If

        ' percent must lie within the progress bar's range; the worker derives it from position
        ' and length.
        ProgressBar1.Value = percent
    End Sub

    ''' <summary>
    ''' Turning startup on writes a Run value under HKLM that holds the assembly path plus " /BG".
    ''' Form1_Load treats any command-line argument as an unattended run. boxRun is only usable
    ''' while startup is on, and turning startup off also unchecks boxRun, so the config is removed
    ''' on close.
    ''' </summary>
    Private Sub boxStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxStartup.CheckedChanged
        If boxStartup.Checked = True Then
            Dim WSH
            WSH = CreateObject("WScript.Shell")
            ' The value is written without quotes around the path.
            WSH.RegWrite("HKLM\Software\Microsoft\Windows\CurrentVersion\Run\CCEnhancer", aName + " /BG")
            boxRun.Enabled = True

        ElseIf boxStartup.Checked = False Then
            boxRun.Enabled = False
            boxRun.Checked = False

            On Error Resume Next 'When disabled, check to see if the value exists or not, if not resume next without throwing error
            My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("CCEnhancer")
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'READ THE CONFIG FILE
            aName = Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName
            aPath = Path.GetDirectoryName(aName)
            config = aPath + "\cc_config.ini"
            Dim autostart As Object
            ' GetValue yields Nothing when the Run entry is absent, and that is read as startup
            ' being off. Assigning boxStartup.Checked raises CheckedChanged when the value
            ' changes, which rewrites or deletes the Run entry.
            autostart = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", "CCEnhancer", Nothing)
            If autostart Is Nothing Then
                boxStartup.Checked = False
            Else
                boxStartup.Checked = True
            End If
            If My.Computer.FileSystem.FileExists(config) Then
                Try
                    Dim objReader As StreamReader = New StreamReader(config)
                    ' Every line is scanned, and any line exactly equal to "RunEXE:True" restores
                    ' boxRun. This happens only when startup is already on, so boxStartup has to
                    ' be set before this loop.
                    Do While objReader.Peek <> -1
                        Dim RunEXE As String
                        RunEXE = objReader.ReadLine()
                        If RunEXE = "RunEXE:True" Then
                            If boxStartup.Checked = True Then
                                boxRun.Checked = True
                            End If
                        End If
                    Loop
                    objReader.Close()
                Catch ex As Exception
                End Try
            End If

            'check to see if CCleaner is installed
            Dim CCleaner As Object
            ' A Nothing value name reads the key's default value, which holds the full path of the
            ' installed executable. The result is Nothing when the key does not exist.
            CCleaner = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\ccleaner.exe", Nothing, Nothing)
            If CCleaner Is Nothing Then
                Dim result As DialogResult
                result = MessageBox.Show("CCleaner is not installed, would you like to visit the website now to download it? Click ""No"" if you wish to use the portable version. ", "CCleaner not installed", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    Process.Start("http://piriform.com/ccleaner")
                    Close()
                Else
                    ' Without an installed copy, only the portable-install menu path can start a
                    ' download.
                    btnDownload.Enabled = False
                    boxStartup.Enabled = False
                End If
            End If

            ' If substitutes an empty string when the registry gave Nothing, so ToString does not
            ' fail.
            exePath = If(CCleaner, "").ToString()
            dir = Functions.FolderFromFileName(exePath)


            winapp = dir & "winapp2.ini"

            'Check if winapp2 has been downloaded: If it has, show when the file was last written

            If My.Computer.FileSystem.FileExists(winapp) Then
                ' The worker writes with FileMode.Create, so the file's last write time is the
                ' time of the last successful download.
                Dim d As DateTime = System.IO.File.GetLastWriteTime(winapp)

                txtLast.Text = "Rules Last Updated: " & d

            Else
                txtLast.Text = "The rules have not been downloaded yet."
                ' Nothing to delete, so the menu item stays hidden until a download creates the
                ' file again.
                DeleteCustomRulesToolStripMenuItem.Visible = False
            End If


            ' Any argument, such as the /BG written by the startup option, starts a hidden,
            ' unattended download. It goes straight to the first URL, without the probe and mirror
            ' fallback that btnDownload_Click uses, and DownloadComplete closes the form when it
            ' ends.
            Select Case My.Application.CommandLineArgs.Count

                Case Is > 0
                    Me.ShowInTaskbar = False
                    Me.Opacity = 0
                    Me.WindowState = FormWindowState.Minimized
                    Me.Visible = False
                    txtFileName.Text = "https://content.makersite.example/files/winapp2.ini"
                    whereToSave = winapp
                    txtFileName.Enabled = False
                    Label6.Text = "Save to: " & winapp
                    btnDownload.Enabled = False
                    BackgroundWorker1.RunWorkerAsync(txtFileName.Text)

            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Brings the hidden form back from the tray icon by undoing each hiding step made in
    ''' Form1_Load.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Opacity = 100
        Me.ShowInTaskbar = True
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        Process.Start("http://makersite.example/donate/")
    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        Process.Start("http://makersite.example")
    End Sub


    Private Sub OnlineDocumentationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineDocumentationToolStripMenuItem.Click
        Process.Start("http://makersite.example/programs/ccleaner-enhancer/")
    End Sub

    ''' <summary>
    ''' Removes the downloaded rules only if the file exists. Any failure, such as missing
    ''' permissions, is reported together with the full path so the user can delete the file by
    ''' hand.
    ''' </summary>
    Private Sub DeleteCustomRulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCustomRulesToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(winapp) Then


            Try
                My.Computer.FileSystem.DeleteFile(winapp)
                txtLast.Text = "The rules have not been downloaded yet."
                MsgBox("The custom rules were successfully removed.")
                DeleteCustomRulesToolStripMenuItem.Visible = False
            Catch ex As Exception
                MessageBox.Show("It looks like the rules aren't installed or you don't have permission to delete the file. You can manually remove the custom rules by deleting the following file: " & winapp)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Probes the primary server with a small file and falls back to the mirror's rules file.
    ''' Whichever URL answers is put into txtFileName, and that text becomes the worker's argument.
    ''' If both servers fail, the method exits before anything is killed or overwritten.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Cursor = Cursors.WaitCursor

        Try
            theRequest = DirectCast(WebRequest.Create("https://content.makersite.example/files/confirm.txt"), HttpWebRequest)
            theResponse = DirectCast(theRequest.GetResponse, HttpWebResponse)
            txtFileName.Text = "https://content.makersite.example/files/winapp2.ini"

        Catch ex As Exception

            Try
                theRequest = DirectCast(WebRequest.Create("https://www.uploadcentral.com/makersite/winapp2.ini"), HttpWebRequest)
                theResponse = DirectCast(theRequest.GetResponse, HttpWebResponse)
                txtFileName.Text = "https://www.uploadcentral.com/makersite/winapp2.ini"

            Catch exc As Exception
                MsgBox("Could not make a connection to the Makersite server or the Upload Central server. Please see our online help for assistance.")
                Cursor = Cursors.Default
                Exit Sub
            End Try


        End Try
        ' The probe response is only needed to prove the server is reachable, so it is closed at
        ' once to release its connection.
        theResponse.Close()

        ' Running instances under both process names are killed before the rules file is replaced;
        ' any failure to kill one is ignored.
        If Functions.ProcessRunning("ccleaner") = True Then
            For Each proc As Process In Process.GetProcessesByName("ccleaner")
                Try
                    proc.Kill()
                Catch ex As Exception

                End Try
            Next
        End If
        If Functions.ProcessRunning("ccleaner64") = True Then
            For Each proc As Process In Process.GetProcessesByName("ccleaner64")
                Try
                    proc.Kill()
                Catch ex As Exception

                End Try
            Next
        End If

        whereToSave = winapp
        txtFileName.Enabled = False
        Label6.Text = "Save to: " & winapp
        btnDownload.Enabled = False
        BackgroundWorker1.RunWorkerAsync(txtFileName.Text)

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so every control update goes through Invoke. It streams
    ''' e.Argument in 4096-byte reads into whereToSave. A failure to connect is reported as a
    ''' cancellation, so the user is not offered the chance to run the executable.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse

        Try
            request = WebRequest.Create(CStr(e.Argument))
            response = request.GetResponse

        Catch ex As Exception
            MessageBox.Show("An error occurred while downloading file. Possibe causes:" & ControlChars.NewLine & "1) File doesn't exist" & ControlChars.NewLine & "2) Remote server error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim DownloadCompleteInvoker As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Invoke(DownloadCompleteInvoker, New Object() {True})
            Exit Sub
        End Try

        Dim sw As FileStream

        ' ContentLength is -1 when the server sends no length; the flength > 0 check then keeps
        ' percent at 0 instead of dividing by it.
        Dim flength As Long = response.ContentLength
        Dim fposition As Integer = Nothing

        Dim ThisTime As Integer
        Dim percent As Short
        Dim buffer() As Byte

        Dim ChangeTextsInvoker As New ChangeTextsSafe(AddressOf ChangeTexts)
        ' The first update passes a speed of 0, so the label starts at 0 KB/s instead of
        ' "calculating...".
        Invoke(ChangeTextsInvoker, New Object() {flength, 0, 0, 0})

        ' FileMode.Create truncates any existing rules file, but only once the connection has
        ' already succeeded.
        sw = New FileStream(whereToSave, FileMode.Create)

        Dim sw2 As New Stopwatch
        Dim speed As Double = -1
        Dim readCount As Integer = 0
        Dim readBytes As Integer = 0

        Do

            ' Cancellation is checked before each read; leaving the loop here leads to the partial
            ' file being deleted below.
            If BackgroundWorker1.CancellationPending Then
                Exit Do
            End If

            sw2.Start()

            buffer = New Byte(4095) {}
            ThisTime = response.GetResponseStream.Read(buffer, 0, 4096)

            fposition += ThisTime
            ' VB's / divides in floating point and CShort rounds the result; for example, 1000 of
            ' 3000 bytes gives 33.33, which becomes 33.
            If flength > 0 Then percent = CShort((fposition * 100L / flength))
            ' Progress is reported before the end-of-stream check, so the final total is shown
            ' even when this read returns 0 bytes.
            Invoke(ChangeTextsInvoker, New Object() {flength, fposition, percent, speed})


            ' Read returns 0 only at the end of the stream.
            If ThisTime = 0 Then
                Exit Do
            End If

            sw.Write(buffer, 0, ThisTime) 'write buffer

            ' The stopwatch times only the read-and-write work and accumulates over five reads.
            ' For example, 20480 bytes in 0.5 s gives 40960 B/s, which ChangeTexts shows as 40
            ' KB/s. Reads may return fewer than 4096 bytes, which is why readBytes is summed.
            sw2.Stop()

            readCount += 1
            readBytes += ThisTime

            If readCount >= 5 Then
                speed = readBytes / sw2.Elapsed.TotalSeconds
                sw2.Reset()
                readCount = 0
                readBytes = 0
            End If

        Loop

        response.GetResponseStream.Close()
        sw.Close()

        ' After a cancellation the half-written file is removed, so a truncated rules file is not
        ' left behind.
        If BackgroundWorker1.CancellationPending Then
            File.Delete(whereToSave)
            Dim DownloadCompleteInvoker As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Invoke(DownloadCompleteInvoker, New Object() {True})
        Else
            Dim DownloadCompleteInvoker As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Invoke(DownloadCompleteInvoker, New Object() {False})
        End If

    End Sub

    ''' <summary>
    ''' Targets a portable copy instead. The chosen folder must contain one of the two executable
    ''' names, and the name without the 64 suffix wins when both are present. The rules are then
    ''' saved into that folder.
    ''' </summary>
    Private Sub InstallForPortableCCleanerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallForPortableCCleanerToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim MyPathOpener As New FolderBrowserDialog

        With MyPathOpener
            .Description = "Please select the directory containing portable CCleaner."
            .ShowNewFolderButton = False

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim MySelectedPath As String = MyPathOpener.SelectedPath
                If My.Computer.FileSystem.FileExists(MySelectedPath & "\CCleaner.exe") = False Then
                    If My.Computer.FileSystem.FileExists(MySelectedPath & "\CCleaner64.exe") = False Then
                        MsgBox("CCleaner.exe could not be found in the directory you selected.")
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                exePath = MySelectedPath & If(My.Computer.FileSystem.FileExists(MySelectedPath & "\CCleaner.exe"), "\CCleaner.exe", "\CCleaner64.exe")

                ' Concat joins the two process arrays, so instances under either name are killed
                ' in one pass.
                For Each proc As Process In Process.GetProcessesByName("ccleaner").Concat(Process.GetProcessesByName("ccleaner64"))
                    Try
                        proc.Kill()
                    Catch ex As Exception

                    End Try
                Next

                Dim request As HttpWebRequest
                Dim response As HttpWebResponse

                Try
                    request = DirectCast(WebRequest.Create("https://content.makersite.example/files/confirm.txt"), HttpWebRequest)
                    response = DirectCast(request.GetResponse, HttpWebResponse)
                    txtFileName.Text = "https://content.makersite.example/files/winapp2.ini"

                Catch ex As Exception
                    Try
                        request = DirectCast(WebRequest.Create("https://www.uploadcentral.com/makersite/winapp2.ini"), HttpWebRequest)
                        response = DirectCast(request.GetResponse, HttpWebResponse)
                        txtFileName.Text = "https://www.uploadcentral.com/makersite/winapp2.ini"

                    Catch exc As Exception
                        MsgBox("Could not make a connection to the Makersite server or the Upload Central server. Please see our online help for assistance.")
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try

                End Try
                ' Closed immediately because only reachability was being tested.
                response.Close()

                ' The rules go beside the portable executable, not into the installed folder held
                ' in winapp.
                whereToSave = MySelectedPath & "\winapp2.ini"
                txtFileName.Enabled = False
                btnDownload.Enabled = False
                ' When the download finishes, DownloadComplete offers to run exePath, which now
                ' points at the portable executable.
                BackgroundWorker1.RunWorkerAsync(txtFileName.Text)

            Else

                Cursor = Cursors.Default
            End If
        End With

    End Sub

    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIToolStripMenuItem.Click
        Process.Start("http://makersite.example/programs/ccleaner-enhancer/start-with-windows-issues/")
    End Sub
End Class
