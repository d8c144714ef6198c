' Stands in for TD.SandBar (SandBar.dll), a toolbar and menu library.
' Built on WinForms ToolStrip: a bar is a ToolStrip, each item owns the ToolStripItem that shows it.
Namespace TD.SandBar

    Public Delegate Sub ToolBarItemEventHandler(sender As Object, e As ToolBarItemEventArgs)

    Public Class ToolBarItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As ToolbarItemBase
        Public Sub New(item As ToolbarItemBase)
            Me.Item = item
        End Sub
    End Class

    ' Spacing around an item's content. A class, so that Item.Padding.Left = 5 works.
    Public Class Padding
        Private ReadOnly it As ToolStripItem
        Friend Sub New(item As ToolStripItem)
            it = item
        End Sub
        Public Property Left As Integer
            Get
                Return it.Padding.Left
            End Get
            Set(value As Integer)
                it.Padding = New System.Windows.Forms.Padding(value, Top, Right, Bottom)
            End Set
        End Property
        Public Property Top As Integer
            Get
                Return it.Padding.Top
            End Get
            Set(value As Integer)
                it.Padding = New System.Windows.Forms.Padding(Left, value, Right, Bottom)
            End Set
        End Property
        Public Property Right As Integer
            Get
                Return it.Padding.Right
            End Get
            Set(value As Integer)
                it.Padding = New System.Windows.Forms.Padding(Left, Top, value, Bottom)
            End Set
        End Property
        Public Property Bottom As Integer
            Get
                Return it.Padding.Bottom
            End Get
            Set(value As Integer)
                it.Padding = New System.Windows.Forms.Padding(Left, Top, Right, value)
            End Set
        End Property
    End Class

    Public MustInherit Class ToolbarItemBase
        Public Enum ToolBarItemImportance
            Low
            Medium
            High
            Highest
        End Enum

        Friend ReadOnly Item As ToolStripItem
        Friend ReadOnly Separator As New ToolStripSeparator With {.Available = False}
        Friend Bar As ToolBar
        Friend IconPixels As New Size(16, 16)
        Private _icon As Icon
        Private _beginGroup As Boolean

        Public Event Activate As EventHandler
        Public Property Tag As Object
        Public Property ImageIndex As Integer = -1
        Public Property Importance As ToolBarItemImportance
        Public ReadOnly Property Padding As Padding

        Friend Sub New(item As ToolStripItem)
            Me.Item = item
            Padding = New Padding(item)
            AddHandler item.Click, Sub(s, e) PerformClick()
        End Sub

        ' Does what a user's click does: raises Activate and, for an item on a bar, the bar's ButtonClick.
        Public Sub PerformClick()
            If Not (Item.Enabled AndAlso Item.Available) Then Return
            RaiseEvent Activate(Me, EventArgs.Empty)
            If Bar IsNot Nothing Then Bar.RaiseButtonClick(Me)
        End Sub

        Public Property Text As String
            Get
                Return Item.Text
            End Get
            Set(value As String)
                Item.Text = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return Item.ToolTipText
            End Get
            Set(value As String)
                Item.ToolTipText = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return Item.Enabled
            End Get
            Set(value As Boolean)
                Item.Enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Item.Available
            End Get
            Set(value As Boolean)
                Item.Available = value
                Separator.Available = value AndAlso _beginGroup
            End Set
        End Property

        ' Draws a separator before the item.
        Public Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
            Set(value As Boolean)
                _beginGroup = value
                Separator.Available = value AndAlso Item.Available
            End Set
        End Property

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                ShowIcon()
            End Set
        End Property

        Friend Sub ShowIcon()
            Item.Image = If(_icon Is Nothing, Nothing, New System.Drawing.Icon(_icon, IconPixels).ToBitmap())
        End Sub
    End Class

    ' The Buttons of a bar or the MenuItems of a menu.
    Public Class ToolbarItemCollection
        Private ReadOnly target As ToolStripItemCollection
        Private ReadOnly bar As ToolBar
        Friend Sub New(target As ToolStripItemCollection, bar As ToolBar)
            Me.target = target
            Me.bar = bar
        End Sub
        Public Sub AddRange(items As ToolbarItemBase())
            For Each i In items
                i.Bar = bar
                target.Add(i.Separator)
                target.Add(i.Item)
            Next
        End Sub
    End Class

    Public MustInherit Class ButtonItemBase
        Inherits ToolbarItemBase
        Friend Sub New(item As ToolStripItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits ButtonItemBase
        Public Sub New()
            MyBase.New(New ToolStripButton)
        End Sub
    End Class

    ' A bar button that drops down a menu.
    Public Class DropDownMenuItem
        Inherits ButtonItemBase
        Public ReadOnly Property MenuItems As ToolbarItemCollection
        Public Sub New()
            MyBase.New(New ToolStripDropDownButton)
            MenuItems = New ToolbarItemCollection(DirectCast(Item, ToolStripDropDownButton).DropDownItems, Nothing)
        End Sub
    End Class

    ' A top-level menu of a MenuBar.
    Public Class MenuBarItem
        Inherits ToolbarItemBase
        Public ReadOnly Property MenuItems As ToolbarItemCollection
        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
            MenuItems = New ToolbarItemCollection(DirectCast(Item, ToolStripMenuItem).DropDownItems, Nothing)
        End Sub
    End Class

    ' A context menu kept on a MenuBar (not shown there), attached to controls by MenuBar.SetSandBarMenu.
    Public Class ContextMenuBarItem
        Inherits ToolbarItemBase
        Friend ReadOnly Menu As New ContextMenuStrip
        Public ReadOnly Property MenuItems As ToolbarItemCollection
        Public Sub New()
            MyBase.New(New ToolStripMenuItem With {.Available = False})
            MenuItems = New ToolbarItemCollection(Menu.Items, Nothing)
        End Sub
    End Class

    ' An entry of a menu.
    Public Class MenuButtonItem
        Inherits ToolbarItemBase
        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
        End Sub
        Public Property IconSize As Size
            Get
                Return IconPixels
            End Get
            Set(value As Size)
                IconPixels = value
                Item.ImageScaling = ToolStripItemImageScaling.None
                ShowIcon()
            End Set
        End Property
    End Class

    Public Class ToolBar
        Inherits ToolStrip
        Public Event ButtonClick As ToolBarItemEventHandler
        Public ReadOnly Property Buttons As ToolbarItemCollection
        Public Property Guid As System.Guid
        ''' <summary>
        ''' DockLine through AllowVerticalDock, like Guid, are only stored in this stub and nothing
        ''' reads them, so a bar here never moves, tears off or closes, unlike SandBar, which acts
        ''' on them.
        ''' </summary>
        Public Property DockLine As Integer
        Public Property Tearable As Boolean
        Public Property Movable As Boolean
        Public Property Closable As Boolean
        Public Property DrawActionsButton As Boolean
        Public Property AddRemoveButtonsVisible As Boolean
        Public Property AllowHorizontalDock As Boolean
        Public Property AllowVerticalDock As Boolean

        Public Sub New()
            MyBase.New()
            Buttons = New ToolbarItemCollection(Items, Me)
            GripStyle = ToolStripGripStyle.Hidden
            Renderer = New Office2003Renderer
        End Sub

        Friend Sub RaiseButtonClick(item As ToolbarItemBase)
            RaiseEvent ButtonClick(Me, New ToolBarItemEventArgs(item))
        End Sub
    End Class

    Public Class MenuBar
        Inherits ToolBar
        ' Opens the menu on a right click of the control, in place of a menu of the control's own (as Mono's TextBox has).
        Public Sub SetSandBarMenu(control As Control, menu As ContextMenuBarItem)
            control.ContextMenu = Nothing
            control.ContextMenuStrip = menu.Menu
        End Sub
    End Class

    ' A docked area stacking its bars, first added on top.
    Public Class ToolBarContainer
        Inherits Control
        Private _manager As SandBarManager

        Public Property Manager As SandBarManager
            Get
                Return _manager
            End Get
            Set(value As SandBarManager)
                _manager = value
                UseManagerRenderer()
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            e.Control.Dock = DockStyle.Top
            e.Control.BringToFront()
            UseManagerRenderer()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Dock = DockStyle.Top OrElse Dock = DockStyle.Bottom Then
                Dim h = 0
                For Each c As Control In Controls
                    h += c.Height
                Next
                Height = h
            End If
        End Sub

        Private Sub UseManagerRenderer()
            If _manager Is Nothing Then Return
            For Each c As ToolStrip In Controls
                c.Renderer = _manager.Renderer
            Next
        End Sub
    End Class

    Public Class SandBarManager
        Public Property OwnerForm As Form
        Public Property TopContainer As ToolBarContainer
        Public Property BottomContainer As ToolBarContainer
        Public Property LeftContainer As ToolBarContainer
        Public Property RightContainer As ToolBarContainer
        Public ReadOnly Property Renderer As RendererBase = New Office2003Renderer
    End Class

    Public MustInherit Class RendererBase
        Inherits ToolStripProfessionalRenderer
    End Class

    Public Class Office2003Renderer
        Inherits RendererBase

        Public Enum Office2003ColorScheme
            LunaBlue
            LunaOlive
            LunaSilver
        End Enum

        Private Shared ReadOnly BarColors As Color() = {Color.FromArgb(190, 212, 248), Color.FromArgb(226, 231, 191), Color.FromArgb(223, 223, 234)}
        Private _scheme As Office2003ColorScheme

        Public Property ColorScheme As Office2003ColorScheme
            Get
                Return _scheme
            End Get
            Set(value As Office2003ColorScheme)
                _scheme = value
                For Each f As Form In Application.OpenForms
                    Repaint(f)
                Next
            End Set
        End Property

        ' Under Mono, Invalidate(True) reaches only a control's own children, not the bars inside the containers.
        Private Shared Sub Repaint(control As Control)
            control.Invalidate()
            For Each c As Control In control.Controls
                Repaint(c)
            Next
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            Using b As New SolidBrush(BarColors(_scheme))
                e.Graphics.FillRectangle(b, e.AffectedBounds)
            End Using
        End Sub
    End Class

End Namespace
