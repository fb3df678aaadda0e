Imports System.Collections.ObjectModel


Namespace Scripting

    ''' <summary>
    ''' A collection of script function objects
    ''' </summary>
    Friend Class ScriptFunctionCollection
        Inherits Collection(Of ScriptFunction)

        ''' <summary>
        ''' Keeps insertion order and rejects neither duplicates nor Nothing.
        ''' </summary>
        Public Sub New()

        End Sub

    End Class

End Namespace
