''' <summary>
''' Declares no members itself; UIControl reads its lbIgnore entries to skip matching paths and
''' disables its boxCCEnhancer.
''' </summary>
Public Class frmSettings
End Class
