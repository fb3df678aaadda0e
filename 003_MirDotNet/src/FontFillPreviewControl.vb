' Provides a control that previews a piece of text in a chosen fill and font. Setting any of the
' three Selected properties repaints the control. OnPaint clears the control to BackColor, may
' draw a theme-coloured border, then draws the text with a brush built from the fill.
Imports RennoRix

Class FontFillPreviewControl
    Private _fill As Fill
    Private _font As TextFont
    Private _text As String


    Public Property SelectedFill() As Fill
        Get
            Return _fill
        End Get
        Set(ByVal value As Fill)
            ' Nothing is ignored and the previous fill is kept, but the control still repaints.
            If value IsNot Nothing Then
                _fill = value.CreateCopy()
            End If

            Invalidate()
        End Set
    End Property

    Public Property SelectedFont() As TextFont
        Get
            Return _font
        End Get
        Set(ByVal value As TextFont)
            If value IsNot Nothing Then
                _font = value.CreateCopy()
            End If

            Invalidate()
        End Set
    End Property

    Public Property SelectedText() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value

            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Without both a fill and a font, this override paints nothing, not even the background.
        If _fill Is Nothing Then Return
        If _font Is Nothing Then Return


        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        Dim rect = New Rectangle(0, 0, Width, Height)

        Using backBrush As New SolidBrush(BackColor)
            e.Graphics.FillRectangle(backBrush, rect)
        End Using

        ' The border is drawn only when BorderStyle is None. It is inset to Width - 1 and Height -
        ' 1 so the pen's right and bottom edges stay inside the control.
        If (BorderStyle = BorderStyle.None) Then
            Dim borderPen = New Pen(GetTweakThemeBorderColour(), 1)
            Dim imgRect As Rectangle = New Rectangle(0, 0, Width - 1, Height - 1)
            e.Graphics.DrawRectangle(borderPen, imgRect)
            borderPen.Dispose()
        End If


        ' In Visual Basic this comparison is also true for Nothing, so only the background and
        ' border are drawn.
        If _text = "" Then Return

        Dim theFont = _font.CreateFont()
        Dim size As SizeF = e.Graphics.MeasureString(_text, theFont)
        ' The brush area matches the measured text from the origin. For example, a measured size
        ' of 80.4 by 20.6 gives an 80 by 21 rectangle.
        Dim theBrush = _fill.CreateBrush(New Rectangle(0, 0, Convert.ToInt32(size.Width), Convert.ToInt32(size.Height)), 0)
        e.Graphics.DrawString(_text, theFont, theBrush, 0, 0)
        theBrush.Dispose()
        theFont.Dispose()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' The background and border depend on Width and Height, so a resize needs a full repaint.
        Invalidate()
    End Sub

    Private Function GetTweakThemeBorderColour() As Color
        ' A theme not listed here falls through and returns the default Color value.
        Select Case Helper.ConfigurationSettings.SelectedTheme
            Case Helper.MirTheme.Black : Return Color.FromArgb(255, 137, 135, 133)
            Case Helper.MirTheme.Blue : Return Color.FromArgb(255, 120, 148, 153)
            Case Helper.MirTheme.Silver : Return Color.FromArgb(255, 165, 164, 189)
        End Select

    End Function


End Class
