Class ColourPickerControl
    Inherits Telerik.WinControls.UI.RadColorSelector

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
