' Holds the definition of one script function: its name, how it is processed, a regular expression
' for parsing its arguments, and the list of argument descriptions. The name feeds
' FunctionNameRegExString, which anchors a match at the start of a line after optional spaces or
' tabs and captures the name in a group called function. The argument regex and the argument
' collection are stored as given and are not checked against each other here.
Imports System.Collections.ObjectModel


Namespace Scripting

    ''' <summary>
    ''' Stores the parameters of each scripting function
    ''' </summary>
    Friend Class ScriptFunction


#Region "Fields"

        ''' <summary>
        ''' Inserted verbatim into FunctionNameRegExString, so any regex metacharacters in the name
        ''' act as pattern syntax rather than literal text.
        ''' </summary>
        Private _functionName As String = ""

        Private _functionType As ScriptFunctionProcessingType

        Private _functionNameWithArgumentsRegExString As String = ""

        ''' <summary>
        ''' Created here so FunctionArguments already holds an empty list after the parameterless
        ''' constructor; the four-argument constructor replaces it with the caller's collection.
        ''' </summary>
        Private _functionArguments As New ScriptFunctionArgumentCollection


#End Region

#Region "Local Fields"

#End Region

#Region "Properties"

        ''' <summary>
        ''' The name of the function
        ''' </summary>
        Public Property FunctionName() As String
            Get
                Return Me._functionName
            End Get
            Set(ByVal Value As String)
                Me._functionName = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns a RegEx string to find the function name
        ''' </summary>
        Public ReadOnly Property FunctionNameRegExString() As String
            Get
                ' For the name Resize this gives ^[ \t]*(?<function>Resize), which matches "
                ' Resize(10)" with the group function holding Resize; there is no end anchor, so
                ' it also matches the start of "ResizeAll".
                Return "^[ \t]*(?<function>" + Me._functionName + ")"
            End Get
        End Property

        ''' <summary>
        ''' The RegEx string from which to parse the function's arguments
        ''' </summary>
        Public Property FunctionNameWithArgumentsRegExString() As String
            Get
                Return Me._functionNameWithArgumentsRegExString
            End Get
            Set(ByVal Value As String)
                Me._functionNameWithArgumentsRegExString = Value
            End Set
        End Property

        ''' <summary>
        ''' The processing method of the function
        ''' </summary>
        Public Property FunctionType() As ScriptFunctionProcessingType
            Get
                Return Me._functionType
            End Get
            Set(ByVal Value As ScriptFunctionProcessingType)
                Me._functionType = Value
            End Set
        End Property

        ''' <summary>
        ''' Collection of arguments for this function
        ''' </summary>
        Public ReadOnly Property FunctionArguments() As ScriptFunctionArgumentCollection
            Get
                ' The property has no setter, but the collection it returns is mutable, so callers
                ' add arguments to it directly.
                Return Me._functionArguments
            End Get
        End Property

#End Region

#Region "Constructors"

        Public Sub New()

        End Sub

        Public Sub New(ByVal functionName As String, _
                       ByVal functionType As ScriptFunctionProcessingType, _
                       ByVal functionNameWithArgumentsRegExString As String)
            Me._functionName = functionName
            Me._functionType = functionType
            Me._functionNameWithArgumentsRegExString = functionNameWithArgumentsRegExString
            Me._functionArguments = New ScriptFunctionArgumentCollection
        End Sub

        Public Sub New(ByVal functionName As String, _
               ByVal functionType As ScriptFunctionProcessingType, _
               ByVal functionNameWithArgumentsRegExString As String, _
               ByVal functionArguments As ScriptFunctionArgumentCollection)
            Me._functionName = functionName
            Me._functionType = functionType
            Me._functionNameWithArgumentsRegExString = functionNameWithArgumentsRegExString
            ' Keeps the caller's collection by reference, so later changes through either
            ' reference are shared; passing Nothing leaves FunctionArguments as Nothing.
            Me._functionArguments = functionArguments
        End Sub

#End Region

    End Class

End Namespace
