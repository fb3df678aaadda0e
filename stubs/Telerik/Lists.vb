' Stand-in for Telerik's WinForms controls (not the vendor's code): the drop-down list, the list
' control and their data items, on the plain combo box and list box.

Imports System.Collections
Imports System.Collections.ObjectModel
Imports Telerik.WinControls.UI.Data

Namespace Telerik.WinControls.UI

    ''' <summary>One entry of a list: the Text shown and the Value it stands for.</summary>
    Public Class RadListDataItem
        Private _text As String = String.Empty
        Friend Owner As RadListDataItemCollection

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Sub New(text As String, value As Object)
            Me.Text = text
            Me.Value = value
        End Sub

        ''' <summary>Changing the text of an item already in a list redraws it there.</summary>
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.Refresh(Me)
            End Set
        End Property

        Public Property Value As Object
        Public Property TextWrap As Boolean

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>
    ''' A combo box holding RadListDataItems. The type's full name is compared by the program's
    ''' DPI helper, so it must stay Telerik.WinControls.UI.RadDropDownList.
    ''' </summary>
    Public Class RadDropDownList
        Inherits ComboBox
        Implements ISupportInitialize

        ''' <summary>
        ''' Keeps its size when the form scales to its font (only its place moves), as the program's
        ''' Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay expects: it then sizes it once.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        End Sub

        Public Sub New()
            Items = New RadListDataItemCollection(MyBase.Items)
            DropDownListElement = New RadDropDownListElement(Me)
        End Sub

        Public Shadows ReadOnly Property Items As RadListDataItemCollection
        Public ReadOnly Property DropDownListElement As RadDropDownListElement

        ''' <summary>The Value of the selected item, or Nothing when none is selected.</summary>
        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return If(SelectedIndex >= 0, Items(SelectedIndex).Value, Nothing)
            End Get
        End Property

        Public Shadows Property DropDownStyle As RadDropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, RadDropDownStyle.DropDownList, RadDropDownStyle.DropDown)
            End Get
            Set(value As RadDropDownStyle)
                MyBase.DropDownStyle = If(value = RadDropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Property DefaultItemsCountInDropDown As Integer
            Get
                Return MaxDropDownItems
            End Get
            Set(value As Integer)
                MaxDropDownItems = value
            End Set
        End Property

        ''' <summary>The plain combo box opens without animation and shows no item images.</summary>
        Public Property DropDownAnimationEasing As RadEasingType
        Public Property DropDownAnimationEnabled As Boolean
        Public Property DropDownAnimationFrames As Integer
        Public Property ShowImageInEditorArea As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A list box holding RadListDataItems; SelectedValueChanged follows every selection change.
    ''' The type's full name is compared by the program's DPI helper.
    ''' </summary>
    Public Class RadListControl
        Inherits ListBox
        Implements ISupportInitialize

        ''' <summary>
        ''' Keeps its size when the form scales to its font (only its place moves), as the program's
        ''' Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay expects: it then sizes it once.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        End Sub

        Public Sub New()
            Items = New RadListDataItemCollection(MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As RadListDataItemCollection

        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return If(SelectedIndex >= 0, Items(SelectedIndex).Value, Nothing)
            End Get
        End Property

        ''' <summary>Items stay in the order they are added.</summary>
        Public Property CaseSensitiveSort As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI.Data

    ''' <summary>The typed items of a list, kept in step with the WinForms control's own items.</summary>
    Public Class RadListDataItemCollection
        Inherits Collection(Of RadListDataItem)

        Private ReadOnly _shown As IList

        Public Sub New(shown As IList)
            _shown = shown
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadListDataItem)
            MyBase.InsertItem(index, item)
            item.Owner = Me
            _shown.Insert(index, item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadListDataItem)
            Me(index).Owner = Nothing
            MyBase.SetItem(index, item)
            item.Owner = Me
            _shown(index) = item
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _shown.RemoveAt(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each entry In Me
                entry.Owner = Nothing
            Next
            MyBase.ClearItems()
            _shown.Clear()
        End Sub

        Friend Sub Refresh(item As RadListDataItem)
            Dim index = IndexOf(item)
            If index >= 0 Then _shown(index) = item
        End Sub
    End Class

End Namespace
