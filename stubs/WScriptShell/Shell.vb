' Stand-in for the Windows Script Host's WScript.Shell object, which does not exist off Windows.
' CreateObject("WScript.Shell") finds this class by its ProgId; only RegWrite, the one member
' the code calls, is here, and it writes into the (Mono) registry.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell"), ComVisible(True)>
Public Class WScriptShell

    ' name is "HIVE\key path\value name", with HKLM\ or HKCU\ (or the long hive names) first.
    Public Sub RegWrite(ByVal name As String, ByVal value As Object)
        Dim hive As String = name.Substring(0, name.IndexOf("\"))
        Dim root As String
        Select Case hive.ToUpperInvariant()
            Case "HKLM", "HKEY_LOCAL_MACHINE"
                root = "HKEY_LOCAL_MACHINE"
            Case "HKCU", "HKEY_CURRENT_USER"
                root = "HKEY_CURRENT_USER"
            Case Else
                Throw New ArgumentException("Unknown registry root: " & hive)
        End Select
        Dim rest As String = name.Substring(hive.Length)
        Dim split As Integer = rest.LastIndexOf("\")
        Registry.SetValue(root & rest.Substring(0, split), rest.Substring(split + 1), value)
    End Sub
End Class
