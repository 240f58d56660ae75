' Stand-in for DevComponents.DotNetBar, the commercial control library the System Ninja forms are
' built on; no package registry serves it. Only the types and members the forms use are here: the
' controls are the plain Windows Forms ones, the designer's extra properties only hold their
' values, and SuperTabControl is a working tab control.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Enum eStyle
        Office2007Black
        Office2007VistaGlass
        Office2010Black
        Windows7Blue
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP
        Office2010
        StyleManagerControlled
    End Enum

    Public Enum eButtonColor
        BlueWithBackground
        Office2007WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eButtonTextAlignment
        Left
        Center
        Right
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Class Office2007Form
        Inherits Form

        Public Property EnableGlass As Boolean
        Public Property FlattenMDIBorder As Boolean
    End Class

    Public Class StyleManager
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Style and tint are only stored here. DotNetBar's own StyleManager restyles the forms
        ''' with the chosen style, so a test can check the value but not the look.
        ''' </summary>
        Public Property ManagerStyle As eStyle
        Public Property ManagerColorTint As Color
    End Class

    Public Class MessageBoxEx
        Public Shared Property MessageBoxTextColor As Color
        Public Shared Property EnableGlass As Boolean

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        ''' <summary>
        ''' Both overloads hand straight to the Windows Forms MessageBox, so MessageBoxTextColor and
        ''' EnableGlass change nothing in this stub. DotNetBar instead draws its own styled box.
        ''' </summary>
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property Tooltip As String

        Public Property TextAlignment As eButtonTextAlignment
            Get
                Return If(TextAlign = ContentAlignment.MiddleLeft, eButtonTextAlignment.Left, eButtonTextAlignment.Center)
            End Get
            Set(ByVal value As eButtonTextAlignment)
                ' Right has no mapping in this stub. Setting it centres the text and the getter
                ' then reports Center, unlike DotNetBar, which right-aligns.
                TextAlign = If(value = eButtonTextAlignment.Left, ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter)
            End Set
        End Property
    End Class

    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
    End Class

    Public Class BaseItem
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property SubItems As New List(Of BaseItem)
    End Class

    Public Class SuperTabItem
        Inherits BaseItem

        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean
        Public Property IsSelected As Boolean
        Public Property Visible As Boolean = True
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel

        Public Property TabItem As SuperTabItem
    End Class

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    ''' <summary>
    ''' A strip with one button per visible tab above the panels; picking a tab shows its item's
    ''' AttachedControl and hides the others.
    ''' </summary>
    Public Class SuperTabControl
        Inherits Control
        Implements ISupportInitialize

        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Private ReadOnly strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private selected As Integer = -1

        Public ReadOnly Property Tabs As New List(Of BaseItem)
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Property ShowFocusRectangle As Boolean
        Public Property TabFont As Font
        Public Property SelectedTabFont As Font

        Public Sub New()
            Controls.Add(strip)
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return selected
            End Get
            Set(ByVal value As Integer)
                If value = selected Then Return
                selected = value
                For i As Integer = 0 To strip.Items.Count - 1
                    Dim item As SuperTabItem = Tabs(i)
                    item.IsSelected = (i = value)
                    CType(strip.Items(i), ToolStripButton).Checked = item.IsSelected
                    If item.AttachedControl IsNot Nothing Then item.AttachedControl.Visible = item.IsSelected
                Next
                RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
            End Set
        End Property

        ' The panels fill the space below the strip.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            For Each panel As Control In Controls
                If panel IsNot strip Then panel.SetBounds(0, strip.Height, Width, Math.Max(0, Height - strip.Height))
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' Builds the strip once the designer has named every tab, then shows the tab it picked.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The strip buttons are built only here, from the tabs present at that moment. Tabs
            ' added or hidden later do not change the strip, as they would in DotNetBar's control.
            For Each item As SuperTabItem In Tabs
                Dim tab As SuperTabItem = item
                If tab.AttachedControl IsNot Nothing Then tab.AttachedControl.Dock = DockStyle.None
                Dim button As New ToolStripButton(tab.Text) With {.Visible = tab.Visible}
                AddHandler button.Click, Sub() SelectedTabIndex = Tabs.IndexOf(tab)
                strip.Items.Add(button)
            Next
            Dim wanted As Integer = selected
            selected = -1
            SelectedTabIndex = Math.Max(wanted, 0)
        End Sub
    End Class

    Namespace Controls

        Public Class CheckBoxX
            Inherits CheckBox

            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public Property CheckValue As Object
            Public Property FocusCuesEnabled As Boolean
            Public Property Style As eDotNetBarStyle
        End Class

        Public Class ProgressBarX
            Inherits ProgressBar

            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public Property ChunkColor As Color
            Public Property ChunkColor2 As Color
            Public Property ChunkGradientAngle As Integer
            Public Property FocusCuesEnabled As Boolean
            Public Shadows Property Style As eDotNetBarStyle
        End Class
    End Namespace
End Namespace
