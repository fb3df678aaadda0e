' Stand-in for Telerik's WinForms controls (not the vendor's code): the enums the program uses
' outside the grid, the menus and the docking set.

Namespace Telerik.WinControls.Enumerations

    ''' <summary>State of a toggle (radio button, check box, check-on-click menu item).</summary>
    Public Enum ToggleState
        Off
        [On]
        Indeterminate
    End Enum

End Namespace

Namespace Telerik.WinControls

    ''' <summary>Visible shows an element; Hidden keeps its space; Collapsed takes it out.</summary>
    Public Enum ElementVisibility
        Visible
        Hidden
        Collapsed
    End Enum

    Public Enum RadAutoSizeMode
        Auto
        WrapAroundChildren
        FitToAvailableSize
    End Enum

    Public Enum RadEasingType
        [Default]
        Linear
        InQuad
        OutQuad
        InOutQuad
    End Enum

    ''' <summary>DropDown lets the user type; DropDownList only picks from the list.</summary>
    Public Enum RadDropDownStyle
        DropDown
        DropDownList
    End Enum

End Namespace
