''' <summary>
''' Helpers that trim a full file path to its folder and report whether any process with a given
''' name is running.
''' </summary>
Module Functions
    Public Function FolderFromFileName(ByVal FileFullPath As String) As String
        Dim hereiam As Integer = FileFullPath.LastIndexOfAny("\")
        ' Adding one keeps the trailing backslash, so C:\a\b.txt (last backslash at 4) gives
        ' C:\a\, and a path without a backslash gives an empty string.
        hereiam = hereiam + 1
        Return FileFullPath.Substring(0, hereiam)
    End Function

    Public Function ProcessRunning(ByVal procname As String) As Boolean
        Dim Result As Process() = Process.GetProcessesByName(procname)
        ' True when at least one process matches the name.
        If Result.Count() <> 0 Then Return True Else Return False
    End Function

End Module
