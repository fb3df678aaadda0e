' Defines the exception type for Exif handling, with four constructors that each pass their
' arguments straight to Exception.
Namespace Exif
<Serializable()> _
Public Class ExifException
    Inherits Exception


    Public Sub New()
    End Sub


    Public Sub New(message As String)
        MyBase.New(message)
    End Sub


    Public Sub New(message As String, innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    ''' <summary>
    ''' Lets the Serializable-marked type be rebuilt from a SerializationInfo, for example when it
    ''' crosses an app domain.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
End Namespace
