''' <summary>
''' Pairs one image file path with the reason it failed to process, and both default to empty
''' strings. The constructor sets both through the properties, and the failed-files grid binds its
''' columns to these property names.
''' </summary>
Class PartialProcessingSuccessImageFile

#Region "Class properties"
    Private _ImageFilePath As String = ""
    Public Property ImageFilePath() As String
        Get
            Return _ImageFilePath
        End Get
        Set(ByVal Value As String)
            _ImageFilePath = Value
        End Set
    End Property
    Private _ErrorReason As String = ""
    Public Property ErrorReason() As String
        Get
            Return _ErrorReason
        End Get
        Set(ByVal Value As String)
            _ErrorReason = Value
        End Set
    End Property
#End Region

#Region "Class constructor"

    Public Sub New(ByVal theImageFilePath As String, ByVal theErrorReason As String)
        Me.ImageFilePath = theImageFilePath
        Me.ErrorReason = theErrorReason
    End Sub

#End Region

End Class
