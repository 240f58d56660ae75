Imports DevComponents.DotNetBar
Imports System.IO
Imports System.Net

Public Class frmUpdate
    'declaring variables
    'the string containing the path where the file will be saved
    Dim whereToSave As String
    Dim theResponse As HttpWebResponse
    Dim theRequest As HttpWebRequest

    Private Sub frmUpdate_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        'show the form
        btnLoad.PerformClick()
        MessageBoxEx.EnableGlass = False
        MessageBoxEx.MessageBoxTextColor = Color.White
    End Sub

    'methods to safely (no cross threading) invoke controls
    Public Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean) 'thread safe method
    Public Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)

    'this gets fired when the download is complete or is cancelled
    Public Sub DownloadComplete(ByVal cancelled As Boolean)
        txtFileName.Enabled = True
        btnDownload.Enabled = True
        btnCancel.Enabled = False

        If cancelled = True Then
            'prompt if download is cancelled
            Label4.Text = "Cancelled"
            MessageBoxEx.Show("Download has been cancelled.", "Cancelled.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Label4.Text = "Successfully downloaded"
            'prompt when download is successful
            If boxMalRunD.Checked = False Then
            MessageBoxEx.Show("Download Completed Successfully. System Ninja will now close and setup will commence.", "Successfully downloaded!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Shell(whereToSave)
            End
            Else
                MessageBoxEx.Show("Downloaded Completed Successfully. MalRunDestroyer will now run.", "Successfully Downloaded!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Shell(whereToSave)
                Me.Close()
            End If
        End If
        'Resets labels
        ProgressBar1.Value = 0
        Label5.Text = "Downloading: "
        Label6.Text = "Save to: "
        Label3.Text = "File size: "
        Label2.Text = "Download speed: "
        Label4.Text = ""
        ProgressBar1.Value = 0
    End Sub


    Dim util As New DotNetUtils.vbUtils
    Sub frmUpdate_FormClosed() Handles Me.FormClosed
        Me.Dispose()
    End Sub

    'This method allows us to safely (cross-threading) change the controls
    Public Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
        'file size label
        Label3.Text = "File Size: " & Math.Round(length / 1024, 2) & " KB"
        Label5.Text = "Downloading: " & txtFileName.Text
        Label4.Text = "Downloaded " & Math.Round(position / 1024, 2) & " KB of " & Math.Round(length / 1024, 2) & "KB (" & percent & "%)"
        If speed = -1 Then
            Label2.Text = "Speed: calculating..."
        Else
            Label2.Text = "Speed: " & Math.Round(speed / 1024, 2) & " KB/s"
        End If
        'percentage downloaded
        ProgressBar1.Value = percent
    End Sub

    'this gets fired when the user clicks the button
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        lbName.Visible = False
        If boxMalRunD.Checked = False Then
            If txtFileName.Text <> "" AndAlso txtFileName.Text.StartsWith("https://") Then
                'set the path to the users temp folder
                whereToSave = My.Computer.FileSystem.SpecialDirectories.Temp & "\ninja-setup.exe"

                Label6.Text = "Save to: " & whereToSave
                'disable the box and button
                txtFileName.Enabled = False
                btnDownload.Enabled = False
                btnCancel.Enabled = True
                btnCancel.Visible = True
                BackgroundWorker1.RunWorkerAsync(txtFileName.Text)
            Else
                MessageBoxEx.Show("Please insert valid URL for download", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            If util.ProcessRunning("MalRunDestroyer") = True Then
                Dim proc As System.Diagnostics.Process
                Dim procs() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName("MalRunDestroyer")            'assign the running process to our proc object
                For Each proc In procs
                    Try
                        proc.Kill()
                    Catch ex As Exception
                    End Try
                Next
            End If

            whereToSave = My.Computer.FileSystem.SpecialDirectories.Temp & "\MalRunDestroyer.exe"
            Label6.Text = "Save to: " & whereToSave
            txtFileName.Enabled = False
            btnDownload.Enabled = False
            btnCancel.Enabled = True
            btnCancel.Visible = True
            BackgroundWorker1.RunWorkerAsync(txtFileName.Text)
        End If
    End Sub

    'this is the method that gets fired when the button is clicked
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'to monitor download speed
        Dim speedWatch As Stopwatch
        Dim Speed As Double
        Dim fileSize As Long
        Dim readSoFar As Integer
        Dim readings As Integer
        Dim percentage As Short
        Dim textChanger As ChangeTextsSafe

        'try to make the request and get the response
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse
        Try
            request = WebRequest.Create(CStr(e.Argument))
            response = request.GetResponse()
        Catch ex As Exception
            MessageBoxEx.Show("An error occurred while downloading file. Possibe causes:" & vbNewLine & "1) File doesn't exist" & vbNewLine & "2) Remote server error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim completeHandler As DownloadCompleteSafe
            completeHandler = AddressOf DownloadComplete
            Me.Invoke(completeHandler, True)
            Exit Sub
        End Try

        'get the content length of the response
        fileSize = response.ContentLength
        'set the textChanger delegate
        textChanger = AddressOf ChangeTexts

        'invoke textChanger- set the label to the file size to start with
        Me.Invoke(textChanger, fileSize, 0, 0, 0)

        'write the response stream into the file
        Dim writeStream As New FileStream(whereToSave, FileMode.Create)

        'create our stopwatch and speed variable
        speedWatch = New Stopwatch
        Speed = -1

        Dim i As Integer = 0 'loop counter
        Dim readSinceSpeed As Integer = 0 'bytes read since the last speed reading

        'while downloading
        While True
            'if they cancel, stop reading; the file is deleted below
            If BackgroundWorker1.CancellationPending = True Then
                Exit While
            End If

            'start the speed stopwatch
            speedWatch.Start()
            'create our byte array to store the read bytes in
            Dim r(4095) As Byte 'buffer of 4KB
            readings = response.GetResponseStream.Read(r, 0, 4096)
            'add the number of bytes received so far (used for % display)
            readSoFar += readings
            'calculate the percentage
            If fileSize > 0 Then percentage = (readSoFar * 100L) / fileSize
            'change the texts and % (no cross threading!) display
            Me.Invoke(textChanger, fileSize, readSoFar, percentage, Speed)
            'if readings = 0, it means we have reached the end of the
            'response stream. Hence, exit
            If readings = 0 Then
                Exit While
            End If
            'write everything we have read so far into the file
            writeStream.Write(r, 0, readings)
            'stop : stopwatch
            speedWatch.Stop()

            i += 1
            readSinceSpeed += readings
            'calculate speed if loop counter is at the sync value

            If (i >= 5) Then
                Speed = readSinceSpeed / speedWatch.Elapsed.TotalSeconds

                speedWatch.Reset()
                i = 0
                readSinceSpeed = 0
            End If
        End While
        'close the response stream when EOF is hit
        response.GetResponseStream.Close()
        'close the write stream
        writeStream.Close()

        If BackgroundWorker1.CancellationPending = True Then
            File.Delete(whereToSave)
            Dim completeHandler As DownloadCompleteSafe
            completeHandler = AddressOf DownloadComplete
            Me.Invoke(completeHandler, True)
        Else
            'invoke DownloadComplete
            Dim completeHandler As DownloadCompleteSafe
            completeHandler = AddressOf DownloadComplete
            Me.Invoke(completeHandler, False)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'when the button is clicked, cancel the work
        BackgroundWorker1.CancelAsync()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        If boxMalRunD.Checked = False Then
            txtFileName.Text = "https://files.example/content/files/ninja-setup.exe"
            Try
                theRequest = CType(WebRequest.Create("https://content.files.example/updates/systemninja/version9.html"), HttpWebRequest)
                theResponse = CType(theRequest.GetResponse(), HttpWebResponse)
                theResponse.Close()
                MessageBoxEx.Show("There is a new version of System Ninja available!")
                Me.WindowState = FormWindowState.Normal
            Catch ex As Exception
                MessageBoxEx.Show("You already have the most recent version of System Ninja.")
                Me.Close()
                Exit Sub
            End Try
            lbName.Text = "New Version Of System Ninja."

        ElseIf boxMalRunD.Checked = True Then
            txtFileName.Text = "https://files.example/content/files/MalRunDestroyer.exe"

            Try
                theRequest = CType(WebRequest.Create("https://files.example/content/files/MalRunDestroyer.exe"), HttpWebRequest)
                theResponse = CType(theRequest.GetResponse(), HttpWebResponse)
                theResponse.Close()
                Me.WindowState = FormWindowState.Normal
            Catch ex As Exception
                MessageBoxEx.Show("Could not make a connection to the Contoso server.")
                Exit Sub
            End Try
            lbName.Text = "MalRunDestroyer"
        End If

    End Sub

    Private doDrag As Boolean

    Private x, y As Integer

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        doDrag = True
        x = Cursor.Position.X - Me.Left
        y = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If doDrag Then
            Me.Top = Cursor.Position.Y - y
            Me.Left = Cursor.Position.X - x
        End If
    End Sub

    Private Sub Panel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        doDrag = False
    End Sub
End Class
