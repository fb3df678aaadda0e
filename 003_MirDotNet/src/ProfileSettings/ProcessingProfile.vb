Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class ProcessingProfile
    ''' <summary>The one and only processing option collection which contains settings of all tickable processing options</summary>
    Private _processingOptions As ProcessingOptionCollection = New ProcessingOptionCollection()

    Public Sub New()
        ' Is an empty constructor!
    End Sub

    ''' <summary>Gets the processing options collection that contains settings of all tickable processing options.</summary>
    Public ReadOnly Property ProcessingOptions() As ProcessingOptionCollection
        Get
            Return _processingOptions
        End Get
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As ProcessingProfile
        Dim copy As ProcessingProfile = New ProcessingProfile()

        For Each poiOld As ProcessingOption In _processingOptions
            Dim poiNew As New ProcessingOption(poiOld.ProcessingOptionDisplayName, poiOld.ProcessingOptionType, poiOld.ProcessingOptionOrder, poiOld.ProcessingOptionTicked)
            copy.ProcessingOptions.Add(poiNew)
        Next

        Return copy
    End Function

End Class
End Namespace
