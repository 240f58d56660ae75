' Stand-in for the Windows programs the code launches (CCleaner, a downloaded setup, Notepad):
' copies of this program carry their names, and each run appends its own file name and its
' arguments to standin.log beside it, so a run or a test can see what was started.
Module StandIn
    Sub Main(ByVal args As String())
        Dim self As String = Reflection.Assembly.GetExecutingAssembly().Location
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(self), "standin.log"),
                              IO.Path.GetFileName(self) & " " & String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
