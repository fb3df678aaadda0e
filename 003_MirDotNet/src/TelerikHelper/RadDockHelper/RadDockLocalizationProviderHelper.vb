' Supplies the docking control's display text: the listed context-menu and tab-strip button ids
' return strings from the project resources, and any other id is passed to the base provider, so
' only those entries differ from the library's wording.
Imports Telerik.WinControls.UI.Localization
Namespace TelerikHelper.RadDockHelper
    Friend Class RadDockLocalizationProviderHelper
        Inherits RadDockLocalizationProvider
#Region "Methods"

        ' Methods
        Public Overrides Function GetLocalizedString(ByVal id As String) As String
            Select Case id
                Case "ContextMenuAutoHide"
                    Return My.Resources.Resource.zm4MainForm_RadDock_AutoHide_Text
                Case "ContextMenuDockable"
                    Return My.Resources.Resource.zm4MainForm_RadDock_Dockable_Text
                Case "ContextMenuFloating"
                    Return My.Resources.Resource.zm4MainForm_RadDock_Floating_Text
                Case "ContextMenuHide"
                    Return My.Resources.Resource.zm4MainForm_RadDock_Hide_Text
                Case "ContextMenuTabbedDocument"
                    Return My.Resources.Resource.zm4MainForm_RadDock_TabbedDocument_Text
                Case "ToolTabStripCloseButton"
                    Return My.Resources.Resource.zm4MainForm_RadDock_CloseWindow_Text
                Case "ToolTabStripUnpinButton"
                    ' The unpin button reuses the auto-hide text, so both show the same wording.
                    Return My.Resources.Resource.zm4MainForm_RadDock_AutoHide_Text
                Case Else
                    ' Unlisted ids keep the base provider's built-in text instead of failing or
                    ' returning nothing.
                    Return MyBase.GetLocalizedString(id)
            End Select
        End Function

#End Region
    End Class
End Namespace
