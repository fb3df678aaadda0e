''' <summary>
''' Defines the enumerations that select image processing behaviour, nested in
''' ProcessingControlEnum, plus ProcessingOption, one step that can be ticked and ordered. No enum
''' sets explicit values, so members number from 0 in declared order:
''' ResizingMethod.WithinDimensionsAddBackground is 7, and reordering members changes any numbers
''' saved or compared. Every assignment to ProcessingOptionTicked raises TickedChanged, even one
''' that leaves the value unchanged, while the constructor writes the field directly and raises
''' nothing. CompareTo orders options by ProcessingOptionOrder and ranks Nothing below any option,
''' so sorting a list arranges the steps in that order.
''' </summary>
Friend NotInheritable Class ProcessingControlEnum

    Enum ResizingMethod
        HeightAndWidth
        Percentage
        ScaleHeight
        ScaleWidth
        MaximumSize
        WithinDimensions
        ScaleByLargestDimension
        WithinDimensionsAddBackground
    End Enum

    Enum BorderOption
        One
        Two
    End Enum

    Enum OuputFolderMethod
        Folder
        SubFolder
    End Enum

    Enum TextPositioningMethod
        XAndYCoordinates
        PositionWithOffset
    End Enum

    Enum ImageOverlayPositioningMethod
        XAndYCoordinates
        PositionWithOffset
    End Enum

    Enum ResolutionMethod
        MaintainOriginal
        ManuallySet
    End Enum

    Enum TiffCompressionLevelMethod
        Lzw
        NoCompression
    End Enum

    Enum InterpolationMethod
        Bicubic
        BicubicHighQuality
        Bilinear
        BilinearHighQuality
        HighQuality
        LowQuality
        NearestNeighbor
    End Enum

End Class

<Serializable()> _
Class ProcessingOption : Implements IComparable

#Region "Event Handlers"
    Public Event TickedChanged As EventHandler(Of EventArgs)
#End Region

#Region "Class Properties"

    Enum OptionType
        Crop
        Resize
        RotateFlip
        Border
        Text
        OverlayImage
    End Enum

    Private _processingOptionDisplayName As String = ""
    Public Property ProcessingOptionDisplayName As String
        Get
            Return _processingOptionDisplayName
        End Get
        Set(value As String)
            _processingOptionDisplayName = value
        End Set
    End Property

    Private _processingOptionType As OptionType = OptionType.Border
    Public Property ProcessingOptionType As OptionType
        Get
            Return _processingOptionType
        End Get
        Set(value As OptionType)
            _processingOptionType = value
        End Set
    End Property

    Private _processingOptionOrder As Integer = 0
    Public Property ProcessingOptionOrder As Integer
        Get
            Return _processingOptionOrder
        End Get
        Set(value As Integer)
            _processingOptionOrder = value
        End Set
    End Property

    Private _processingOptionTicked As Boolean = False
    Public Property ProcessingOptionTicked As Boolean
        Get
            Return _processingOptionTicked
        End Get
        Set(value As Boolean)
            _processingOptionTicked = value
            RaiseEvent TickedChanged(Me, New EventArgs())
        End Set
    End Property

#End Region

#Region "Class Constructor"

    Sub New(ByVal processingOptionDisplayName As String, _
            ByVal processingOptionType As OptionType, _
            ByVal processingOptionOrder As Integer, _
            ByVal processingOptionTicked As Boolean)

        Me._processingOptionDisplayName = processingOptionDisplayName
        Me._processingOptionType = processingOptionType
        Me._processingOptionOrder = processingOptionOrder
        Me._processingOptionTicked = processingOptionTicked
    End Sub

#End Region

#Region "Class Methods"

    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        If obj Is Nothing Then Return 1
        Dim otherProcessingOption As ProcessingOption = CType(obj, ProcessingOption)
        Return Me._processingOptionOrder.CompareTo(otherProcessingOption.ProcessingOptionOrder)
    End Function

#End Region

End Class
