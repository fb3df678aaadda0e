' Stand-in for Telerik's WinForms controls (not the vendor's code): event arguments and their
' delegates for toggles and the colour selector.

Namespace Telerik.WinControls.UI

    ''' <summary>Raised by radio buttons and check boxes after their ToggleState changed.</summary>
    Public Class StateChangedEventArgs
        Inherits EventArgs

        Public Sub New(toggleState As Telerik.WinControls.Enumerations.ToggleState)
            Me.ToggleState = toggleState
        End Sub

        Public ReadOnly Property ToggleState As Telerik.WinControls.Enumerations.ToggleState
    End Class

    Public Delegate Sub StateChangedEventHandler(sender As Object, args As StateChangedEventArgs)

End Namespace

Namespace Telerik.WinControls

    ''' <summary>Raised by the colour selector's OK and Cancel buttons.</summary>
    Public Class ColorChangedEventArgs
        Inherits EventArgs

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public ReadOnly Property Color As Color
    End Class

    Public Delegate Sub ColorChangedEventHandler(sender As Object, args As ColorChangedEventArgs)

End Namespace
