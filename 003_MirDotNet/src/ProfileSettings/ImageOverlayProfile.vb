Imports System.Runtime.Serialization
Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class ImageOverlayProfile
    ''' <summary>The positioning method which should be used for the next image overlay operation, is "By X and Y coordinates" as default</summary>
    Private _imageOverlayPositioning As ProcessingControlEnum.ImageOverlayPositioningMethod = ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
    ''' <summary>The transparency which should be used for the next image overlay operation</summary>
    Private _imageOverlayTransparency As ImageProcessor.ImageOverlayTransparency = ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
    ''' <summary>The position which should be used for the next image overlay operation, is "Top Left" as default</summary>
    Private _imageOverlayPosition As ImageProcessor.Position = ImageProcessor.Position.TopLeft
    ''' <summary>The color which should be treated as transparent for the next image overlay operation, is white as default</summary>
    Private _imageOverlayTransparencyColor As Color = Color.White
    ''' <summary>The X-coordinate which should be set for the starting point of the overlay image</summary>
    Private _imageOverlayPositionX As Integer
    ''' <summary>The Y-coordinate which should be set for the starting point of the overlay image</summary>
    Private _imageOverlayPositionY As Integer
    ''' <summary>The X-coordinate which should be set as an offset value for the starting point of the overlay image</summary>
    Private _imageOverlayPositionOffsetX As Integer
    ''' <summary>The Y-coordinate which should be set as an offset value for the starting point of the overlay image</summary>
    Private _imageOverlayPositionOffsetY As Integer
    ''' <summary>The file name of the image which should be overlaid during the next image overlay operation</summary>
    Private _imageOverlayFileName As String
    ''' <summary>The overall transparency of the overlay image in percent, is "0%" as default</summary>
    <OptionalField>
    Private _imageOverlayOverallTransparencyPercentage As Integer = 0
    ''' <summary>Whether the overlay should be reversed, is "false" as default</summary>
    <OptionalField>
    Private _imageOverlayReverseOverlay As Boolean = False

    ''' <summary>Gets or sets the image overlay positioning.</summary>
    ''' <value>The image overlay positioning.</value>
    Public Property ImageOverlayPositioning() As ProcessingControlEnum.ImageOverlayPositioningMethod
        Get
            Return _imageOverlayPositioning
        End Get
        Set(ByVal value As ProcessingControlEnum.ImageOverlayPositioningMethod)
            _imageOverlayPositioning = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay transparency.</summary>
    ''' <value>The image overlay transparency.</value>
    Public Property ImageOverlayTransparency() As ImageProcessor.ImageOverlayTransparency
        Get
            Return _imageOverlayTransparency
        End Get
        Set(ByVal value As ImageProcessor.ImageOverlayTransparency)
            _imageOverlayTransparency = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay position.</summary>
    ''' <value>The image overlay position.</value>
    Public Property ImageOverlayPosition() As ImageProcessor.Position
        Get
            Return _imageOverlayPosition
        End Get
        Set(ByVal value As ImageProcessor.Position)
            _imageOverlayPosition = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay transparency color.</summary>
    ''' <value>The image overlay transparency color.</value>
    Public Property ImageOverlayTransparencyColor() As Color
        Get
            Return _imageOverlayTransparencyColor
        End Get
        Set(ByVal value As Color)
            _imageOverlayTransparencyColor = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay position X.</summary>
    ''' <value>The image overlay position X.</value>
    Public Property ImageOverlayPositionX() As Integer
        Get
            Return _imageOverlayPositionX
        End Get
        Set(ByVal value As Integer)
            _imageOverlayPositionX = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay position Y.</summary>
    ''' <value>The image overlay position Y.</value>
    Public Property ImageOverlayPositionY() As Integer
        Get
            Return _imageOverlayPositionY
        End Get
        Set(ByVal value As Integer)
            _imageOverlayPositionY = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay position offset X.</summary>
    ''' <value>The image overlay position offset X.</value>
    Public Property ImageOverlayPositionOffsetX() As Integer
        Get
            Return _imageOverlayPositionOffsetX
        End Get
        Set(ByVal value As Integer)
            _imageOverlayPositionOffsetX = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay position offset Y.</summary>
    ''' <value>The image overlay position offset Y.</value>
    Public Property ImageOverlayPositionOffsetY() As Integer
        Get
            Return _imageOverlayPositionOffsetY
        End Get
        Set(ByVal value As Integer)
            _imageOverlayPositionOffsetY = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay file name.</summary>
    ''' <value>The image overlay file name.</value>
    Public Property ImageOverlayFileName() As String
        Get
            Return _imageOverlayFileName
        End Get
        Set(ByVal value As String)
            _imageOverlayFileName = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay overall transparency percentage.</summary>
    ''' <value>The image overlay overall transparency percentage.</value>
    Public Property ImageOverlayOverallTransparencyPercentage() As Integer
        Get
            Return _imageOverlayOverallTransparencyPercentage
        End Get
        Set(ByVal value As Integer)
            _imageOverlayOverallTransparencyPercentage = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [image overlay reverse overlay].</summary>
    ''' <value><c>true</c> if [image overlay reverse overlay]; otherwise, <c>false</c>.</value>
    Public Property ImageOverlayReverseOverlay() As Boolean
        Get
            Return _imageOverlayReverseOverlay
        End Get
        Set(ByVal value As Boolean)
            _imageOverlayReverseOverlay = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As ImageOverlayProfile
        Dim copy As New ImageOverlayProfile()

        With copy
            .ImageOverlayPositioning = _imageOverlayPositioning
            .ImageOverlayTransparency = _imageOverlayTransparency
            .ImageOverlayPosition = _imageOverlayPosition
            .ImageOverlayTransparencyColor = Color.FromArgb(_imageOverlayTransparencyColor.ToArgb())
            .ImageOverlayPositionX = _imageOverlayPositionX
            .ImageOverlayPositionY = _imageOverlayPositionY
            .ImageOverlayPositionOffsetX = _imageOverlayPositionOffsetX
            .ImageOverlayPositionOffsetY = _imageOverlayPositionOffsetY
            .ImageOverlayFileName = _imageOverlayFileName
            .ImageOverlayOverallTransparencyPercentage = _imageOverlayOverallTransparencyPercentage
            .ImageOverlayReverseOverlay = _imageOverlayReverseOverlay
        End With

        Return copy
    End Function

End Class
End Namespace
