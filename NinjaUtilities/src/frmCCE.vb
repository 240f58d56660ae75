Imports System.IO
Imports System.Net
Imports System.ComponentModel

''' <summary>
''' Form that fetches a winapp2.ini rules file into the cleaner program's folder, shows its age, and
''' can delete it. The download itself runs on BackgroundWorker1, and its progress is marshalled
''' back to the UI thread.
''' </summary>
Public Class frmCCE

    ''' <summary>
    ''' Folder of the cleaner program. It is set from the registry on load, or from the folder
    ''' picker for a portable copy, and every file path in this form appends "\winapp2.ini" or
    ''' "\ccleaner.exe" to it.
    ''' </summary>
    Dim path As String
    ''' <summary>
    ''' Target file for the worker. It is set just before RunWorkerAsync so DoWork reads it off the
    ''' UI thread without needing another argument.
    ''' </summary>
    Dim whereToSave As String

    Private Sub btnDownload_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownload.MouseHover
        btnDownload.Image = My.Resources.DownloadLatestover
    End Sub

    Private Sub btnDownload_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownload.MouseDown
        btnDownload.Image = My.Resources.DownloadLatestdown
    End Sub

    Private Sub btnDownload_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownload.MouseLeave
        btnDownload.Image = My.Resources.DownloadLatest
    End Sub

    ''' <summary>
    ''' Decides between installed and portable mode and fills the status label with the rules file's
    ''' last write time.
    ''' </summary>
    Private Sub frmCCE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Reads the default (unnamed) value of the key. GetValue returns Nothing when the key
            ' or value is absent, which is treated as not installed.
            Dim regValue As Object = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CCleaner", Nothing, Nothing)

            If regValue Is Nothing Then
                Dim dialog As DialogResult = MessageBox.Show("CCleaner is not installed, would you like to visit the website now to download it? Click ""No"" if you wish to use the portable version. ", "CCleaner not installed", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If dialog = DialogResult.Yes Then
                    Process.Start("http://piriform.com/ccleaner")
                    Me.Close()
                Else
                    btnDownload.Visible = False
                    txtLast.Text = "Click 'Extra -> Install For Portable Version.'"
                End If
            Else
                ' The same default value is taken as the install folder.
                path = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CCleaner", Nothing, Nothing)

                If My.Computer.FileSystem.FileExists(path & "\winapp2.ini") Then
                    Dim date1 As Date = File.GetLastWriteTime(path & "\winapp2.ini")
                    txtLast.Text = "Last Updated: " & date1
                Else
                    txtLast.Text = "Custom Rules Not Present."
                    ' With no rules file there is nothing to delete, so the menu entry is hidden.
                    DeleteCustomRulesToolStripMenuItem.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke at the end of every DoWork path. It undoes the locking
    ''' done before RunWorkerAsync and then either launches the program or refreshes the status
    ''' label.
    ''' </summary>
    Public Sub DownloadComplete(ByVal cancelled As Boolean)

        txtFileName.Enabled = True
        btnDownload.Enabled = True
        btnCancel.Enabled = False
        btnCancel.Visible = False

        If cancelled = True Then
            MessageBox.Show("Download aborted", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
        End If
        ProgressBar1.Value = 0

        ' A cancelled or failed download forces No, so the run prompt only appears after a
        ' successful transfer.
        Dim dialog As DialogResult = If(cancelled, DialogResult.No, MessageBox.Show("Would you like to run CCleaner now?", "Update completed", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1))
        If dialog = DialogResult.Yes Then
            Process.Start(path & "\ccleaner.exe")
            Me.Close()
        Else
            If My.Computer.FileSystem.FileExists(path & "\winapp2.ini") Then
                Dim date1 As Date = File.GetLastWriteTime(path & "\winapp2.ini")
                txtLast.Text = "Last Updated: " & date1
            Else
                txtLast.Text = "Custom Rules Not Present."
                DeleteCustomRulesToolStripMenuItem.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Delegate types let the worker thread call ChangeTexts and DownloadComplete through
    ''' Me.Invoke, because controls may only be touched on the UI thread.
    ''' </summary>
    Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    ''' <summary>
    ''' Sizes arrive in bytes and are shown in KB to two decimals, so a length of 10240 displays as
    ''' "10 KB".
    ''' </summary>
    Public Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
        Label3.Text = "File Size: " & Math.Round(length / 1024, 2) & " KB"
        Label5.Text = "Downloading: " & txtFileName.Text
        Label4.Text = "Downloaded " & Math.Round(position / 1024, 2) & " KB of " & Math.Round(length / 1024, 2) & "KB (" & percent & "%)"
        ' -1 is the worker's marker that no speed has been measured yet.
        If speed = -1 Then
            Label2.Text = "Speed: calculating..."
        Else
            Label2.Text = "Speed: " & Math.Round(speed / 1024, 2) & " KB/s"
        End If
        ProgressBar1.Value = percent
    End Sub

    Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean)

    ''' <summary>
    ''' Probes the primary server and falls back to the second one, then hands the reachable URL to
    ''' the worker through txtFileName.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        ' Any running process named ccleaner is killed so the program is not running while its
        ' rules file is replaced. Failures to kill are ignored.
        Dim ccleaner() As Process = Process.GetProcessesByName("ccleaner")
        For Each proc As Process In ccleaner
            Try
                proc.Kill()
            Catch ex As Exception
            End Try
        Next

        Dim chk As Object

        Try
            chk = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CCleaner", Nothing, Nothing)
        Catch ex As Exception
        End Try

        Dim request As HttpWebRequest
        Dim response As HttpWebResponse
        ' The probe response is only opened to test reachability. The worker makes its own request
        ' to whichever URL ends up in txtFileName.
        Try
            request = WebRequest.Create("https://content.brightfield.example/files/winapp2.ini")
            response = request.GetResponse()
            txtFileName.Text = "https://content.brightfield.example/files/winapp2.ini"
        Catch ex As Exception
            ' Reached only if the primary request throws. If both requests fail, the download is
            ' never started.
            Try
                request = WebRequest.Create("https://www.uploadcentral.com/brightfield/winapp2.ini")
                response = request.GetResponse()
                txtFileName.Text = "https://www.uploadcentral.com/brightfield/winapp2.ini"
            Catch ex1 As Exception
                MsgBox("Could not make a connection to the Brightfield Labs server or the Upload Central server. Please see our online help for assistance.")
                Exit Sub
            End Try
        End Try
        response.Close()

        ' Set before starting the worker, and the buttons are locked so a second RunWorkerAsync
        ' cannot be issued while the worker is busy.
        whereToSave = path & "\winapp2.ini"
        txtFileName.Enabled = False
        btnDownload.Enabled = False
        btnCancel.Enabled = True
        btnCancel.Visible = True
        BackgroundWorker1.RunWorkerAsync(txtFileName.Text)
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It streams the response in 4096-byte chunks into whereToSave,
    ''' reporting progress after every read, and ends with exactly one DownloadComplete call.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse
        Try
            request = WebRequest.Create(CStr(e.Argument))
            response = request.GetResponse()
        Catch ex As Exception
            MessageBox.Show("An error occurred while downloading file. Possibe causes:" & vbCrLf & "1) File doesn't exist" & vbCrLf & "2) Your firewall/antivirus may be blocking CCEnhancer" & vbCrLf & "3) Remote server error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' A failed request reports as cancelled, so DownloadComplete skips the run prompt.
            Dim del As DownloadCompleteSafe = New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(del, True)
            Exit Sub
        End Try

        Dim targetStream As FileStream

        ' ContentLength may be -1 when the server sends no length. The percentage calculation
        ' below guards against that case.
        Dim fileSize As Long = response.ContentLength

        Dim d As ChangeTextsSafe = New ChangeTextsSafe(AddressOf ChangeTexts)
        ' Initial report with zero progress. A speed of 0 is shown as "0 KB/s" rather than
        ' "calculating".
        Me.Invoke(d, New Object() {fileSize, 0, 0, 0})

        targetStream = New FileStream(whereToSave, FileMode.Create)

        ' Speed is averaged over groups of five chunks. The stopwatch accumulates only the read
        ' and write time of those chunks, and bytesPerSecond starts at -1 until the first group
        ' completes.
        Dim oneSecondTimer As New Stopwatch()
        Dim bytesPerSecond As Double = -1
        Dim bytesPerSecondCalculationCount As Integer = 0
        Dim bytesSinceCalculation As Integer = 0

        Dim fullBytesDownloaded As Integer
        Dim readedBytes As Integer

        While True

            ' Cancellation is checked once per chunk, so btnCancel takes effect after at most one
            ' more read.
            If BackgroundWorker1.CancellationPending Then
                Exit While
            End If

            oneSecondTimer.Start()

            Dim buffer(4095) As Byte

            readedBytes = response.GetResponseStream().Read(buffer, 0, 4096)

            fullBytesDownloaded = fullBytesDownloaded + readedBytes
            ' Multiplying by 100L keeps the product in Long. For example, 2048 bytes of 8192 gives
            ' 204800 / 8192 = 25. An unknown length yields 0%.
            Dim percentage As Short = If(fileSize > 0, CShort((fullBytesDownloaded * 100L) / fileSize), 0)
            Me.Invoke(d, New Object() {fileSize, fullBytesDownloaded, percentage, bytesPerSecond})

            ' A read of 0 means the stream has ended. The final 100% report has already been sent
            ' above.
            If readedBytes = 0 Then
                Exit While
            End If

            targetStream.Write(buffer, 0, readedBytes)

            oneSecondTimer.Stop()

            bytesPerSecondCalculationCount = bytesPerSecondCalculationCount + 1
            bytesSinceCalculation = bytesSinceCalculation + readedBytes
            ' After five full chunks, 20480 bytes over 0.5 s gives 40960 B/s, which ChangeTexts
            ' shows as 40 KB/s. The counters then restart.
            If bytesPerSecondCalculationCount >= 5 Then
                bytesPerSecond = bytesSinceCalculation / oneSecondTimer.Elapsed.TotalSeconds
                oneSecondTimer.Reset()
                bytesPerSecondCalculationCount = 0
                bytesSinceCalculation = 0
            End If

        End While

        ' Both streams are closed before a possible delete, so the partial file is no longer held
        ' open.
        response.GetResponseStream().Close()
        targetStream.Close()

        If BackgroundWorker1.CancellationPending Then
            ' A cancelled download leaves no partial rules file behind.
            File.Delete(whereToSave)
            Dim cancel As DownloadCompleteSafe = New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(cancel, True)
        Else
            Dim del As DownloadCompleteSafe = New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(del, False)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only requests cancellation. The worker notices it at its next loop pass.
        BackgroundWorker1.CancelAsync()
    End Sub

    ''' <summary>
    ''' Deletes the rules file if present, then re-checks the disk so the label and menu reflect the
    ''' actual state even when the delete failed.
    ''' </summary>
    Private Sub DeleteCustomRulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCustomRulesToolStripMenuItem.Click
        Dim link As String = path & "\winapp2.ini"
        If My.Computer.FileSystem.FileExists(link) Then
            Try
                My.Computer.FileSystem.DeleteFile(link)
            Catch ex As Exception
                MsgBox("It looks like the rules aren't installed or you don't have permission to delete the file. You can manually remove the custom rules by deleting the following file: " & link)
                Exit Sub
            End Try
            MsgBox("The custom rules were successfully removed.")
            DeleteCustomRulesToolStripMenuItem.Visible = False
        End If
        If My.Computer.FileSystem.FileExists(path & "\winapp2.ini") Then
            Dim date1 As Date = File.GetLastWriteTime(path & "\winapp2.ini")
            txtLast.Text = "Last Updated: " & date1
        Else
            txtLast.Text = "Custom Rules Not Present."
            DeleteCustomRulesToolStripMenuItem.Visible = False
        End If
    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        Process.Start("http://brightfield.example")
    End Sub

    Private Sub ExitProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitProgramToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Portable mode: the user picks the folder holding the executable, and only the primary server
    ''' is tried before starting the same worker download as btnDownload_Click.
    ''' </summary>
    Private Sub InstallForPortableCCleanerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallForPortableCCleanerToolStripMenuItem.Click

        ' The wait cursor is reset to Default on every exit path below, including the cancelled
        ' dialog.
        Me.Cursor = Cursors.WaitCursor

        Dim folder As FolderBrowserDialog = New FolderBrowserDialog
        folder.Description = "Please select the directory containing portable CCleaner."
        folder.ShowNewFolderButton = False
        If folder.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tempdir As String = folder.SelectedPath
            ' path is replaced before the executable check, so a folder that fails the check still
            ' becomes the target of later actions.
            Me.path = tempdir

            If My.Computer.FileSystem.FileExists(tempdir & "\CCleaner.exe") = False Then
                MsgBox("CCleaner.exe could not be found in the directory you selected.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim ccleaner() As Process = Process.GetProcessesByName("ccleaner")
            For Each proc As Process In ccleaner
                Try
                    proc.Kill()
                Catch ex As Exception
                End Try
            Next


            txtFileName.Text = "https://content.brightfield.example/files/winapp2.ini"
            Dim request As HttpWebRequest
            Dim response As HttpWebResponse
            Try
                request = WebRequest.Create("https://content.brightfield.example/files/winapp2.ini")
                response = request.GetResponse()
            Catch ex As Exception
                MsgBox("Could not make a connection to the Brightfield Labs server.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            response.Close()
            whereToSave = path & "\winapp2.ini"
            txtFileName.Enabled = False
            btnDownload.Enabled = False
            btnCancel.Enabled = True
            btnCancel.Visible = True
            Me.Cursor = Cursors.Default
            ' The URL travels to DoWork as e.Argument.
            BackgroundWorker1.RunWorkerAsync(txtFileName.Text)

        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub OnlineDocumentationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineDocumentationToolStripMenuItem.Click
        Process.Start("http://docs.brightfield.example/ccleaner-enhancer/")
    End Sub

    Private Sub CantDownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CantDownloadToolStripMenuItem.Click
        MsgBox("Please add an exception for 'http://content.brightfield.example' in your firewall settings. You must also ensure that your antivirus and firewall product allows System Ninja to connect to the internet.")
    End Sub


End Class
