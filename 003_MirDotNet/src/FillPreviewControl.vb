' Previews one Fill by painting the whole control with a brush that the Fill creates. Setting
' SelectedFill stores a copy and repaints, and a resize repaints too so the brush matches the new
' size.
Imports RennoRix

Friend Class FillPreviewControl
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _fill As Fill

    Public Property SelectedFill() As Fill
        Get
            Return _fill
        End Get
        Set(ByVal value As Fill)
            ' Nothing is ignored: the previous fill stays, but the control still repaints.
            If value IsNot Nothing Then
                _fill = value.CreateCopy()
            End If
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If _fill Is Nothing Then Return
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' A new brush is built for the current client rectangle on every paint and disposed right
        ' after.
        Using br As Brush = _fill.CreateBrush(rect, 0)
            e.Graphics.FillRectangle(br, rect)
        End Using
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        Invalidate()
    End Sub
End Class
