Namespace ProfileSettings
<Serializable>
Friend Class CropProfile
    ''' <summary>The X-coordinate, starting from which the image should be cropped during the next cropping operation, default is "null"</summary>
    Private _cropXCoordinate As Integer
    ''' <summary>The Y-coordinate, starting from which the image should be cropped during the next cropping operation, default is "null"</summary>
    Private _cropYCoordinate As Integer
    ''' <summary>The height of the area which should be cropped during the next cropping operation, default is "100"</summary>
    Private _cropHeight As Integer = 100
    ''' <summary>The width of the area which should be cropped during the next cropping operation, default is "100"</summary>
    Private _cropWidth As Integer = 100

    ''' <summary>Gets or sets the crop X coordinate.</summary>
    ''' <value>The crop X coordinate.</value>
    Public Property CropXCoordinate() As Integer
        Get
            Return _cropXCoordinate
        End Get
        Set(ByVal value As Integer)
            _cropXCoordinate = value
        End Set
    End Property

    ''' <summary>Gets or sets the crop Y coordinate.</summary>
    ''' <value>The crop Y coordinate.</value>
    Public Property CropYCoordinate() As Integer
        Get
            Return _cropYCoordinate
        End Get
        Set(ByVal value As Integer)
            _cropYCoordinate = value
        End Set
    End Property

    ''' <summary>Gets or sets the height of the crop.</summary>
    ''' <value>The height of the crop.</value>
    Public Property CropHeight() As Integer
        Get
            Return _cropHeight
        End Get
        Set(ByVal value As Integer)
            _cropHeight = value
        End Set
    End Property

    ''' <summary>Gets or sets the width of the crop.</summary>
    ''' <value>The width of the crop.</value>
    Public Property CropWidth() As Integer
        Get
            Return _cropWidth
        End Get
        Set(ByVal value As Integer)
            _cropWidth = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As CropProfile
        Dim copy As New CropProfile()

        With copy
            .CropXCoordinate = _cropXCoordinate
            .CropYCoordinate = _cropYCoordinate
            .CropHeight = _cropHeight
            .CropWidth = _cropWidth
        End With

        Return copy
    End Function

End Class
End Namespace
