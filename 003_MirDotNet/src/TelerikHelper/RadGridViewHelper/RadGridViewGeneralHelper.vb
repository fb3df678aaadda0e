' Pins a grid column to one width by setting its minimum, maximum and current width to the same
' value.
Imports Telerik.WinControls.UI

Namespace TelerikHelper.RadGridViewHelper
    Friend Class RadGridViewGeneralHelper
        Public Shared Sub SetRadGridColumnFixedWidth(ByVal column As GridViewColumn, ByVal width As Integer)
            column.MinWidth = width
            column.MaxWidth = width
            column.Width = width
        End Sub
    End Class
End Namespace
