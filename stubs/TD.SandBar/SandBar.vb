' Stand-in for the TD.SandBar menu and toolbar library, which no registry serves here. It holds only
' the members that frmLineCounter uses and hands the work on to Windows Forms' ToolStrip controls.

''' <summary>Joins the form to the containers at its four edges.</summary>
Public Class SandBarManager
    Public Property OwnerForm As Form
    Public Property TopContainer As ToolBarContainer
    Public Property BottomContainer As ToolBarContainer
    Public Property LeftContainer As ToolBarContainer
    Public Property RightContainer As ToolBarContainer
End Class

''' <summary>A docked panel that holds the bars.</summary>
Public Class ToolBarContainer
    Inherits Panel
    Public Property Manager As SandBarManager
End Class

''' <summary>A bar of buttons, shown as a ToolStrip placed where the designer puts it.</summary>
Public Class ToolBar
    Inherits ToolStrip
    Public ReadOnly Buttons As ItemCollection
    Public Property Guid As Guid
    Public Property Movable As Boolean
    Public Property AllowVerticalDock As Boolean
    Public Property DockLine As Integer
    Public Property ShowShortcutsInToolTips As Boolean
    Public Sub New()
        MyBase.New()
        Dock = DockStyle.None
        AutoSize = False
        Buttons = New ItemCollection(Items)
    End Sub
End Class

''' <summary>The menu bar: a ToolBar whose items open their menus.</summary>
Public Class MenuBar
    Inherits ToolBar
End Class

''' <summary>Adds items to a ToolStrip's items.</summary>
Public Class ItemCollection
    Private ReadOnly stripItems As ToolStripItemCollection
    Friend Sub New(ByVal stripItems As ToolStripItemCollection)
        Me.stripItems = stripItems
    End Sub
    Public Sub AddRange(ByVal items() As ToolbarItemBase)
        For Each item As ToolbarItemBase In items
            stripItems.Add(item.StripItem)
        Next
    End Sub
End Class

''' <summary>The common part of the items: a ToolStripItem that shows them.</summary>
Public MustInherit Class ToolbarItemBase
    Friend ReadOnly StripItem As ToolStripItem
    Protected Sub New(ByVal stripItem As ToolStripItem)
        Me.StripItem = stripItem
    End Sub
    ''' <summary>Set on an item already added, it puts a separator before the item.</summary>
    Public WriteOnly Property BeginGroup As Boolean
        Set(ByVal value As Boolean)
            Dim owner As ToolStrip = StripItem.Owner
            If value AndAlso owner IsNot Nothing AndAlso owner.Items.IndexOf(StripItem) > 0 Then
                owner.Items.Insert(owner.Items.IndexOf(StripItem), New ToolStripSeparator())
            End If
        End Set
    End Property
    Public Property Text As String
        Get
            Return StripItem.Text
        End Get
        Set(ByVal value As String)
            StripItem.Text = value
        End Set
    End Property
    Public Property ImageIndex As Integer
        Get
            Return StripItem.ImageIndex
        End Get
        Set(ByVal value As Integer)
            StripItem.ImageIndex = value
        End Set
    End Property
End Class

''' <summary>A top-level menu of the menu bar.</summary>
Public Class MenuBarItem
    Inherits ToolbarItemBase
    Public ReadOnly MenuItems As ItemCollection
    Public Sub New()
        MyBase.New(New ToolStripMenuItem())
        MenuItems = New ItemCollection(CType(StripItem, ToolStripMenuItem).DropDownItems)
    End Sub
End Class

''' <summary>A menu command: clicked, or its Shortcut pressed, it raises Activate.</summary>
Public Class MenuButtonItem
    Inherits ToolbarItemBase
    Public Event Activate As EventHandler
    Public Sub New()
        MyBase.New(New ToolStripMenuItem())
        AddHandler StripItem.Click, AddressOf OnActivate
    End Sub
    Public WriteOnly Property Shortcut As Shortcut
        Set(ByVal value As Shortcut)
            CType(StripItem, ToolStripMenuItem).ShortcutKeys = CType(value, Keys)
            ' Mono takes an item's shortcut when the item is added, so an item already added is added again.
            Dim owner As ToolStrip = StripItem.Owner
            If owner IsNot Nothing Then
                Dim index As Integer = owner.Items.IndexOf(StripItem)
                owner.Items.RemoveAt(index)
                owner.Items.Insert(index, StripItem)
            End If
        End Set
    End Property
    Friend Sub OnActivate(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Activate(Me, e)
    End Sub
End Class

''' <summary>A toolbar button: clicked, it activates its BuddyMenu.</summary>
Public Class ButtonItem
    Inherits ToolbarItemBase
    Public Property BuddyMenu As MenuButtonItem
    Public Sub New()
        MyBase.New(New ToolStripButton())
        AddHandler StripItem.Click, Sub(sender, e) If BuddyMenu IsNot Nothing Then BuddyMenu.OnActivate(sender, e)
    End Sub
    Public Property ToolTipText As String
        Get
            Return StripItem.ToolTipText
        End Get
        Set(ByVal value As String)
            StripItem.ToolTipText = value
        End Set
    End Property
End Class
