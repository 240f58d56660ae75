' Stand-in for DotNetUtils, the helper library System Ninja is built with, which no package
' registry serves. Only the members the program calls are here, doing the real work on the files
' and processes of this machine.
Imports System.IO
Imports System.Security.Cryptography

Namespace DotNetUtils

    Public Class vbUtils

        ' name is a process name without ".exe".
        Public Function ProcessRunning(ByVal name As String) As Boolean
            Return Process.GetProcessesByName(name).Length > 0
        End Function

        Public Sub EndProcess(ByVal name As String)
            For Each p As Process In Process.GetProcessesByName(name)
                p.Kill()
                p.WaitForExit(5000)
            Next
        End Sub

        ' A file is in use when it cannot be opened for exclusive access.
        Public Function FileInUse(ByVal path As String) As Boolean
            Try
                Using stream As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
                Return False
            Catch ex As IOException
                Return True
            Catch ex As UnauthorizedAccessException
                Return True
            End Try
        End Function

        ' Size in bytes.
        Public Function GetSize(ByVal path As String) As Long
            Return New FileInfo(path).Length
        End Function

        ' Size in kilobytes.
        Public Function GetSizeKB(ByVal path As String) As Double
            Return GetSize(path) / 1024
        End Function

        Public Function GetMD5(ByVal path As String) As String
            Return Hash(MD5.Create(), path)
        End Function

        Public Function GetSHA1(ByVal path As String) As String
            Return Hash(SHA1.Create(), path)
        End Function

        Public Function GetSHA256(ByVal path As String) As String
            Return Hash(SHA256.Create(), path)
        End Function

        Private Function Hash(ByVal algorithm As HashAlgorithm, ByVal path As String) As String
            Using algorithm
                Using stream As FileStream = File.OpenRead(path)
                    Return BitConverter.ToString(algorithm.ComputeHash(stream)).Replace("-", "").ToLowerInvariant()
                End Using
            End Using
        End Function

        Public Function FileCount(ByVal folder As String, ByVal recursive As Boolean) As Integer
            Return Directory.GetFiles(folder, "*", Depth(recursive)).Length
        End Function

        Public Function FolderCount(ByVal folder As String, ByVal recursive As Boolean) As Integer
            Return Directory.GetDirectories(folder, "*", Depth(recursive)).Length
        End Function

        ' Total size of the files in a folder, in kilobytes.
        Public Function GetContentsSize(ByVal folder As String, ByVal recursive As Boolean) As Double
            Dim total As Long = 0
            For Each file As String In Directory.GetFiles(folder, "*", Depth(recursive))
                total += New FileInfo(file).Length
            Next
            Return total / 1024
        End Function

        Private Shared Function Depth(ByVal recursive As Boolean) As SearchOption
            Return If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
        End Function
    End Class
End Namespace
