Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class ResizingProfile
    ''' <summary>The resizing method which should be used during image resizing, default is "by Percentage"</summary>
    Private _resizeMethod As ProcessingControlEnum.ResizingMethod = ProcessingControlEnum.ResizingMethod.Percentage
    ''' <summary>The width in pixels to which the image should be resized during the next image resizing, default is "100"</summary>
    Private _resizeWidth As Integer = 100
    ''' <summary>The height in pixels to which the image should be resized during the next image resizing, default is "100"</summary>
    Private _resizeHeight As Integer = 100
    ''' <summary>The percentage value to which the image should be resized during the next image resizing, default is "50"</summary>
    Private _resizePercentage As Integer = 50
    ''' <summary>The image dimension (width or height, whatever is bigger) in pixels to which the image should be resized during the next image resizing, default is "100"</summary>
    Private _resizeDimension As Integer = 100
    ''' <summary>The background color which should be used when the "ResizeMethod" is set to "Maintain aspect ratio and fill spare space with background color", default is white</summary>
    Private _backgroundFill As Fill = New Fill()

    ''' <summary>Gets or sets the resize method.</summary>
    ''' <value>The resize method.</value>
    Public Property ResizeMethod() As ProcessingControlEnum.ResizingMethod
        Get
            Return _resizeMethod
        End Get
        Set(ByVal value As ProcessingControlEnum.ResizingMethod)
            _resizeMethod = value
        End Set
    End Property

    ''' <summary>Gets or sets the width of the resize.</summary>
    ''' <value>The width of the resize.</value>
    Public Property ResizeWidth() As Integer
        Get
            Return _resizeWidth
        End Get
        Set(ByVal value As Integer)
            _resizeWidth = value
        End Set
    End Property

    ''' <summary>Gets or sets the height of the resize.</summary>
    ''' <value>The height of the resize.</value>
    Public Property ResizeHeight() As Integer
        Get
            Return _resizeHeight
        End Get
        Set(ByVal value As Integer)
            _resizeHeight = value
        End Set
    End Property

    ''' <summary>Gets or sets the resize percentage.</summary>
    ''' <value>The resize percentage.</value>
    Public Property ResizePercentage() As Integer
        Get
            Return _resizePercentage
        End Get
        Set(ByVal value As Integer)
            _resizePercentage = value
        End Set
    End Property

    ''' <summary>Gets or sets the size of the resize.</summary>
    ''' <value>The size of the resize.</value>
    Public Property ResizeDimension() As Integer
        Get
            Return _resizeDimension
        End Get
        Set(ByVal value As Integer)
            _resizeDimension = value
        End Set
    End Property

    ''' <summary>Gets or sets the resize background fill.</summary>
    ''' <value>The resize background fill.</value>
    Public Property ResizeBackgroundFill() As Fill
        Get
            Return _backgroundFill
        End Get
        Set(ByVal value As Fill)
            _backgroundFill = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As ResizingProfile
        Dim copy As New ResizingProfile()

        With copy
            .ResizeMethod = _resizeMethod
            .ResizeWidth = _resizeWidth
            .ResizeHeight = _resizeHeight
            .ResizePercentage = _resizePercentage
            .ResizeDimension = _resizeDimension
            .ResizeBackgroundFill = _backgroundFill.CreateCopy()
        End With

        Return copy
    End Function

End Class
End Namespace
