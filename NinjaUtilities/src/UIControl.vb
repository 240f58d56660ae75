' Declares the designer half of a DotNetBar Office2007 form: the controls it holds and the private
' state its event code uses. The constructor builds the controls. Dispose frees the designer's
' component container before handing off to the base form. The form has check boxes, progress
' bars, list boxes, buttons, a menu, a tooltip and a BackgroundWorker, plus counters and drag
' coordinates.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UIControl
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields below are Nothing
    ''' until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not from the
            ' finalizer. It can be Nothing when no components were added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, any Handles clause follows the field: assigning a new
    ''' control detaches the handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSize As System.Windows.Forms.Label
    Friend WithEvents boxRecent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxDumps As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxLogs As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxIECache As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxIEHistory As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxIECookies As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxFolderConfig As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxGames As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxThumbs As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxMac As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxTorrent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxTemp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents mnuCheckForUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents btnRefresh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents MainProgress As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbImmunize As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnImmunize As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RefreshListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbDef As System.Windows.Forms.ListBox
    Friend WithEvents lbHosts As System.Windows.Forms.ListBox
    Friend WithEvents btnUpdate As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ImmunizeWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ImmunizeProgress As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents panelOldChromeRemover As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStartupRefresh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxMisc As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' These totals are kept as String, not numbers, so any arithmetic on them needs a conversion
    ''' first.
    ''' </summary>
    Private total_found_files As String
    Private cumulative_file_size As String
    Private previous_file_count As String
    ''' <summary>
    ''' In VB the bound is the upper index, so str(2) holds three elements, indices 0 to 2.
    ''' </summary>
    Private str(2) As String
    Private itm As ListViewItem
    Private doDrag As Boolean
    Private x As Integer
    Private y As Integer
    ''' <summary>
    ''' Each form instance creates its own vbUtils when it is constructed.
    ''' </summary>
    Private util As New DotNetUtils.vbUtils
    Private aPath As String
    Private aName As String
    Private debug_mode As String
    ''' <summary>
    ''' Starts False for every new form; nothing here sets it otherwise.
    ''' </summary>
    Private is_test_mode As Boolean = False
    Private m_SortingColumn As System.Windows.Forms.ColumnHeader
End Class
