''' <summary>
''' Raised by ProcessingOptionsControl when a processing option is ticked or unticked.
''' </summary>
Friend Class ProcessingOptionControlTickedChangedEventArgs
    Inherits EventArgs

    Public Property TheOption As ProcessingOption.OptionType

    Public Property IsTicked As Boolean

End Class
