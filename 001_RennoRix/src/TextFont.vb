Imports System.Drawing

''' <summary>
''' Font settings only, no GDI+ object, so profiles can serialize and copy it. Defaults: Arial,
''' regular, size 16 (as the older profile's Font class).
''' </summary>
<Serializable()> _
Public Class TextFont
    Private _fontName As String = "Arial"
    Private _fontStyleRegular As Boolean = True
    Private _fontStyleBold As Boolean
    Private _fontStyleBoldItalic As Boolean
    Private _fontStyleItalic As Boolean
    Private _fontEffectStrikeout As Boolean
    Private _fontEffectUnderline As Boolean
    Private _fontSize As Single = 16

    Public Property FontName() As String
        Get
            Return _fontName
        End Get
        Set(ByVal value As String)
            _fontName = value
        End Set
    End Property

    Public Property FontStyleRegular() As Boolean
        Get
            Return _fontStyleRegular
        End Get
        Set(ByVal value As Boolean)
            _fontStyleRegular = value
        End Set
    End Property

    Public Property FontStyleBold() As Boolean
        Get
            Return _fontStyleBold
        End Get
        Set(ByVal value As Boolean)
            _fontStyleBold = value
        End Set
    End Property

    Public Property FontStyleBoldItalic() As Boolean
        Get
            Return _fontStyleBoldItalic
        End Get
        Set(ByVal value As Boolean)
            _fontStyleBoldItalic = value
        End Set
    End Property

    Public Property FontStyleItalic() As Boolean
        Get
            Return _fontStyleItalic
        End Get
        Set(ByVal value As Boolean)
            _fontStyleItalic = value
        End Set
    End Property

    Public Property FontEffectStrikeout() As Boolean
        Get
            Return _fontEffectStrikeout
        End Get
        Set(ByVal value As Boolean)
            _fontEffectStrikeout = value
        End Set
    End Property

    Public Property FontEffectUnderline() As Boolean
        Get
            Return _fontEffectUnderline
        End Get
        Set(ByVal value As Boolean)
            _fontEffectUnderline = value
        End Set
    End Property

    Public Property FontSize() As Single
        Get
            Return _fontSize
        End Get
        Set(ByVal value As Single)
            _fontSize = value
        End Set
    End Property

    ''' <summary>
    ''' Every field is a value type or a string, so the copy shares no state with the original.
    ''' </summary>
    Public Function CreateCopy() As TextFont
        Return DirectCast(Me.MemberwiseClone(), TextFont)
    End Function

    ''' <summary>
    ''' The caller owns the returned font. Bold, Italic and BoldItalic are taken in that order, the
    ''' last one set winning; the two effects are added to whichever style results.
    ''' </summary>
    Public Function CreateFont() As Font
        Dim theStyle As FontStyle = FontStyle.Regular
        If _fontStyleBold Then theStyle = FontStyle.Bold
        If _fontStyleItalic Then theStyle = FontStyle.Italic
        If _fontStyleBoldItalic Then theStyle = FontStyle.Bold Or FontStyle.Italic
        If _fontEffectStrikeout Then theStyle = theStyle Or FontStyle.Strikeout
        If _fontEffectUnderline Then theStyle = theStyle Or FontStyle.Underline
        Return New Font(_fontName, _fontSize, theStyle)
    End Function
End Class
