''' <summary>
''' Reads the process command-line arguments and keeps the paths given by /callingprocess: and
''' /updatefile: switches. Parse must run before the properties are read. Until then, and when a
''' switch is missing or its path names no existing file, each property stays an empty string.
''' Switch matching ignores case, and a later valid switch overwrites an earlier one.
''' </summary>
Class CommandLineParser
    Public Enum ApplicationOperationMode
        Normal = 0
    End Enum

    Private _callingProcess As String = ""
    Private _updateFile As String = ""

    Public ReadOnly Property CallingProcess() As String
        Get
            Return _callingProcess
        End Get
    End Property

    Public ReadOnly Property UpdateFile() As String
        Get
            Return _updateFile
        End Get
    End Property

    Public Sub Parse()
        Dim tmpArgument As String
        Dim currentItem As String
        Dim tmpValue As String

        For Each tmpArgument In My.Application.CommandLineArgs
            If tmpArgument.Trim().StartsWith("/") Then
                currentItem = tmpArgument.Trim()
                If currentItem.ToLowerInvariant().StartsWith("/callingprocess:") Then
                    tmpValue = currentItem.Substring("/callingprocess:".Length)
                    If System.IO.File.Exists(tmpValue) = True Then _callingProcess = tmpValue
                ElseIf currentItem.ToLowerInvariant().StartsWith("/updatefile:") Then
                    tmpValue = currentItem.Substring("/updatefile:".Length)
                    If System.IO.File.Exists(tmpValue) = True Then _updateFile = tmpValue
                End If
            End If
        Next
    End Sub

End Class
