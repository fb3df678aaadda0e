' Stand-in for Telerik's WinForms controls (not the vendor's code): the localization providers
' that give controls their texts.

Namespace Telerik.WinControls.Localization

    ''' <summary>
    ''' Holds the provider that controls of one kind ask for their texts; a program replaces it
    ''' with its own subclass to translate them.
    ''' </summary>
    Public MustInherit Class LocalizationProvider(Of T As {Class, New})
        Private Shared _current As T

        Public Shared Event CurrentProviderChanged As EventHandler

        Public Shared Property CurrentProvider As T
            Get
                If _current Is Nothing Then _current = New T()
                Return _current
            End Get
            Set(value As T)
                _current = value
                RaiseEvent CurrentProviderChanged(Nothing, EventArgs.Empty)
            End Set
        End Property

        Public MustOverride Function GetLocalizedString(id As String) As String
    End Class

End Namespace

Namespace Telerik.WinControls.UI.Localization

    ''' <summary>English texts of the docking controls' menus and buttons.</summary>
    Public Class RadDockLocalizationProvider
        Inherits Telerik.WinControls.Localization.LocalizationProvider(Of RadDockLocalizationProvider)

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "ContextMenuFloating" : Return "Floating"
                Case "ContextMenuDockable" : Return "Dockable"
                Case "ContextMenuTabbedDocument" : Return "Tabbed Document"
                Case "ContextMenuAutoHide" : Return "Auto Hide"
                Case "ContextMenuHide" : Return "Hide"
                Case "ToolTabStripCloseButton" : Return "Close"
                Case "ToolTabStripUnpinButton" : Return "Auto Hide"
                Case Else : Return String.Empty
            End Select
        End Function
    End Class

End Namespace
