Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class RotateFlipProfile
    ''' <summary>The rotation which should be done during the next image rotation and flipping operation</summary>
    Private _rotateMethod As ImageProcessor.Rotation = ImageProcessor.Rotation.None
    ''' <summary>The flipping which should be done during the next image rotation and flipping operation</summary>
    Private _flipMethod As ImageProcessor.Flip = ImageProcessor.Flip.None

    ''' <summary>Gets or sets the rotate method.</summary>
    ''' <value>The rotate method.</value>
    Public Property RotateMethod() As ImageProcessor.Rotation
        Get
            Return _rotateMethod
        End Get
        Set(ByVal value As ImageProcessor.Rotation)
            _rotateMethod = value
        End Set
    End Property

    ''' <summary>Gets or sets the flip method.</summary>
    ''' <value>The flip method.</value>
    Public Property FlipMethod() As ImageProcessor.Flip
        Get
            Return _flipMethod
        End Get
        Set(ByVal value As ImageProcessor.Flip)
            _flipMethod = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As RotateFlipProfile
        Dim copy As New RotateFlipProfile()

        With copy
            .RotateMethod = _rotateMethod
            .FlipMethod = _flipMethod
        End With

        Return copy
    End Function

End Class
End Namespace
