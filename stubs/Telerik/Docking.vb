' Stand-in for Telerik's WinForms controls (not the vendor's code): the docking set. Split
' containers lay their panels out side by side or stacked, with draggable splitters; tab strips
' show their docked windows one at a time; a window can be docked, hidden, floating (in a small
' window of its own) or auto-hidden (a button at the bottom of the dock that pops it up). The
' layout is saved and loaded as plain XML (see RadDock.SaveToXml).

Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI.Localization

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' How a panel is sized in its container: a Fill panel takes the room the others leave; the
    ''' others keep the length of AbsoluteSize along the container (shared in proportion when
    ''' there is no Fill panel).
    ''' </summary>
    Public Class SplitPanelSizeInfo
        Public Property AbsoluteSize As Size = New Size(200, 200)
        Public Property SizeMode As SplitPanelSizeMode = SplitPanelSizeMode.Auto
        Public Property SplitterCorrection As Size
    End Class

    ''' <summary>A panel laid out by the RadSplitContainer that holds it.</summary>
    Public MustInherit Class SplitPanel
        Inherits Panel
        Implements ISupportInitialize

        Private _shownInLayout As Boolean = True

        Protected Sub New()
            RootElement = New RootRadElement(Me)
        End Sub

        Public ReadOnly Property SizeInfo As New SplitPanelSizeInfo()
        Public ReadOnly Property RootElement As RootRadElement

        ''' <summary>Whether the panel has anything to show; one with nothing gives its room to the others.</summary>
        Friend MustOverride ReadOnly Property HasContent As Boolean

        Friend Function IsFill() As Boolean
            If SizeInfo.SizeMode = SplitPanelSizeMode.Fill Then Return True
            Dim container = TryCast(Me, RadSplitContainer)
            Return container IsNot Nothing AndAlso container.Panels.Any(Function(p) p.HasContent AndAlso p.IsFill())
        End Function

        Friend Sub ShowInLayout(value As Boolean)
            If value <> _shownInLayout Then
                _shownInLayout = value
                Visible = value
            End If
        End Sub

        Friend Function FindDock() As RadDock
            Dim c As Control = Me
            Do While c IsNot Nothing AndAlso Not TypeOf c Is RadDock
                c = c.Parent
            Loop
            Return DirectCast(c, RadDock)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Lays its panels out in the order added: side by side (Orientation Vertical, the default) or
    ''' stacked (Horizontal), SplitterWidth apart; dragging the gap between two panels resizes them.
    ''' </summary>
    Public Class RadSplitContainer
        Inherits SplitPanel

        Friend Const MinLength As Integer = 25
        Private _orientation As Orientation = Orientation.Vertical
        Private _splitterWidth As Integer = 4
        Private _shown As New List(Of SplitPanel)
        Private _dragIndex As Integer = -1
        Private _dragFrom As Integer

        Public Property IsCleanUpTarget As Boolean

        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                PerformLayout()
            End Set
        End Property

        Public Property SplitterWidth As Integer
            Get
                Return _splitterWidth
            End Get
            Set(value As Integer)
                _splitterWidth = value
                PerformLayout()
            End Set
        End Property

        Friend ReadOnly Property Panels As List(Of SplitPanel)
            Get
                Return Controls.OfType(Of SplitPanel)().ToList()
            End Get
        End Property

        Friend Overrides ReadOnly Property HasContent As Boolean
            Get
                Return Panels.Any(Function(p) p.HasContent)
            End Get
        End Property

        Protected Overridable ReadOnly Property LayoutBounds As Rectangle
            Get
                Return ClientRectangle
            End Get
        End Property

        Private ReadOnly Property Stacked As Boolean
            Get
                Return _orientation = Orientation.Horizontal
            End Get
        End Property

        Private Function Length(s As Size) As Integer
            Return If(Stacked, s.Height, s.Width)
        End Function

        Private Function WithLength(s As Size, value As Integer) As Size
            Return If(Stacked, New Size(s.Width, value), New Size(value, s.Height))
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim shown As New List(Of SplitPanel)
            For Each p In Panels
                Dim has = p.HasContent
                p.ShowInLayout(has)
                If has Then shown.Add(p)
            Next
            _shown = shown
            If shown.Count = 0 Then Return

            Dim area = LayoutBounds
            Dim lengths = ComputeLengths(shown, Length(area.Size) - _splitterWidth * (shown.Count - 1))
            Dim pos = If(Stacked, area.Top, area.Left)
            For i = 0 To shown.Count - 1
                Dim len = Math.Max(0, lengths(i))
                If Stacked Then
                    shown(i).SetBounds(area.Left, pos, area.Width, len)
                Else
                    shown(i).SetBounds(pos, area.Top, len, area.Height)
                End If
                pos += len + _splitterWidth
            Next
        End Sub

        Private Function ComputeLengths(shown As List(Of SplitPanel), total As Integer) As Integer()
            Dim lengths(shown.Count - 1) As Integer
            Dim fill = shown.FindIndex(Function(p) p.IsFill())
            Dim sum = 0
            For i = 0 To shown.Count - 1
                If i <> fill Then
                    lengths(i) = Math.Max(MinLength, Length(shown(i).SizeInfo.AbsoluteSize))
                    sum += lengths(i)
                End If
            Next
            If fill >= 0 Then
                Dim room = total - MinLength
                If sum > room AndAlso sum > 0 Then
                    Dim scaled = 0
                    For i = 0 To shown.Count - 1
                        If i <> fill Then
                            lengths(i) = Math.Max(0, CInt(CLng(lengths(i)) * room \ sum))
                            scaled += lengths(i)
                        End If
                    Next
                    sum = scaled
                End If
                lengths(fill) = total - sum
            Else
                Dim used = 0
                For i = 0 To shown.Count - 2
                    lengths(i) = CInt(CLng(lengths(i)) * total \ sum)
                    used += lengths(i)
                Next
                lengths(shown.Count - 1) = total - used
            End If
            Return lengths
        End Function

        Private Function SplitterAt(location As Point) As Integer
            For i = 0 To _shown.Count - 2
                Dim b = _shown(i).Bounds
                Dim gap = If(Stacked, New Rectangle(b.Left, b.Bottom, b.Width, _splitterWidth), New Rectangle(b.Right, b.Top, _splitterWidth, b.Height))
                If gap.Contains(location) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                _dragIndex = SplitterAt(e.Location)
                _dragFrom = If(Stacked, e.Y, e.X)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _dragIndex < 0 Then
                Cursor = If(SplitterAt(e.Location) < 0, Cursors.Default, If(Stacked, Cursors.HSplit, Cursors.VSplit))
                Return
            End If
            Dim at = If(Stacked, e.Y, e.X)
            MoveSplitter(_dragIndex, at - _dragFrom)
            _dragFrom = at
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragIndex = -1
        End Sub

        ' Every panel keeps the length it has on screen, except the two beside the splitter, which
        ' grow and shrink by delta (a Fill panel just takes what is left).
        Private Sub MoveSplitter(index As Integer, delta As Integer)
            If index + 1 >= _shown.Count Then Return
            For Each p In _shown
                If Not p.IsFill() Then p.SizeInfo.AbsoluteSize = WithLength(p.SizeInfo.AbsoluteSize, Length(p.Size))
            Next
            Dim first = _shown(index), second = _shown(index + 1)
            If Not first.IsFill() Then first.SizeInfo.AbsoluteSize = WithLength(first.SizeInfo.AbsoluteSize, Math.Max(MinLength, Length(first.Size) + delta))
            If Not second.IsFill() Then second.SizeInfo.AbsoluteSize = WithLength(second.SizeInfo.AbsoluteSize, Math.Max(MinLength, Length(second.Size) - delta))
            PerformLayout()
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI.Docking

    Public Enum DockState
        Docked
        TabbedDocument
        Hidden
        AutoHide
        Floating
    End Enum

    <Flags>
    Public Enum AllowedDockState
        Docked = 1
        TabbedDocument = 2
        Hidden = 4
        AutoHide = 8
        Floating = 16
        All = 31
    End Enum

    Public Enum DockWindowInsertOrder
        [Default]
        InFront
        ToBack
    End Enum

    ''' <summary>
    ''' Relative is laid out here just like Auto and Absolute, from AbsoluteSize, because this stub
    ''' keeps no ratio; Telerik sizes a Relative panel from its RelativeRatio.
    ''' </summary>
    Public Enum SplitPanelSizeMode
        Auto
        Absolute
        Relative
        Fill
    End Enum

    Public Enum ContextMenuType
        DockWindow
        ActiveWindowList
    End Enum

    Public Class DockWindowEventArgs
        Inherits EventArgs

        Public Sub New(dockWindow As DockWindow)
            Me.DockWindow = dockWindow
        End Sub

        Public ReadOnly Property DockWindow As DockWindow
    End Class

    Public Delegate Sub DockWindowEventHandler(sender As Object, e As DockWindowEventArgs)

    ''' <summary>Raised before a dock context menu shows; handlers may add to MenuItems or cancel.</summary>
    Public Class ContextMenuDisplayingEventArgs
        Inherits CancelEventArgs

        Public Sub New(menuType As ContextMenuType, menuItems As List(Of RadMenuItemBase), dockWindow As DockWindow)
            Me.MenuType = menuType
            Me.MenuItems = menuItems
            Me.DockWindow = dockWindow
        End Sub

        Public ReadOnly Property MenuType As ContextMenuType
        Public ReadOnly Property MenuItems As List(Of RadMenuItemBase)
        Public ReadOnly Property DockWindow As DockWindow
    End Class

    Public Delegate Sub ContextMenuDisplayingEventHandler(sender As Object, e As ContextMenuDisplayingEventArgs)

    ''' <summary>Settings for the documents of a dock.</summary>
    Public Class DocumentManager
        Friend Sub New()
        End Sub

        ''' <summary>
        ''' Nothing in this stub reads this value, so new documents are placed the same way whatever
        ''' it is set to. In Telerik it decides where a new document's tab goes.
        ''' </summary>
        Public Property DocumentInsertOrder As DockWindowInsertOrder
    End Class

    ''' <summary>
    ''' The right-click menu of a dock window (its tab, caption or auto-hide button): one item per
    ''' allowed state, texts from the RadDock localization provider.
    ''' </summary>
    Public Class ContextMenuService
        Friend Sub New()
        End Sub

        Public Event ContextMenuDisplaying As ContextMenuDisplayingEventHandler

        Friend Sub ShowWindowMenu(window As DockWindow, screenLocation As Point)
            Dim items As New List(Of RadMenuItemBase)
            ' This menu offers no Tabbed Document item, unlike Telerik's dock window menu, so a
            ' window cannot be turned into a document from here.
            AddStateItem(items, window, DockState.Floating, AllowedDockState.Floating, "ContextMenuFloating")
            AddStateItem(items, window, DockState.Docked, AllowedDockState.Docked, "ContextMenuDockable")
            AddStateItem(items, window, DockState.AutoHide, AllowedDockState.AutoHide, "ContextMenuAutoHide")
            AddStateItem(items, window, DockState.Hidden, AllowedDockState.Hidden, "ContextMenuHide")
            Dim args As New ContextMenuDisplayingEventArgs(ContextMenuType.DockWindow, items, window)
            RaiseEvent ContextMenuDisplaying(Me, args)
            If args.Cancel OrElse args.MenuItems.Count = 0 Then Return
            Dim menu As New RadDropDownMenu()
            For Each item In args.MenuItems
                menu.Items.Add(item)
            Next
            menu.Show(screenLocation)
        End Sub

        Private Shared Sub AddStateItem(items As List(Of RadMenuItemBase), window As DockWindow, state As DockState, allowed As AllowedDockState, textId As String)
            If (window.AllowedDockState And allowed) = 0 Then Return
            Dim item As New RadMenuItem()
            item.Text = LocalizationProvider(Of RadDockLocalizationProvider).CurrentProvider.GetLocalizedString(textId)
            item.ToggleState = If(window.DockState = state, ToggleState.On, ToggleState.Off)
            item.Enabled = window.DockState <> state
            AddHandler item.Click, Sub(sender, e) window.ChangeState(state)
            items.Add(item)
        End Sub
    End Class

    ''' <summary>
    ''' A window of the dock. It lives in the tab strip it was added to; Hide() and Show() take it
    ''' out of and back into that strip, and every change of DockState is reported by the dock's
    ''' DockStateChanged.
    ''' </summary>
    Public Class DockWindow
        Inherits Panel

        Private _dockState As DockState = DockState.Docked
        Private _image As Image
        Private _toolTipText As String
        Private _floatingForm As Form
        Friend FloatingBounds As Rectangle

        Public Property Caption As String
        Public Property PreviousDockState As DockState = DockState.Docked
        Public Property AllowedDockState As AllowedDockState = AllowedDockState.All

        Public ReadOnly Property DockState As DockState
            Get
                Return _dockState
            End Get
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                HomeStrip?.RefreshTabs()
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return _toolTipText
            End Get
            Set(value As String)
                _toolTipText = value
                HomeStrip?.RefreshTabs()
            End Set
        End Property

        ''' <summary>The tab strip the window belongs to, wherever it is shown.</summary>
        Friend Property HomeStrip As DockTabStrip

        Friend ReadOnly Property OwnerDock As RadDock
            Get
                Return HomeStrip?.FindDock()
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            HomeStrip?.RefreshTabs()
            OwnerDock?.RefreshAutoHideBar()
            If _floatingForm IsNot Nothing Then _floatingForm.Text = Text
        End Sub

        ''' <summary>Docks a hidden or auto-hidden window again and brings it to the front of its strip.</summary>
        Public Shadows Sub Show()
            If _dockState = DockState.Hidden OrElse _dockState = DockState.AutoHide Then ChangeState(DockState.Docked)
            If _dockState = DockState.Docked Then HomeStrip?.SelectWindow(Me)
        End Sub

        Public Shadows Sub Hide()
            ChangeState(DockState.Hidden)
        End Sub

        Friend Sub ChangeState(state As DockState)
            If state = _dockState Then Return
            Dim previous = _dockState
            _dockState = state
            PreviousDockState = previous
            Dim owner = OwnerDock
            If HomeStrip Is Nothing Then Return

            If previous = DockState.AutoHide Then owner?.RemoveAutoHide(Me)
            Select Case state
                Case DockState.Floating
                    ShowFloating(owner)
                Case DockState.AutoHide
                    If owner IsNot Nothing Then owner.AddAutoHide(Me) Else HomeStrip.Controls.Add(Me)
                ' A TabbedDocument window is only put back in its own strip, and DockedWindows
                ' counts only Docked windows, so it gets no tab and stays out of sight. Telerik
                ' moves such a window into the document area.
                Case Else
                    HomeStrip.Controls.Add(Me)
            End Select
            If previous = DockState.Floating Then CloseFloatingForm()
            HomeStrip.RefreshTabs()
            If owner IsNot Nothing Then
                owner.PerformLayout()
                owner.OnDockStateChanged(Me)
            End If
        End Sub

        Friend Function CurrentFloatingBounds() As Rectangle
            If _floatingForm IsNot Nothing Then FloatingBounds = _floatingForm.Bounds
            Return FloatingBounds
        End Function

        Private Sub ShowFloating(owner As RadDock)
            ' Each floating window gets a plain Form of its own that cannot be dragged back into
            ' the dock, whereas Telerik's floating windows can be redocked by dragging.
            Dim form As New Form()
            form.FormBorderStyle = FormBorderStyle.SizableToolWindow
            form.ShowInTaskbar = False
            form.StartPosition = FormStartPosition.Manual
            form.Text = Text
            If FloatingBounds.Width < RadSplitContainer.MinLength OrElse FloatingBounds.Height < RadSplitContainer.MinLength Then
                FloatingBounds = New Rectangle(Cursor.Position, New Size(Math.Max(300, Math.Min(640, Width)), Math.Max(300, Math.Min(480, Height))))
            End If
            form.Bounds = FloatingBounds
            form.Controls.Add(Me)
            Dock = DockStyle.Fill
            Visible = True
            AddHandler form.FormClosing, AddressOf FloatingFormClosing
            _floatingForm = form
            form.Show(If(owner Is Nothing, Nothing, owner.FindForm()))
        End Sub

        Private Sub CloseFloatingForm()
            If _floatingForm Is Nothing Then Return
            Dim form = _floatingForm
            FloatingBounds = form.Bounds
            _floatingForm = Nothing
            RemoveHandler form.FormClosing, AddressOf FloatingFormClosing
            form.Dispose()
        End Sub

        ' Closing the floating window by hand hides the dock window; when the program closes it,
        ' the dock window goes back to its strip (still Floating) so it is not disposed with it.
        Private Sub FloatingFormClosing(sender As Object, e As FormClosingEventArgs)
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                Hide()
            Else
                FloatingBounds = _floatingForm.Bounds
                _floatingForm = Nothing
                HomeStrip.Controls.Add(Me)
                HomeStrip.RefreshTabs()
            End If
        End Sub
    End Class

    Public Class ToolWindow
        Inherits DockWindow
    End Class

    ''' <summary>
    ''' Shows its docked windows one at a time, the one chosen by the tabs below (shown when there
    ''' is more than one window, or for documents when the dock shows document tabs).
    ''' </summary>
    Public MustInherit Class DockTabStrip
        Inherits SplitPanel

        Private Const BarHeight As Integer = 24
        Friend ReadOnly Windows As New List(Of DockWindow)
        Private _selected As DockWindow
        Private ReadOnly _tabs As New ToolStrip()
        Private _tabsShown As Boolean

        Protected Sub New()
            _tabs.GripStyle = ToolStripGripStyle.Hidden
            _tabs.AutoSize = False
            _tabs.LayoutStyle = ToolStripLayoutStyle.Flow
            _tabs.Visible = False
            Controls.Add(_tabs)
        End Sub

        ''' <summary>The bar above the windows (title and buttons), or Nothing.</summary>
        Protected Overridable ReadOnly Property CaptionBar As ToolStrip
            Get
                Return Nothing
            End Get
        End Property

        Protected MustOverride Function TabsVisible(windowCount As Integer) As Boolean

        Friend ReadOnly Property SelectedWindow As DockWindow
            Get
                Return _selected
            End Get
        End Property

        ''' <summary>Index of the front window among the docked ones.</summary>
        Public Property SelectedIndex As Integer
            Get
                Return DockedWindows().IndexOf(_selected)
            End Get
            Set(value As Integer)
                Dim docked = DockedWindows()
                If value >= 0 AndAlso value < docked.Count Then SelectWindow(docked(value))
            End Set
        End Property

        Friend Overrides ReadOnly Property HasContent As Boolean
            Get
                Return DockedWindows().Count > 0
            End Get
        End Property

        Friend Function DockedWindows() As List(Of DockWindow)
            Return Windows.Where(Function(w) w.DockState = DockState.Docked AndAlso w.Parent Is Me).ToList()
        End Function

        ' A window added here (by the designer, or moved by a layout load) joins this strip.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim window = TryCast(e.Control, DockWindow)
            If window Is Nothing Then Return
            window.Dock = DockStyle.None
            If window.HomeStrip IsNot Me Then
                Dim oldStrip = window.HomeStrip
                oldStrip?.Windows.Remove(window)
                oldStrip?.RefreshTabs()
                Windows.Add(window)
                window.HomeStrip = Me
            End If
            RefreshTabs()
        End Sub

        ''' <summary>Makes the window a member of this strip at that position.</summary>
        Friend Sub Adopt(window As DockWindow, index As Integer)
            If window.HomeStrip IsNot Me Then
                If window.DockState = DockState.Docked OrElse window.DockState = DockState.Hidden Then
                    Controls.Add(window)
                Else
                    window.HomeStrip?.Windows.Remove(window)
                    window.HomeStrip?.RefreshTabs()
                    Windows.Add(window)
                    window.HomeStrip = Me
                End If
            End If
            Windows.Remove(window)
            Windows.Insert(Math.Min(index, Windows.Count), window)
        End Sub

        Friend Sub RefreshTabs()
            Dim docked = DockedWindows()
            If _selected Is Nothing OrElse Not docked.Contains(_selected) Then _selected = docked.FirstOrDefault()
            _tabs.Items.Clear()
            For Each window In docked
                Dim tab As New ToolStripButton(window.Text, window.Image)
                tab.ToolTipText = window.ToolTipText
                tab.Tag = window
                AddHandler tab.MouseDown, AddressOf TabMouseDown
                _tabs.Items.Add(tab)
            Next
            _tabsShown = TabsVisible(docked.Count)
            _tabs.Visible = _tabsShown
            SelectWindow(_selected)
            PerformLayout()
            ' The containers above may now have to give this strip's room to others, or take it back.
            Dim container = TryCast(Parent, RadSplitContainer)
            Do While container IsNot Nothing
                container.PerformLayout()
                container = TryCast(container.Parent, RadSplitContainer)
            Loop
        End Sub

        Friend Sub SelectWindow(window As DockWindow)
            _selected = window
            For Each tab As ToolStripItem In _tabs.Items
                DirectCast(tab, ToolStripButton).Checked = (tab.Tag Is window)
            Next
            For Each w In Windows
                If w.Parent Is Me Then w.Visible = (w Is window)
            Next
            OnSelectedWindowChanged()
        End Sub

        Protected Overridable Sub OnSelectedWindowChanged()
        End Sub

        Friend Sub ShowWindowMenu(window As DockWindow)
            If window Is Nothing Then Return
            Dim owner = FindDock()
            If owner IsNot Nothing Then owner.GetService(Of ContextMenuService)().ShowWindowMenu(window, Cursor.Position)
        End Sub

        Private Sub TabMouseDown(sender As Object, e As MouseEventArgs)
            Dim window = DirectCast(DirectCast(sender, ToolStripItem).Tag, DockWindow)
            If e.Button = MouseButtons.Right Then
                ShowWindowMenu(window)
            Else
                SelectWindow(window)
            End If
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim area = ClientRectangle
            If CaptionBar IsNot Nothing Then
                CaptionBar.SetBounds(area.Left, area.Top, area.Width, BarHeight)
                area.Y += BarHeight
                area.Height -= BarHeight
            End If
            If _tabsShown Then
                ' The tabs wrap onto more rows when they do not fit in one.
                Dim height = Math.Max(BarHeight, _tabs.GetPreferredSize(New Size(area.Width, 0)).Height)
                _tabs.SetBounds(area.Left, area.Bottom - height, area.Width, height)
                area.Height -= height
            End If
            For Each w In Windows
                If w.Parent Is Me Then w.SetBounds(area.Left, area.Top, area.Width, Math.Max(0, area.Height))
            Next
        End Sub
    End Class

    ''' <summary>A tab strip of tool windows, with a title bar holding auto-hide and close buttons.</summary>
    Public Class ToolTabStrip
        Inherits DockTabStrip

        Private ReadOnly _caption As New ToolStrip()
        Private ReadOnly _title As New ToolStripLabel()
        Private ReadOnly _close As New ToolStripButton("x")
        ''' <summary>
        ''' The caption holds only close and auto-hide buttons. Telerik's tool caption also has a
        ''' button that opens the window's position menu; here that menu opens only on a right
        ''' click.
        ''' </summary>
        Private ReadOnly _autoHide As New ToolStripButton("-")

        Public Sub New()
            _caption.GripStyle = ToolStripGripStyle.Hidden
            _caption.AutoSize = False
            _caption.CanOverflow = False
            _title.AutoSize = False
            _title.TextAlign = ContentAlignment.MiddleLeft
            _close.Alignment = ToolStripItemAlignment.Right
            _autoHide.Alignment = ToolStripItemAlignment.Right
            _caption.Items.AddRange(New ToolStripItem() {_title, _close, _autoHide})
            Controls.Add(_caption)
            AddHandler _close.Click, Sub(s, e) SelectedWindow?.Hide()
            AddHandler _autoHide.Click, AddressOf AutoHideClick
            AddHandler _caption.MouseDown, AddressOf CaptionMouseDown
            AddHandler _title.MouseDown, AddressOf CaptionMouseDown
        End Sub

        Protected Overrides ReadOnly Property CaptionBar As ToolStrip
            Get
                Return _caption
            End Get
        End Property

        Protected Overrides Function TabsVisible(windowCount As Integer) As Boolean
            Return windowCount > 1
        End Function

        ' The title takes what the two buttons leave, so they always show.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            If _title IsNot Nothing Then _title.Width = Math.Max(0, Width - 64)
            MyBase.OnLayout(e)
        End Sub

        Protected Overrides Sub OnSelectedWindowChanged()
            Dim window = SelectedWindow
            Dim texts = LocalizationProvider(Of RadDockLocalizationProvider).CurrentProvider
            _title.Text = If(window Is Nothing, "", window.Text)
            _close.ToolTipText = texts.GetLocalizedString("ToolTabStripCloseButton")
            _autoHide.ToolTipText = texts.GetLocalizedString("ToolTabStripUnpinButton")
            _close.Enabled = window IsNot Nothing AndAlso (window.AllowedDockState And AllowedDockState.Hidden) <> 0
            _autoHide.Enabled = window IsNot Nothing AndAlso (window.AllowedDockState And AllowedDockState.AutoHide) <> 0
        End Sub

        Private Sub AutoHideClick(sender As Object, e As EventArgs)
            SelectedWindow?.ChangeState(DockState.AutoHide)
        End Sub

        Private Sub CaptionMouseDown(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then ShowWindowMenu(SelectedWindow)
        End Sub
    End Class

    ''' <summary>A tab strip of documents; its tabs show only when the dock's DocumentTabsVisible is on.</summary>
    Public Class DocumentTabStrip
        Inherits DockTabStrip

        Protected Overrides Function TabsVisible(windowCount As Integer) As Boolean
            Dim owner = FindDock()
            Return windowCount > 0 AndAlso (owner Is Nothing OrElse owner.DocumentTabsVisible)
        End Function
    End Class

    ''' <summary>The container of the document strips; it always keeps its place.</summary>
    Public Class DocumentContainer
        Inherits RadSplitContainer

        Friend Overrides ReadOnly Property HasContent As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The docking area: its split containers side by side (the one holding the main document
    ''' container fills the room the others leave), an auto-hide bar at the bottom, and the
    ''' layout saved and loaded as XML.
    ''' </summary>
    Public Class RadDock
        Inherits RadSplitContainer

        Private Const BarHeight As Integer = 24
        Private ReadOnly _contextMenuService As New ContextMenuService()
        Private ReadOnly _autoHideBar As New ToolStrip()
        Private ReadOnly _autoHidePopup As New Panel()
        Private _popupWindow As DockWindow
        Private _activeWindow As DockWindow
        Private _documentTabsVisible As Boolean = True

        Public Event DockStateChanged As DockWindowEventHandler

        Public Sub New()
            _autoHideBar.GripStyle = ToolStripGripStyle.Hidden
            _autoHideBar.AutoSize = False
            _autoHideBar.Visible = False
            _autoHidePopup.BorderStyle = BorderStyle.FixedSingle
            _autoHidePopup.Visible = False
            Controls.Add(_autoHideBar)
            Controls.Add(_autoHidePopup)
            AddHandler _autoHidePopup.Leave, Sub(s, e) HidePopup()
        End Sub

        Public ReadOnly Property DocumentManager As New DocumentManager()
        Public Property MainDocumentContainer As DocumentContainer
        ''' <summary>
        ''' Nothing in this stub reads this flag, so document tabs never get close buttons. In
        ''' Telerik it shows a close button on them.
        ''' </summary>
        Public Property ShowDocumentCloseButton As Boolean

        Public Property DocumentTabsVisible As Boolean
            Get
                Return _documentTabsVisible
            End Get
            Set(value As Boolean)
                _documentTabsVisible = value
                For Each strip In AllStrips()
                    strip.RefreshTabs()
                Next
            End Set
        End Property

        ''' <summary>The window brought to the front of its strip.</summary>
        Public Property ActiveWindow As DockWindow
            Get
                Return _activeWindow
            End Get
            Set(value As DockWindow)
                _activeWindow = value
                If value IsNot Nothing AndAlso value.HomeStrip IsNot Nothing AndAlso value.DockState = DockState.Docked Then value.HomeStrip.SelectWindow(value)
            End Set
        End Property

        ''' <summary>The dock's service of type T (the ContextMenuService), or Nothing.</summary>
        Public Overloads Function GetService(Of T As Class)() As T
            ' Only the ContextMenuService is kept, so asking for any other service type gives
            ' Nothing. Telerik's RadDock also registers further services, such as the
            ' drag-and-drop and redock services.
            Return TryCast(_contextMenuService, T)
        End Function

        Friend Sub OnDockStateChanged(window As DockWindow)
            RaiseEvent DockStateChanged(Me, New DockWindowEventArgs(window))
        End Sub

        Protected Overrides ReadOnly Property LayoutBounds As Rectangle
            Get
                Dim area = DisplayRectangle
                If _autoHideBar.Items.Count > 0 Then area.Height -= BarHeight
                Return area
            End Get
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim area = LayoutBounds
            ' Every auto-hidden window gets its button in this one bar along the bottom. Telerik
            ' puts the auto-hide tabs on the edge of the dock where the window was docked.
            _autoHideBar.SetBounds(area.Left, area.Bottom, area.Width, BarHeight)
            If _popupWindow IsNot Nothing Then PlacePopup(area)
        End Sub

        Friend Function AllStrips() As List(Of DockTabStrip)
            Dim strips As New List(Of DockTabStrip)
            CollectStrips(Me, strips)
            Return strips
        End Function

        Private Shared Sub CollectStrips(container As RadSplitContainer, strips As List(Of DockTabStrip))
            For Each p In container.Panels
                If TypeOf p Is DockTabStrip Then strips.Add(DirectCast(p, DockTabStrip))
                If TypeOf p Is RadSplitContainer Then CollectStrips(DirectCast(p, RadSplitContainer), strips)
            Next
        End Sub

#Region "Auto hide"

        Friend Sub AddAutoHide(window As DockWindow)
            _autoHidePopup.Controls.Add(window)
            window.Dock = DockStyle.Fill
            window.Visible = False
            RefreshAutoHideBar()
        End Sub

        Friend Sub RemoveAutoHide(window As DockWindow)
            If _popupWindow Is window Then HidePopup()
            window.Dock = DockStyle.None
            RefreshAutoHideBar()
        End Sub

        Friend Sub RefreshAutoHideBar()
            _autoHideBar.Items.Clear()
            For Each window In _autoHidePopup.Controls.OfType(Of DockWindow)().Where(Function(w) w.DockState = DockState.AutoHide)
                Dim button As New ToolStripButton(window.Text, window.Image)
                button.ToolTipText = window.ToolTipText
                button.Tag = window
                AddHandler button.MouseDown, AddressOf AutoHideButtonMouseDown
                _autoHideBar.Items.Add(button)
            Next
            _autoHideBar.Visible = _autoHideBar.Items.Count > 0
            PerformLayout()
        End Sub

        ' A click pops the window up over the dock (again to put it away); a right click gives its menu.
        Private Sub AutoHideButtonMouseDown(sender As Object, e As MouseEventArgs)
            Dim window = DirectCast(DirectCast(sender, ToolStripItem).Tag, DockWindow)
            If e.Button = MouseButtons.Right Then
                _contextMenuService.ShowWindowMenu(window, Cursor.Position)
            ElseIf _popupWindow Is window Then
                HidePopup()
            Else
                _popupWindow = window
                For Each w As Control In _autoHidePopup.Controls
                    w.Visible = (w Is window)
                Next
                PlacePopup(LayoutBounds)
                _autoHidePopup.Visible = True
                _autoHidePopup.BringToFront()
                window.SelectNextControl(Nothing, True, True, True, True)
            End If
        End Sub

        ' The window pops up where its strip last stood: a narrow strip as a full-height column at
        ' its side of the dock, a wide one as a band along the bottom.
        Private Sub PlacePopup(area As Rectangle)
            Dim strip = _popupWindow.HomeStrip
            Dim home = RectangleToClient(strip.Parent.RectangleToScreen(strip.Bounds))
            If home.Width < area.Width \ 2 Then
                Dim width = Math.Min(area.Width, Math.Max(150, home.Width))
                Dim left = If(home.Left + home.Width \ 2 > area.Left + area.Width \ 2, area.Right - width, area.Left)
                _autoHidePopup.SetBounds(left, area.Top, width, area.Height)
            Else
                Dim height = Math.Min(area.Height, Math.Max(150, home.Height))
                _autoHidePopup.SetBounds(area.Left, area.Bottom - height, area.Width, height)
            End If
        End Sub

        Private Sub HidePopup()
            _popupWindow = Nothing
            _autoHidePopup.Visible = False
        End Sub

#End Region

#Region "Layout XML"

        ' The layout file:
        ' <DockLayout>
        '   <SplitContainer name="..." size="w,h">         a RadSplitContainer or DocumentContainer
        '     <TabStrip name="..." size="w,h" selected="window name">
        '       <Window name="..." state="Docked|Hidden|Floating|AutoHide" [bounds="x,y,w,h"] />
        ' Sizes are SizeInfo.AbsoluteSize; windows are listed in tab order; bounds are those of a
        ' floating window. Loading matches panels and windows by name and leaves alone what it
        ' does not name.

        Public Sub SaveToXml(fileName As String)
            Using stream = File.Create(fileName)
                SaveToXml(stream)
            End Using
        End Sub

        Public Sub SaveToXml(stream As Stream)
            Dim root As New XElement("DockLayout")
            For Each p In Panels
                root.Add(PanelElement(p))
            Next
            Call New XDocument(root).Save(stream)
        End Sub

        ''' <summary>Loads a layout file; a name that is empty or of no file does nothing.</summary>
        Public Sub LoadFromXml(fileName As String)
            If String.IsNullOrEmpty(fileName) OrElse Not File.Exists(fileName) Then Return
            Using stream = File.OpenRead(fileName)
                LoadFromXml(stream)
            End Using
        End Sub

        ''' <summary>Loads a layout; Nothing, or XML of another kind, does nothing.</summary>
        Public Sub LoadFromXml(stream As Stream)
            If stream Is Nothing Then Return
            Dim root = XDocument.Load(stream).Root
            If root Is Nothing OrElse root.Name.LocalName <> "DockLayout" Then Return

            Dim panels As New List(Of SplitPanel)
            CollectPanels(Me, panels)
            Dim windows = AllStrips().SelectMany(Function(s) s.Windows).ToList()
            Dim selections As New List(Of KeyValuePair(Of DockTabStrip, String))
            For Each element In root.Descendants()
                Dim name = CStr(element.Attribute("name"))
                Dim panel = panels.FirstOrDefault(Function(p) p.Name = name)
                If panel Is Nothing OrElse (element.Name.LocalName <> "SplitContainer" AndAlso element.Name.LocalName <> "TabStrip") Then Continue For
                Dim size = ParseNumbers(CStr(element.Attribute("size")), 2)
                If size IsNot Nothing Then panel.SizeInfo.AbsoluteSize = New Size(size(0), size(1))
                Dim strip = TryCast(panel, DockTabStrip)
                If strip Is Nothing Then Continue For
                Dim index = 0
                For Each windowElement In element.Elements("Window")
                    Dim windowName = CStr(windowElement.Attribute("name"))
                    Dim window = windows.FirstOrDefault(Function(w) w.Name = windowName)
                    Dim state As DockState
                    If window Is Nothing OrElse Not [Enum].TryParse(CStr(windowElement.Attribute("state")), state) Then Continue For
                    strip.Adopt(window, index)
                    index += 1
                    Dim bounds = ParseNumbers(CStr(windowElement.Attribute("bounds")), 4)
                    If bounds IsNot Nothing Then window.FloatingBounds = New Rectangle(bounds(0), bounds(1), bounds(2), bounds(3))
                    window.ChangeState(state)
                Next
                selections.Add(New KeyValuePair(Of DockTabStrip, String)(strip, CStr(element.Attribute("selected"))))
            Next
            For Each selection In selections
                selection.Key.RefreshTabs()
                Dim chosen = selection.Key.DockedWindows().FirstOrDefault(Function(w) w.Name = selection.Value)
                If chosen IsNot Nothing Then selection.Key.SelectWindow(chosen)
            Next
            PerformLayout()
        End Sub

        Private Function PanelElement(panel As SplitPanel) As XElement
            Dim strip = TryCast(panel, DockTabStrip)
            Dim element As New XElement(If(strip Is Nothing, "SplitContainer", "TabStrip"),
                                        New XAttribute("name", panel.Name),
                                        New XAttribute("size", FormatNumbers(panel.SizeInfo.AbsoluteSize.Width, panel.SizeInfo.AbsoluteSize.Height)))
            If strip Is Nothing Then
                For Each child In DirectCast(panel, RadSplitContainer).Panels
                    element.Add(PanelElement(child))
                Next
                Return element
            End If
            If strip.SelectedWindow IsNot Nothing Then element.Add(New XAttribute("selected", strip.SelectedWindow.Name))
            For Each window In strip.Windows
                Dim windowElement As New XElement("Window", New XAttribute("name", window.Name), New XAttribute("state", window.DockState.ToString()))
                If window.DockState = DockState.Floating Then
                    Dim b = window.CurrentFloatingBounds()
                    windowElement.Add(New XAttribute("bounds", FormatNumbers(b.X, b.Y, b.Width, b.Height)))
                End If
                element.Add(windowElement)
            Next
            Return element
        End Function

        Private Shared Sub CollectPanels(container As RadSplitContainer, panels As List(Of SplitPanel))
            For Each p In container.Panels
                panels.Add(p)
                If TypeOf p Is RadSplitContainer Then CollectPanels(DirectCast(p, RadSplitContainer), panels)
            Next
        End Sub

        Private Shared Function FormatNumbers(ParamArray values As Integer()) As String
            Return String.Join(",", values.Select(Function(v) v.ToString(CultureInfo.InvariantCulture)))
        End Function

        ' The count numbers of a "1,2,..." attribute, or Nothing when it is missing or malformed.
        Private Shared Function ParseNumbers(text As String, count As Integer) As Integer()
            If text Is Nothing Then Return Nothing
            Dim parts = text.Split(","c)
            If parts.Length <> count Then Return Nothing
            Dim values(count - 1) As Integer
            For i = 0 To count - 1
                If Not Integer.TryParse(parts(i).Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, values(i)) Then Return Nothing
            Next
            Return values
        End Function

#End Region
    End Class

End Namespace
