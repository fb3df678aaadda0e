''' <summary>
''' Custom exception whose constructors all pass their arguments unchanged to Exception, so it adds
''' no data of its own beyond its type.
''' </summary>
<Serializable()> _
Public Class ImageProcessorException
    Inherits Exception

#Region "Constructors"
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal Message As String, _
        ByVal innerException As Exception)
        MyBase.New(Message, _
            innerException)
    End Sub

    ''' <summary>
    ''' Deserialization constructor, which together with the Serializable attribute lets instances
    ''' be rebuilt from serialized data.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
        ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
#End Region


End Class
