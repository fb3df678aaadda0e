Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class TextProfile
    ''' <summary>The fill which should be used for the next text applying operation, is black as default</summary>
    Private _textFontFill As Fill = New Fill()
    ''' <summary>The font which should be used for the next text applying operation, is Arial as default</summary>
    Private _textFontSetting As TextFont = New TextFont()
    ''' <summary>The positioning method which should be used for the next text applying operation, is "By X and Y coordinates" as default</summary>
    Private _textPositioning As ProcessingControlEnum.TextPositioningMethod = ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
    ''' <summary>The orientation which should be used for the next text applying operation, is "Horizontal" as default</summary>
    Private _textOrientation As ImageProcessor.Orientation = ImageProcessor.Orientation.Horizontal
    ''' <summary>The position which should be used for the next text applying operation, is "Top Left" as default</summary>
    Private _textPosition As ImageProcessor.Position = ImageProcessor.Position.TopLeft
    ''' <summary>The text which should be used for the next text applying operation</summary>
    Private _textText As String = ""
    ''' <summary>The X-coordinate which should be set for the starting point of the text, null is the left edge of the image</summary>
    Private _textPositionX As Integer
    ''' <summary>The Y-coordinate which should be set for the starting point of the text, null is the top edge of the image</summary>
    Private _textPositionY As Integer
    ''' <summary>The X-coordinate which should be set as an offset value for the starting point of the text, null is the left edge of the image</summary>
    Private _textPositionOffsetX As Integer
    ''' <summary>The Y-coordinate which should be set as an offset value for the starting point of the text, null is the top edge of the image</summary>
    Private _textPositionOffsetY As Integer
    ''' <summary>The angle which should be used to apply the text, if the orientation is set to "Free angle" during the next text applying operation</summary>
    Private _textOrientationFreeAngle As Integer = 0
    ''' <summary>The alignment which should be used without any relation to the text for the next text applying operation</summary>
    Private _textAlignment As ImageProcessor.Alignment = ImageProcessor.Alignment.Left
    ''' <summary>The transparency which should be used for the fill for the next text applying operation, is "0%" as default</summary>
    Private _textFontTransparencyPercentage As Integer = 0

    ''' <summary>Gets or sets the text font fill.</summary>
    ''' <value>The text font fill.</value>
    Public Property TextFontFill() As Fill
        Get
            Return _textFontFill
        End Get
        Set(ByVal value As Fill)
            _textFontFill = value
        End Set
    End Property

    ''' <summary>Gets or sets the text font setting.</summary>
    ''' <value>The text font setting.</value>
    Public Property TextFontSetting() As TextFont
        Get
            Return _textFontSetting
        End Get
        Set(ByVal value As TextFont)
            _textFontSetting = value
        End Set
    End Property

    ''' <summary>Gets or sets the text positioning.</summary>
    ''' <value>The text positioning.</value>
    Public Property TextPositioning() As ProcessingControlEnum.TextPositioningMethod
        Get
            Return _textPositioning
        End Get
        Set(ByVal value As ProcessingControlEnum.TextPositioningMethod)
            _textPositioning = value
        End Set
    End Property

    ''' <summary>Gets or sets the text orientation.</summary>
    ''' <value>The text orientation.</value>
    Public Property TextOrientation() As ImageProcessor.Orientation
        Get
            Return _textOrientation
        End Get
        Set(ByVal value As ImageProcessor.Orientation)
            _textOrientation = value
        End Set
    End Property

    ''' <summary>Gets or sets the text position.</summary>
    ''' <value>The text position.</value>
    Public Property TextPosition() As ImageProcessor.Position
        Get
            Return _textPosition
        End Get
        Set(ByVal value As ImageProcessor.Position)
            _textPosition = value
        End Set
    End Property

    ''' <summary>Gets or sets the text text.</summary>
    ''' <value>The text text.</value>
    Public Property TextText() As String
        Get
            Return _textText
        End Get
        Set(ByVal value As String)
            _textText = value
        End Set
    End Property

    ''' <summary>Gets or sets the text position X.</summary>
    ''' <value>The text position X.</value>
    Public Property TextPositionX() As Integer
        Get
            Return _textPositionX
        End Get
        Set(ByVal value As Integer)
            _textPositionX = value
        End Set
    End Property

    ''' <summary>Gets or sets the text position Y.</summary>
    ''' <value>The text position Y.</value>
    Public Property TextPositionY() As Integer
        Get
            Return _textPositionY
        End Get
        Set(ByVal value As Integer)
            _textPositionY = value
        End Set
    End Property

    ''' <summary>Gets or sets the text position offset X.</summary>
    ''' <value>The text position offset X.</value>
    Public Property TextPositionOffsetX() As Integer
        Get
            Return _textPositionOffsetX
        End Get
        Set(ByVal value As Integer)
            _textPositionOffsetX = value
        End Set
    End Property

    ''' <summary>Gets or sets the text position offset Y.</summary>
    ''' <value>The text position offset Y.</value>
    Public Property TextPositionOffsetY() As Integer
        Get
            Return _textPositionOffsetY
        End Get
        Set(ByVal value As Integer)
            _textPositionOffsetY = value
        End Set
    End Property

    ''' <summary>Gets or sets the text alignment.</summary>
    ''' <value>The text alignment.</value>
    Public Property TextAlignment() As ImageProcessor.Alignment
        Get
            Return _textAlignment
        End Get
        Set(ByVal value As ImageProcessor.Alignment)
            _textAlignment = value
        End Set
    End Property

    ''' <summary>Gets or sets the text orientation free angle.</summary>
    ''' <value>The text orientation free angle.</value>
    Public Property TextOrientationFreeAngle() As Integer
        Get
            Return _textOrientationFreeAngle
        End Get
        Set(ByVal value As Integer)
            _textOrientationFreeAngle = value
        End Set
    End Property

    ''' <summary>Gets or sets the text font transparency percentage.</summary>
    ''' <value>The text font transparency percentage.</value>
    Public Property TextFontTransparencyPercentage() As Integer
        Get
            Return _textFontTransparencyPercentage
        End Get
        Set(ByVal value As Integer)
            _textFontTransparencyPercentage = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As TextProfile
        Dim copy As TextProfile = New TextProfile()

        With copy
            .TextFontFill = _textFontFill.CreateCopy()
            .TextFontSetting = _textFontSetting.CreateCopy()
            .TextPositioning = _textPositioning
            .TextOrientation = _textOrientation
            .TextPosition = _textPosition
            .TextText = _textText
            .TextPositionX = _textPositionX
            .TextPositionY = _textPositionY
            .TextPositionOffsetX = _textPositionOffsetX
            .TextPositionOffsetY = _textPositionOffsetY
            .TextOrientationFreeAngle = _textOrientationFreeAngle
            .TextAlignment = _textAlignment
            .TextFontTransparencyPercentage = _textFontTransparencyPercentage
        End With

        Return copy
    End Function

End Class
End Namespace
