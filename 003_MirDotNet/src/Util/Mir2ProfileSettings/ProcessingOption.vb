' Models the image-processing steps a profile can enable, each with a display name, a kind, a
' position and a ticked flag, plus a typed collection that holds them. The collection sorts its
' items through ProcessingOption.CompareTo, which ranks by order alone. Its lookups return the
' first option matching a kind or order, or Nothing. Changing the ticked flag through its property
' raises TickedChanged, while the constructor sets it silently.
#Region " Imports "


#End Region

Namespace Util.Mir2ProfileSettings

    ''' <summary>
    ''' CollectionBase keeps the items in an untyped list, so the typed members below cast on the
    ''' way out.
    ''' </summary>
    <Serializable()> _
    Friend Class ProcessingOptionCollection
        Inherits CollectionBase

#Region " Collections Methods "

        ''' <summary>
        ''' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the underlying
        ''' list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As ProcessingOption
            Get
                Return CType(List(index), ProcessingOption)
            End Get
            Set(ByVal value As ProcessingOption)
                List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position of the appended item.
        ''' </summary>
        Public Function Add(ByVal value As ProcessingOption) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' ProcessingOption does not override Equals, so Remove, Contains and IndexOf match the
        ''' same instance, not an option with equal values.
        ''' </summary>
        Public Sub Remove(ByVal value As ProcessingOption)
            List.Remove(value)
        End Sub

        Public Sub Insert(ByVal index As Integer, ByVal value As ProcessingOption)
            List.Insert(index, value)
        End Sub

        Public Function Contains(ByVal value As ProcessingOption) As Boolean
            Return List.Contains(value)
        End Function

        Public Function IndexOf(ByVal value As ProcessingOption) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub CopyTo(ByVal array() As ProcessingOption, ByVal index As Integer)
            List.CopyTo(array, index)
        End Sub

#End Region

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Sorts ascending by ProcessingOptionOrder, e.g. orders 3,1,2 become 1,2,3; the sort is
        ''' not stable, so options with equal orders may swap.
        ''' </summary>
        Public Sub Sort()
            InnerList.Sort()
        End Sub

        ''' <summary>
        ''' Scans in current list order and returns the first match, so a second option of the same
        ''' kind is never returned; Nothing when none match.
        ''' </summary>
        Public Function GetByProcessingOptionType(ByVal theOption As ProcessingOption.OptionType) As ProcessingOption
            For Each processingOption As ProcessingOption In Me
                If processingOption.ProcessingOptionType = theOption Then
                    Return processingOption
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Same first-match rule as the kind lookup; with duplicate orders only the earliest in the
        ''' list is found.
        ''' </summary>
        Public Function GetByProcessingOptionOrder(ByVal order As Integer) As ProcessingOption
            For Each processingOption As ProcessingOption In Me
                If processingOption.ProcessingOptionOrder = order Then
                    Return processingOption
                End If
            Next
            Return Nothing
        End Function

        Public Function CountProcessingOptionTicked() As Integer
            Dim count As Integer = 0
            For Each processingOption As ProcessingOption In Me
                If processingOption.ProcessingOptionTicked = True Then
                    count += 1
                End If
            Next
            Return count
        End Function
    End Class

    <Serializable()> _
    Friend Class ProcessingOption
        Implements IComparable

#Region " Fields "

        Private _processingOptionDisplayName As String = ""
        ''' <summary>
        ''' With no arguments an option defaults to the Border kind, order 0 and unticked.
        ''' </summary>
        Private _processingOptionType As OptionType = OptionType.Border
        Private _processingOptionOrder As Integer = 0
        Private _processingOptionTicked As Boolean = False

#End Region

#Region " Events "

        ''' <summary>
        ''' Handlers attached at run time are not kept with the serialized option, because the
        ''' binary formatter does not serialize event fields of a class that is not marked as
        ''' serializable.
        ''' </summary>
        Public Event TickedChanged As EventHandler(Of EventArgs)

#End Region
#Region " OptionType Enum "

        ''' <summary>
        ''' Values are implicit, Crop = 0 through OverlayImage = 5, and the numbers are what
        ''' serialization stores, so reordering or inserting members changes the meaning of saved
        ''' profiles.
        ''' </summary>
        Enum OptionType
            [Crop]
            Resize
            RotateFlip
            Border
            Text
            OverlayImage

        End Enum

#End Region

#Region " Properties "

        Public Property ProcessingOptionDisplayName() As String
            Get
                Return _processingOptionDisplayName
            End Get
            Set(ByVal value As String)
                _processingOptionDisplayName = value
            End Set
        End Property

        Public Property ProcessingOptionType() As OptionType
            Get
                Return _processingOptionType
            End Get
            Set(ByVal value As OptionType)
                _processingOptionType = value
            End Set
        End Property

        Public Property ProcessingOptionOrder() As Integer
            Get
                Return _processingOptionOrder
            End Get
            Set(ByVal value As Integer)
                _processingOptionOrder = value
            End Set
        End Property

        Public Property ProcessingOptionTicked() As Boolean
            Get
                Return _processingOptionTicked
            End Get
            Set(ByVal value As Boolean)
                _processingOptionTicked = value
                ' Raised on every assignment, even when the new value equals the old one.
                RaiseEvent TickedChanged(Me, New EventArgs)
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Writes the fields directly, so creating an option never raises TickedChanged.
        ''' </summary>
        Public Sub New(ByVal processingOptionDisplayName As String, ByVal processingOptionType As OptionType, ByVal processingOptionOrder As Integer, ByVal processingOptionTicked As Boolean)
            Me._processingOptionDisplayName = processingOptionDisplayName
            Me._processingOptionType = processingOptionType
            Me._processingOptionOrder = processingOptionOrder
            Me._processingOptionTicked = processingOptionTicked
        End Sub

        ''' <summary>
        ''' Nothing sorts before any option because a non-null instance returns 1. An argument of
        ''' another type throws InvalidCastException. Only the order is compared, so two options
        ''' with the same order compare as equal whatever their kind or name.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            If obj Is Nothing Then
                Return 1
            End If
            Dim otherProcessingOption As ProcessingOption = DirectCast(obj, ProcessingOption)
            Dim compareResult As Integer = Nothing
            compareResult = Me._processingOptionOrder.CompareTo(otherProcessingOption.ProcessingOptionOrder)
            Return compareResult

        End Function


    End Class
End Namespace
