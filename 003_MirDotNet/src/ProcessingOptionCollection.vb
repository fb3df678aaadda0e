''' <summary>
''' The processing options of a profile, bound to the processing options grid. The list position
''' and ProcessingOptionOrder are separate values, and only Sort brings them into line.
''' </summary>
<Serializable()> _
Friend Class ProcessingOptionCollection
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As ProcessingOption
        Get
            Return CType(List(index), ProcessingOption)
        End Get
        Set(ByVal value As ProcessingOption)
            List(index) = value
        End Set
    End Property

    Public Function Add(ByVal value As ProcessingOption) As Integer
        Return List.Add(value)
    End Function

    ''' <summary>
    ''' Sorts by ProcessingOptionOrder through ProcessingOption.CompareTo.
    ''' </summary>
    Public Sub Sort()
        InnerList.Sort()
    End Sub

    ''' <summary>
    ''' Returns the first option of that type, or Nothing if there is none.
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
    ''' Returns the first option with that order by list position, or Nothing.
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
