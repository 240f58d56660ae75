' Fills a checkable list view with each logical drive, pairing every drive with its small shell
' icon fetched through SHGetFileInfo and stored in ImageList1. A running counter supplies each
' item's image index, so each drive lines up with the icon added in the same pass. The C:\ entry
' starts checked, and the exit button closes the form.
Imports System.Runtime.InteropServices

Public Class frmDriveSelector

#Region "功能函数 Files System"

    Private Const SHGFI_ICON As Integer = &H100

    Private Const SHGFI_SMALLICON As Integer = &H1

    Private Const SHGFI_LARGEICON As Integer = &H0

    Private Structure SHFILEINFO

        Public hIcon As IntPtr

        Public iIcon As Integer

        Public dwAttributes As Integer

        ''' <summary>
        ''' The fixed 260 and 80 character buffers match the native structure's layout, so
        ''' Marshal.SizeOf reports the size the shell call expects.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public szDisplayName As String

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public szTypeName As String

    End Structure

    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr

#End Region

    ''' <summary>
    ''' This counter is not reset in Load and holds the next ImageList slot.
    ''' </summary>
    Private nIndex = 0

    Private Sub frmDriveSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbDrives.Items.Clear()
        lbDrives.Columns.Clear()
        lbDrives.Columns.Add("选择要扫描的驱动器。", 230, HorizontalAlignment.Left)
        Dim drive As String
        For Each drive In System.IO.Directory.GetLogicalDrives

            Dim shfi As New SHFILEINFO

            lbDrives.SmallImageList = ImageList1

            lbDrives.LargeImageList = ImageList1

            shfi.szDisplayName = New String(New Char, 260)

            shfi.szTypeName = New String(New Char, 80)

            ' SHGFI_ICON Or SHGFI_SMALLICON gives &H101, which asks for a small icon handle in
            ' hIcon.
            SHGetFileInfo(drive, 0, shfi, System.Runtime.InteropServices.Marshal.SizeOf(shfi), SHGFI_ICON Or SHGFI_SMALLICON)

            Dim ico As Icon = System.Drawing.Icon.FromHandle(shfi.hIcon)

            ImageList1.Images.Add(ico)
            ' The image list keeps its own copy, so the shell's handle is freed here.
            DestroyIcon(shfi.hIcon)

            lbDrives.Items.Add(drive, nIndex)

            nIndex += 1

        Next drive
        For Each item As ListViewItem In lbDrives.Items
            ' SubItems(0) is the item's own text, so this matches the exact root string "C:\".
            If item.SubItems(0).Text = "C:\" Then
                item.Checked = True
            End If
        Next
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
