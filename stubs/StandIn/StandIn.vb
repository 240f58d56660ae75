' Stand-in for the Windows programs the code launches (CCleaner, a downloaded setup, Notepad):
' copies of this program carry their names, and each run appends its own file name and its
' arguments to standin.log beside it, so a run or a test can see what was started.
Module StandIn
    Sub Main(ByVal args As String())
        ' Started by the path the code builds (folder & "\ccleaner.exe"), which Mono runs as it is.
        Dim self As String = Environment.GetCommandLineArgs()(0).Replace("\", "/")
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(self), "standin.log"),
                              IO.Path.GetFileName(self) & " " & String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
