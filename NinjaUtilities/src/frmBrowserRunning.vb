''' <summary>
''' Window whose skip button only closes the window.
''' </summary>
Public Class frmBrowserRunning

    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        Me.Close()
    End Sub
End Class
