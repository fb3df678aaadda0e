Option Explicit On
Option Strict On
Imports Telerik.WinControls
Imports Telerik.WinControls.Themes
Imports Telerik.WinControls.UI

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base RadForm still releases its window handle and child
        ' controls, even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The container stays Nothing when the designer added no
            ' components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so base cleanup happens on every Dispose call and after the
            ' container, never before it.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents uiThemeBlueTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiThemeSilverTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiThemeBlackTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageRussianTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageUkrainianTool As Telerik.WinControls.UI.RadMenuItem

    ''' <summary>
    ''' Shared means one flag for every MainForm in the process, not one per window. Set it just
    ''' before changing the language check state from code and reset it afterwards. If it stays
    ''' True, the user's later language picks are ignored as well.
    ''' </summary>
    Private Shared _ignoreLanguageChange As Boolean 'Set true to ignore the language menu change event
    ''' <summary>
    ''' The same rule applies to the theme items. Checking one radio-style item also clears the
    ''' others, so a single change made from code can raise several change events. The flag has to
    ''' stay set until all of them have run.
    ''' </summary>
    Private Shared _ignoreThemeChange As Boolean 'Set true to ignore the theme menu radio button change events

End Class
