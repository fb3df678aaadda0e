' Describes how an area is painted: solid, hatched, or a linear or radial gradient between two
' colours. CreateBrush turns those settings into a GDI+ Brush for a given rectangle. The
' properties only store values; CreateBrush reads them all at call time and applies one
' transparency to both colours, while CreateCopy produces an independent duplicate of the
' settings.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D

<Serializable()> _
Public Class Fill
    Private _style As FillStyle = FillStyle.Solid
    Private _colorOne As Color = Color.Black
    Private _colorTwo As Color = Color.White
    ''' <summary>
    ''' The angle is in degrees as LinearGradientBrush expects and is used only by the
    ''' LinearGradient style; the hatch pattern is used only by the Hatched style.
    ''' </summary>
    Private _linearGradientAngle As Single
    Private _hatchedStyle As HatchStyle = HatchStyle.BackwardDiagonal

    Public Enum FillStyle
        Solid
        Hatched
        LinearGradient
        RadialGradient
    End Enum

    Public Property Style() As FillStyle
        Get
            Return Me._style
        End Get
        Set(ByVal value As FillStyle)
            Me._style = value
        End Set
    End Property

    Public Property ColorOne() As Color
        Get
            Return Me._colorOne
        End Get
        Set(ByVal value As Color)
            Me._colorOne = value
        End Set
    End Property

    Public Property ColorTwo() As Color
        Get
            Return Me._colorTwo
        End Get
        Set(ByVal value As Color)
            Me._colorTwo = value
        End Set
    End Property

    Public Property LinearGradientAngle() As Single
        Get
            Return Me._linearGradientAngle
        End Get
        Set(ByVal value As Single)
            Me._linearGradientAngle = value
        End Set
    End Property

    Public Property HatchedStyle() As HatchStyle
        Get
            Return Me._hatchedStyle
        End Get
        Set(ByVal value As HatchStyle)
            Me._hatchedStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Creates a Brush Object base on the current settings of the current Fill object.
    ''' </summary>
    ''' <param name="drawingRectangle">Rectangle to paint.</param>
    ''' <param name="transparencyPercentage">Brush transparency percentage from 0 to 100. 0 is not transparent, 100 is completely transparent.</param>
    ''' <returns>Matching Brush object.</returns>
    Public Function CreateBrush(ByVal drawingRectangle As Rectangle, Optional ByVal transparencyPercentage As Integer = 0) As Brush
        ' A new brush is built on every call and the caller owns it, so it should be disposed
        ' after painting.
        Dim tempBrush As Brush = Nothing

        Dim alpha As Byte = 0

        ' Percentages are clamped: 0 or less gives alpha 255, 100 or more gives 0, and 1 to 99
        ' scale linearly. For example, 40 gives CByte(2.55 * 60) = 153.
        If transparencyPercentage <= 0 Then alpha = 255 'To support no transparency
        If transparencyPercentage >= 100 Then alpha = 0 'To support 100% transparent
        If transparencyPercentage >= 1 And transparencyPercentage <= 99 Then alpha = CByte(2.55 * (100 - transparencyPercentage))

        ' Only the RGB parts of the stored colours are kept and their own alpha is replaced, so a
        ' transparent ColorOne still paints opaque at 0 percent.
        Dim firstColor As Color = Color.FromArgb(alpha, Me._colorOne.R, Me._colorOne.G, Me._colorOne.B)
        Dim secondColor As Color = Color.FromArgb(alpha, Me._colorTwo.R, Me._colorTwo.G, Me._colorTwo.B)

        Select Case Me._style
            Case FillStyle.Hatched
                tempBrush = New HatchBrush(Me._hatchedStyle, firstColor, secondColor)
                Exit Select
            Case FillStyle.LinearGradient
                tempBrush = New LinearGradientBrush(drawingRectangle, firstColor, secondColor, Me._linearGradientAngle)
                Exit Select
            Case FillStyle.RadialGradient
                ' firstColor at the centre fades to secondColor at an ellipse drawn round
                ' drawingRectangle (about 21% larger each side), so the corners are painted too.
                Dim ellipsePath As New GraphicsPath()
                ' For a 100 by 50 rectangle, the ellipse bounds grow by 21 and 10.5 on each side,
                ' to 142 by 71.
                ellipsePath.AddEllipse(RectangleF.Inflate(drawingRectangle, drawingRectangle.Width * 0.21F, drawingRectangle.Height * 0.21F))
                Dim radialBrush As New PathGradientBrush(ellipsePath)
                radialBrush.CenterColor = firstColor
                radialBrush.SurroundColors = New Color() {secondColor}
                tempBrush = radialBrush
                Exit Select
            Case FillStyle.Solid
                tempBrush = New SolidBrush(firstColor)
                Exit Select
        End Select

        Return tempBrush
    End Function

    ''' <summary>
    ''' Color and the enums are value types, so the copy shares no state with this Fill.
    ''' </summary>
    Public Function CreateCopy() As Fill
        Dim newFill As New Fill

        newFill.ColorOne = Me._colorOne
        newFill.ColorTwo = Me._colorTwo
        newFill.HatchedStyle = Me._hatchedStyle
        newFill.LinearGradientAngle = Me._linearGradientAngle
        newFill.Style = Me._style

        Return newFill
    End Function
End Class
