' Stand-in for Telerik's WinForms controls (not the vendor's code): menu items, the main menu
' and context menus. Each item is a model object shown through a plain WinForms ToolStrip item.

Imports System.Collections.ObjectModel
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls

    ''' <summary>An item of a menu, shown by the ToolStripItem it owns.</summary>
    Public MustInherit Class RadItem
        Private _visibility As ElementVisibility = ElementVisibility.Visible

        Protected Sub New(toolStripItem As ToolStripItem)
            Me.ToolStripItem = toolStripItem
        End Sub

        Friend ReadOnly Property ToolStripItem As ToolStripItem

        Public Property Tag As Object

        Public Property Name As String
            Get
                Return ToolStripItem.Name
            End Get
            Set(value As String)
                ToolStripItem.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return ToolStripItem.Text
            End Get
            Set(value As String)
                ToolStripItem.Text = value
            End Set
        End Property

        Public Property AccessibleName As String
            Get
                Return ToolStripItem.AccessibleName
            End Get
            Set(value As String)
                ToolStripItem.AccessibleName = value
            End Set
        End Property

        Public Property AccessibleDescription As String
            Get
                Return ToolStripItem.AccessibleDescription
            End Get
            Set(value As String)
                ToolStripItem.AccessibleDescription = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return ToolStripItem.Enabled
            End Get
            Set(value As Boolean)
                ToolStripItem.Enabled = value
            End Set
        End Property

        ''' <summary>Hidden and Collapsed both take the item out of its menu.</summary>
        Public Property Visibility As ElementVisibility
            Get
                Return _visibility
            End Get
            Set(value As ElementVisibility)
                _visibility = value
                ' Collapsed and Hidden both end up as Available = False here, so a hidden item
                ' gives up its place in the menu, unlike Telerik, where a Hidden element is not
                ' drawn but still keeps its space in the layout.
                ToolStripItem.Available = (value = ElementVisibility.Visible)
            End Set
        End Property
    End Class

    ''' <summary>The items of a menu or sub-menu; adding or removing one does so in the ToolStrip shown.</summary>
    Public Class RadItemOwnerCollection
        Inherits Collection(Of RadItem)

        Private ReadOnly _target As ToolStripItemCollection

        Friend Sub New(target As ToolStripItemCollection)
            _target = target
        End Sub

        Public Sub AddRange(ParamArray entries As RadItem())
            For Each entry In entries
                Add(entry)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadItem)
            MyBase.InsertItem(index, item)
            _target.Insert(index, item.ToolStripItem)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadItem)
            _target.Remove(Me(index).ToolStripItem)
            MyBase.SetItem(index, item)
            _target.Insert(index, item.ToolStripItem)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _target.Remove(Me(index).ToolStripItem)
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each entry In Me
                _target.Remove(entry.ToolStripItem)
            Next
            MyBase.ClearItems()
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    ''' <summary>What menu items and separators have in common.</summary>
    Public MustInherit Class RadMenuItemBase
        Inherits RadItem

        Protected Sub New(toolStripItem As ToolStripItem)
            MyBase.New(toolStripItem)
        End Sub
    End Class

    ''' <summary>
    ''' A clickable menu entry, with an optional sub-menu. A check-on-click item flips its
    ''' ToggleState before Click is raised; Click's sender is this item.
    ''' </summary>
    Public Class RadMenuItem
        Inherits RadMenuItemBase

        Private _toggleState As ToggleState = ToggleState.Off

        Public Event Click As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripMenuItem())
            Items = New RadItemOwnerCollection(MenuItem.DropDownItems)
            AddHandler ToolStripItem.Click, AddressOf ToolStripItemClick
        End Sub

        Private ReadOnly Property MenuItem As ToolStripMenuItem
            Get
                Return DirectCast(ToolStripItem, ToolStripMenuItem)
            End Get
        End Property

        Public ReadOnly Property Items As RadItemOwnerCollection

        Public Property CheckOnClick As Boolean

        ''' <summary>Key into the context menu's image list; the item shows its Image.</summary>
        Public Property ImageKey As String

        Public Property Image As Image
            Get
                Return MenuItem.Image
            End Get
            Set(value As Image)
                MenuItem.Image = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return _toggleState
            End Get
            Set(value As ToggleState)
                _toggleState = value
                MenuItem.Checked = (value = ToggleState.On)
            End Set
        End Property

        Public Property IsChecked As Boolean
            Get
                Return _toggleState = ToggleState.On
            End Get
            Set(value As Boolean)
                ToggleState = If(value, ToggleState.On, ToggleState.Off)
            End Set
        End Property

        Private Sub ToolStripItemClick(sender As Object, e As EventArgs)
            If CheckOnClick Then
                ToggleState = If(_toggleState = ToggleState.On, ToggleState.Off, ToggleState.On)
            End If
            RaiseEvent Click(Me, e)
        End Sub
    End Class

    ''' <summary>A line between menu items; its Text is never shown.</summary>
    Public Class RadMenuSeparatorItem
        Inherits RadMenuItemBase

        Public Sub New()
            MyBase.New(New ToolStripSeparator())
        End Sub
    End Class

    ''' <summary>The main menu bar, docked at the top of its form.</summary>
    Public Class RadMenu
        Inherits MenuStrip
        Implements ISupportInitialize

        Public Sub New()
            Items = New RadItemOwnerCollection(MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As RadItemOwnerCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A pop-up menu of RadItems.</summary>
    Public Class RadDropDownMenu
        Inherits ContextMenuStrip

        Public Sub New()
            Items = New RadItemOwnerCollection(MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As RadItemOwnerCollection
    End Class

    ''' <summary>A context menu component; Show(x, y) opens it at a screen point.</summary>
    Public Class RadContextMenu
        Inherits Component

        Public Sub New()
            DropDown = New RadDropDownMenu()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property DropDown As RadDropDownMenu

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return DropDown.Items
            End Get
        End Property

        Public Property ImageList As ImageList
            Get
                Return DropDown.ImageList
            End Get
            Set(value As ImageList)
                DropDown.ImageList = value
            End Set
        End Property

        Public Sub Show(x As Integer, y As Integer)
            DropDown.Show(New Point(x, y))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then DropDown.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
