Imports System.Reflection
Imports MirDotNet

' Test helper for StartTests: starts the main program from its own entry point, lists the images named
' on the command line, reaches the error report through File Properties (the Windows shell call fails
' here) and answers it with Restore Default Settings > Yes, then OK. A step that waits in a dialog first
' starts a new timer, which takes the next steps inside that dialog.
Module ErrorReportRun

    Private _images As String()
    Private _step As Integer

    Sub Main(ByVal args As String())
        _images = args
        NextTimer()
        GetType(Helper).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
    End Sub

    Private Sub NextTimer()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, AddressOf Tick
        t.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms = Application.OpenForms.Cast(Of Form)().ToList()
        For Each box In forms.Where(Function(f) f.GetType().Name = "MessageBoxForm")
            box.DialogResult = DialogResult.Yes
        Next
        Dim main = forms.OfType(Of MainForm)().FirstOrDefault(Function(f) f.Visible)
        Dim report = forms.OfType(Of ErrorForm)().FirstOrDefault(Function(f) f.Visible)
        If _step = 0 AndAlso main IsNot Nothing AndAlso Not forms.OfType(Of SplashScreenForm)().Any() Then
            _step = 1
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, _images), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.uiImageFilesControl.uiImageFileRadGridView, {drop})
            NextTimer()
            main.uiImageFilesControl.GetType().GetMethod("uiPropertiesToolStripMenuItem_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.uiImageFilesControl, {Nothing, EventArgs.Empty})
        ElseIf _step = 1 AndAlso report IsNot Nothing Then
            _step = 2
            NextTimer()
            report.uiRestoreDefaultSettingsButton.PerformClick()
        End If
    End Sub

End Module
