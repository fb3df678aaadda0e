' Exception type for FreeImage failures, offering the standard constructors, including the
' protected one that deserialization of a Serializable exception requires.
Imports System.Runtime.Serialization

Namespace FreeImage
    <Serializable()>
    Public Class FreeImageException
        Inherits Exception

        Public Sub New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

End Namespace
