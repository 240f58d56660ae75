Imports System.Net

Public Class frmDownload

    Dim whereToSave As String
    Dim runWhenDone As Boolean
    Dim closeWhenDone As Boolean

    ''' <summary>
    ''' Downloads url to saveTo in the background, with this window (titled title) showing the
    ''' progress when showWindow is set.
    ''' </summary>
    Public Sub DownloadFile(ByVal url As String, ByVal saveTo As String, ByVal showWindow As Boolean, ByVal title As String, ByVal runWhenDone As Boolean, ByVal closeWhenDone As Boolean)
        whereToSave = saveTo
        Me.runWhenDone = runWhenDone
        Me.closeWhenDone = closeWhenDone
        Me.Text = title
        lbStatus.Text = "下载中： " & url
        If showWindow Then Me.Show()
        Dim client As New WebClient
        AddHandler client.DownloadProgressChanged, Sub(sender, e) ProgressBar1.Value = e.ProgressPercentage
        AddHandler client.DownloadFileCompleted, AddressOf DownloadComplete
        client.DownloadFileAsync(New Uri(url), saveTo)
    End Sub

    Private Sub DownloadComplete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ' A failed download leaves no partial file behind.
            If IO.File.Exists(whereToSave) Then IO.File.Delete(whereToSave)
            lbStatus.Text = "下载失败： " & e.Error.Message
            Exit Sub
        End If
        ProgressBar1.Value = 100
        lbStatus.Text = "下载完成： " & whereToSave
        If runWhenDone Then Process.Start(whereToSave)
        If closeWhenDone Then Me.Close()
    End Sub
End Class
