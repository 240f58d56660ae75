Imports Xunit

Public Class StartupRecognizerTests

    <Fact>
    Public Sub GetDetailsDescribesKnownEntriesAndNamesTheRestUnknown()
        ' An entry with no description and a null name are both expected to give the same fallback
        ' text rather than an error.
        Dim recog As New StartupRecognizer.Data
        Assert.Equal("Downloads the latest CCleaner definitions on system start. Can be removed.", recog.GetDetails("CCEnhancer"))
        Assert.Equal("Unknown Item.", recog.GetDetails("utorrent"))
        Assert.Equal("Unknown Item.", recog.GetDetails(Nothing))
    End Sub
End Class
