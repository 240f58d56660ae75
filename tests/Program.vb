''' <summary>
''' The test program's own start: "update PORT" downloads System Ninja's setup through frmUpdate,
''' which ends the program (End), so a test runs it in a process of its own and watches from outside.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CInt(args(1)))
        Dim dialogs As New Dialogs()
        Dim update As Ninja_Utilities.frmUpdate = Ninja_Utilities.My.MyProject.Forms.frmUpdate
        update.Show()
        WaitFor(Function() dialogs.Seen.Count = 1)
        update.btnDownload.PerformClick()
        WaitFor(Function() False, 60)
    End Sub
End Module
