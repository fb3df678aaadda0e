' Stand-in for Telerik's WinForms controls (not the vendor's code): the element objects the
' designers reach through .RootElement and .DropDownListElement.

Namespace Telerik.WinControls

    ''' <summary>
    ''' The root element of a control. The designers set its size and layout hints next to the
    ''' control's own MinimumSize and Padding, so those are kept as set; ForeColor is the control's.
    ''' </summary>
    Public Class RootRadElement
        Private ReadOnly _owner As Control

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property MinSize As Size
        Public Property Padding As Padding
        Public Property ApplyShapeToControl As Boolean
        Public Property AutoSizeMode As RadAutoSizeMode
        Public Property StretchVertically As Boolean

        Public Property ForeColor As Color
            Get
                Return _owner.ForeColor
            End Get
            Set(value As Color)
                _owner.ForeColor = value
            End Set
        End Property
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    ''' <summary>The list part of a RadDropDownList: its item height is the combo box's.</summary>
    Public Class RadDropDownListElement
        Private ReadOnly _owner As ComboBox

        Public Sub New(owner As ComboBox)
            _owner = owner
        End Sub

        Public Property ItemHeight As Integer
            Get
                Return _owner.ItemHeight
            End Get
            Set(value As Integer)
                _owner.ItemHeight = value
            End Set
        End Property
    End Class

End Namespace
