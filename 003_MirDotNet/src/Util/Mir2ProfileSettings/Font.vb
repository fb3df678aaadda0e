' Keeps one profile's font choice: a face name, four style flags, two effect flags and a point
' size, each stored in a private field behind a plain get/set property with no validation. New
' instances start as "Arial", regular, size 16, with every other flag off. The style flags are
' separate booleans, so setting one does not clear the others.
#Region " Imports "


#End Region

Namespace Util.Mir2ProfileSettings

    ''' <summary>
    ''' Binary serialization stores the private fields by name, so renaming a field changes which
    ''' stored value it receives when an existing profile is read.
    ''' </summary>
    <Serializable()> _
    Friend Class Font

#Region " Fields "

        ''' <summary>
        ''' These initial values hold only for objects built with New; an object deserialized by the
        ''' formatter takes its values from the stored fields, because its constructor and field
        ''' initializers are not run.
        ''' </summary>
        Private _fontName As String = "Arial"
        Private _fontStyleRegular As Boolean = True
        Private _fontStyleBold As Boolean
        Private _fontStyleBoldItalic As Boolean
        Private _fontStyleItalic As Boolean
        Private _fontEffectStrikeout As Boolean
        Private _fontEffectUnderline As Boolean
        ''' <summary>
        ''' A Single with no range check in the setter, so zero or negative sizes are stored as
        ''' given.
        ''' </summary>
        Private _fontSize As Single = 16

#End Region

#Region " Properties "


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

#End Region

    End Class

End Namespace
