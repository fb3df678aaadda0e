Imports System
Imports RennoRix
Imports Acumen.Utility
Imports Telerik.WinControls.UI
Imports Acumen.IO
Imports System.Drawing
Imports Acumen.Importers
Imports System.IO
Imports System.Globalization
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization
Imports MirDotNet.ProfileSettings

Namespace Util.Mir2ProfileSettings
''' <summary>
''' Root of the old serialized profile layout, with one sub-profile object per processing step. Each
''' sub-profile is created up front, so a newly constructed instance is fully populated with
''' defaults. Instances are read back from files through LoadProfile. BinaryFormatter stores and
''' matches fields by name, so renaming a private field here would stop older files from restoring
''' it.
''' </summary>
<Serializable()> Friend Class Profile

    ''' <summary>
    ''' These initializers supply defaults only for newly constructed profiles. Deserialization does
    ''' not run them, so a loaded profile holds exactly what the file stored.
    ''' </summary>
    Private _processing As New ProcessingProfile
    Private _resizing As New ResizingProfile
    Private _rotateFlip As New RotateFlipProfile
    Private _border As New BorderProfile
    Private _crop As New CropProfile
    Private _text As New TextProfile
    Private _imageOverlay As New ImageOverlayProfile
    Private _save As New SaveProfile


    ''' <summary>
    ''' Setters accept any value, including Nothing, and no code here checks the sections. The
    ''' converter in Mir2Helper reads from every one of them.
    ''' </summary>
    Public Property Processing() As ProcessingProfile
        Get
            Return _processing
        End Get

        Set(ByVal value As ProcessingProfile)
            _processing = value
        End Set
    End Property

    Public Property Resizing() As ResizingProfile
        Get
            Return _resizing
        End Get

        Set(ByVal value As ResizingProfile)
            _resizing = value
        End Set
    End Property

    Public Property RotateFlip() As RotateFlipProfile
        Get
            Return _rotateFlip
        End Get

        Set(ByVal value As RotateFlipProfile)
            _rotateFlip = value
        End Set
    End Property

    Public Property Border() As BorderProfile
        Get
            Return _border
        End Get

        Set(ByVal value As BorderProfile)
            _border = value
        End Set
    End Property

    Public Property Crop() As CropProfile
        Get
            Return _crop
        End Get

        Set(ByVal value As CropProfile)
            _crop = value
        End Set
    End Property

    Public Property Text() As TextProfile
        Get
            Return _text
        End Get

        Set(ByVal value As TextProfile)
            _text = value
        End Set
    End Property

    Public Property ImageOverlay() As ImageOverlayProfile
        Get
            Return _imageOverlay
        End Get

        Set(ByVal value As ImageOverlayProfile)
            _imageOverlay = value
        End Set
    End Property

    Public Property Save() As SaveProfile
        Get
            Return _save
        End Get

        Set(ByVal value As SaveProfile)
            _save = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the file read-only and deserializes a Profile while the invariant culture is set on
    ''' the calling thread. Returns Nothing when opening fails with an IOException, such as a
    ''' missing file, or when the stream raises a SerializationException. Other errors raised while
    ''' opening are rethrown. The caller's culture is put back on every exit path.
    ''' </summary>
    Public Shared Function LoadProfile(ByVal fileName As String) As Profile
        'to avoid ´.´ as decimal separator
        Dim ci As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' Set before the file is opened, so every return and throw below must restore ci.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        'open profile-file
        Dim fs As FileStream

        Try
            ' FileMode.Open requires an existing file. FileNotFoundException and
            ' DirectoryNotFoundException derive from IOException, so they take the Nothing branch.
            fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Catch ex As IOException
            Thread.CurrentThread.CurrentCulture = ci
            Return Nothing
        Catch
            Thread.CurrentThread.CurrentCulture = ci
            Throw
        End Try
        ' BinaryFormatter rebuilds the object graph without running constructors or field
        ' initializers.
        Dim bf As IFormatter = New BinaryFormatter
        ' Stays Nothing when deserialization throws a SerializationException, and that Nothing is
        ' what the function returns.
        Dim p As Profile = Nothing

        Try
            'needed in older .profile-versions... because previously the Acumen.Util.Profile was used and there were size-problems during deserialization 
            bf.Binder = New Mir2DeserializationBinder
            ' If the stream's root object is some other type, DirectCast throws
            ' InvalidCastException rather than SerializationException. That exception is not
            ' caught here, and it reaches the caller after the Finally block has run.
            p = DirectCast(bf.Deserialize(fs), Profile)
        Catch ex As SerializationException
            'workaround if predefined profile... select new profile
        Finally
            ' Runs on success and failure alike: the culture is restored and the stream is closed
            ' whether or not the data could be read.
            Thread.CurrentThread.CurrentCulture = ci
            fs.Flush()
            fs.Close()
        End Try
        Return p

    End Function

End Class

#Region "Profile-classes"
''' <summary>
''' Holds the list of processing options read from the old file. The converter matches these entries
''' to the current options by type.
''' </summary>
<Serializable()> Friend Class ProcessingProfile

    Private _processingOptions As New ProcessingOptionCollection

    ''' <summary>
    ''' Read-only, so the collection instance cannot be replaced, though entries can still be added
    ''' to it or changed.
    ''' </summary>
    Public ReadOnly Property ProcessingOptions() As ProcessingOptionCollection
        Get
            Return _processingOptions
        End Get
    End Property

End Class

''' <summary>
''' Resize settings of the old layout. ResizeMethod holds the chosen mode next to the width, height,
''' percentage and dimension values, and the converter copies all of them regardless of mode.
''' </summary>
<Serializable()> Friend Class ResizingProfile

    ''' <summary>
    ''' Defaults for a new profile: Percentage mode at 50, with 100 for the width, height and
    ''' dimension values.
    ''' </summary>
    Private _resizeMethod As ProfileSupport.ResizingMethod = ProfileSupport.ResizingMethod.Percentage
    Private _resizeWidth As Integer = 100
    Private _resizeHeight As Integer = 100
    Private _resizePercentage As Integer = 50
    Private _resizeDimension As Integer = 100


    Public Property ResizeMethod() As ProfileSupport.ResizingMethod
        Get
            Return _resizeMethod
        End Get

        Set(ByVal value As ProfileSupport.ResizingMethod)
            _resizeMethod = value
        End Set
    End Property


    Public Property ResizeWidth() As Integer
        Get
            Return _resizeWidth
        End Get

        Set(ByVal value As Integer)
            _resizeWidth = value
        End Set
    End Property

    Public Property ResizeHeight() As Integer
        Get
            Return _resizeHeight
        End Get

        Set(ByVal value As Integer)
            _resizeHeight = value
        End Set
    End Property

    Public Property ResizePercentage() As Integer
        Get
            Return _resizePercentage
        End Get

        Set(ByVal value As Integer)
            _resizePercentage = value
        End Set
    End Property

    Public Property ResizeDimension() As Integer
        Get
            Return _resizeDimension
        End Get

        Set(ByVal value As Integer)
            _resizeDimension = value
        End Set
    End Property

End Class

''' <summary>
''' Rotation and flip are stored as two independent values, each defaulting to None.
''' </summary>
<Serializable()> Friend Class RotateFlipProfile

    Private _rotateMethod As ProfileSupport.Rotation = ProfileSupport.Rotation.None
    Private _flipMethod As ProfileSupport.Flip = ProfileSupport.Flip.None

    Public Property RotateMethod() As ProfileSupport.Rotation
        Get
            Return _rotateMethod
        End Get

        Set(ByVal value As ProfileSupport.Rotation)
            _rotateMethod = value
        End Set
    End Property


    Public Property FlipMethod() As ProfileSupport.Flip
        Get
            Return _flipMethod
        End Get

        Set(ByVal value As ProfileSupport.Flip)
            _flipMethod = value
        End Set
    End Property

End Class

''' <summary>
''' A single border given as four separate edge widths plus one fill. The widths default to 0. The
''' converter maps them to the first border slot of the current layout.
''' </summary>
<Serializable()> Friend Class BorderProfile

    Private _borderTop As Integer
    Private _borderBottom As Integer
    Private _borderRight As Integer
    Private _borderLeft As Integer
    Private _borderFill As New Fill

   
    Public Property BorderTop() As Integer
        Get
            Return _borderTop
        End Get

        Set(ByVal value As Integer)
            _borderTop = value
        End Set
    End Property

    Public Property BorderBottom() As Integer
        Get
            Return _borderBottom
        End Get

        Set(ByVal value As Integer)
            _borderBottom = value
        End Set
    End Property

    Public Property BorderRight() As Integer
        Get
            Return _borderRight
        End Get

        Set(ByVal value As Integer)
            _borderRight = value
        End Set
    End Property

    Public Property BorderLeft() As Integer
        Get
            Return _borderLeft
        End Get

        Set(ByVal value As Integer)
            _borderLeft = value
        End Set
    End Property

    Public Property BorderFill() As Fill
        Get
            Return _borderFill
        End Get

        Set(ByVal value As Fill)
            _borderFill = value
        End Set
    End Property

End Class

''' <summary>
''' Crop rectangle. Its origin defaults to 0,0 and its size to 100 by 100.
''' </summary>
<Serializable()> Friend Class CropProfile

    Private _cropXCoordinate As Integer
    Private _cropYCoordinate As Integer
    Private _cropHeight As Integer = 100
    Private _cropWidth As Integer = 100

    Public Property CropXCoordinate() As Integer
        Get
            Return _cropXCoordinate
        End Get

        Set(ByVal value As Integer)
            _cropXCoordinate = value
        End Set
    End Property

    Public Property CropYCoordinate() As Integer
        Get
            Return _cropYCoordinate
        End Get

        Set(ByVal value As Integer)
            _cropYCoordinate = value
        End Set
    End Property

    Public Property CropHeight() As Integer
        Get
            Return _cropHeight
        End Get

        Set(ByVal value As Integer)
            _cropHeight = value
        End Set
    End Property

    Public Property CropWidth() As Integer
        Get
            Return _cropWidth
        End Get

        Set(ByVal value As Integer)
            _cropWidth = value
        End Set
    End Property

End Class

''' <summary>
''' Text overlay settings. TextPositioning chooses between the X/Y values and a named Position with
''' offsets, and all of these values are stored either way.
''' </summary>
<Serializable()> Friend Class TextProfile

    Private _textFontFill As New Fill
    ''' <summary>
    ''' The converter reads the effect, name, size and style fields of this font object one by one.
    ''' </summary>
    Private _textFontSetting As New Font
    Private _textPositioning As ProfileSupport.TextPositioningMethod = ProfileSupport.TextPositioningMethod.XAndYCoordinates
    Private _textOrientation As ProfileSupport.Orientation = ProfileSupport.Orientation.Horizontal
    Private _textPosition As ProfileSupport.Position = ProfileSupport.Position.TopLeft
    ''' <summary>
    ''' Starts as an empty string rather than Nothing in a new profile.
    ''' </summary>
    Private _textText As String = ""
    Private _textPositionX As Integer
    Private _textPositionY As Integer
    Private _textPositionOffsetX As Integer
    Private _textPositionOffsetY As Integer
    ''' <summary>
    ''' OptionalField lets files that lack these three fields still deserialize. A missing optional
    ''' field is left at its type default, not at its initializer. That gives 0 for the angle and
    ''' transparency and Left, the first Alignment member, for alignment, which here match the
    ''' initializers.
    ''' </summary>
    <OptionalField()> Private _textOrientationFreeAngle As Integer = 0
    <OptionalField()> Private _textAlignment As ProfileSupport.Alignment = ProfileSupport.Alignment.Left
    <OptionalField()> Private _textFontTransparencyPercentage As Integer = 0

 
    ''' <summary>
    ''' Returns the stored Fill itself, so changes made through the returned object alter this
    ''' profile.
    ''' </summary>
    Public Property TextFontFill() As Fill
        Get
            Return _textFontFill
        End Get

        Set(ByVal value As Fill)
            _textFontFill = value
        End Set
    End Property

    Public Property TextFontSetting() As Font
        Get
            Return _textFontSetting
        End Get

        Set(ByVal value As Font)
            _textFontSetting = value
        End Set
    End Property

    Public Property TextPositioning() As ProfileSupport.TextPositioningMethod
        Get
            Return _textPositioning
        End Get

        Set(ByVal value As ProfileSupport.TextPositioningMethod)
            _textPositioning = value
        End Set
    End Property

    Public Property TextOrientation() As ProfileSupport.Orientation
        Get
            Return _textOrientation
        End Get

        Set(ByVal value As ProfileSupport.Orientation)
            _textOrientation = value
        End Set
    End Property

    Public Property TextPosition() As ProfileSupport.Position
        Get
            Return _textPosition
        End Get

        Set(ByVal value As ProfileSupport.Position)
            _textPosition = value
        End Set
    End Property

    Public Property TextText() As String
        Get
            Return _textText
        End Get

        Set(ByVal value As String)
            _textText = value

        End Set
    End Property

    Public Property TextPositionX() As Integer
        Get
            Return _textPositionX
        End Get

        Set(ByVal value As Integer)
            _textPositionX = value
        End Set
    End Property

    Public Property TextPositionY() As Integer
        Get
            Return _textPositionY
        End Get

        Set(ByVal value As Integer)
            _textPositionY = value
        End Set
    End Property

    Public Property TextPositionOffsetX() As Integer
        Get
            Return _textPositionOffsetX
        End Get

        Set(ByVal value As Integer)
            _textPositionOffsetX = value
        End Set
    End Property

    Public Property TextPositionOffsetY() As Integer
        Get
            Return _textPositionOffsetY
        End Get

        Set(ByVal value As Integer)
            _textPositionOffsetY = value
        End Set
    End Property

    Public Property TextAlignment() As ProfileSupport.Alignment
        Get
            Return _textAlignment
        End Get

        Set(ByVal value As ProfileSupport.Alignment)
            _textAlignment = value
        End Set
    End Property

    Public Property TextOrientationFreeAngle() As Integer
        Get
            Return _textOrientationFreeAngle
        End Get

        Set(ByVal value As Integer)
            _textOrientationFreeAngle = value
        End Set
    End Property

    Public Property TextFontTransparencyPercentage() As Integer
        Get
            Return _textFontTransparencyPercentage
        End Get

        Set(ByVal value As Integer)
            _textFontTransparencyPercentage = value
        End Set
    End Property


End Class

''' <summary>
''' Image overlay settings. The positioning and transparency enums choose which of the other values
''' apply, and every value is stored regardless of that choice.
''' </summary>
<Serializable()> Friend Class ImageOverlayProfile

    Private _imageOverlayPositioning As ProfileSupport.ImageOverlayPositioningMethod = ProfileSupport.ImageOverlayPositioningMethod.XAndYCoordinates
    Private _imageOverlayTransparency As ProfileSupport.ImageOverlayTransparency = ProfileSupport.ImageOverlayTransparency.ExistingImageTransparency
    Private _imageOverlayPosition As ProfileSupport.Position = ProfileSupport.Position.TopLeft
    ''' <summary>
    ''' Color is a serializable structure, so the chosen color is written into the file by value.
    ''' </summary>
    Private _imageOverlayTransparencyColor As Color = Color.White
    Private _imageOverlayPositionX As Integer
    Private _imageOverlayPositionY As Integer
    Private _imageOverlayPositionOffsetX As Integer
    Private _imageOverlayPositionOffsetY As Integer
    ''' <summary>
    ''' Has no initializer, so a new profile holds Nothing here, and the converter copies it as is.
    ''' </summary>
    Private _imageOverlayFileName As String

   
    Public Property ImageOverlayPositioning() As ProfileSupport.ImageOverlayPositioningMethod
        Get
            Return _imageOverlayPositioning
        End Get

        Set(ByVal value As ProfileSupport.ImageOverlayPositioningMethod)
            _imageOverlayPositioning = value
        End Set
    End Property

    Public Property ImageOverlayTransparency() As ProfileSupport.ImageOverlayTransparency
        Get
            Return _imageOverlayTransparency
        End Get

        Set(ByVal value As ProfileSupport.ImageOverlayTransparency)
            _imageOverlayTransparency = value
        End Set
    End Property

    Public Property ImageOverlayPosition() As ProfileSupport.Position
        Get
            Return _imageOverlayPosition
        End Get

        Set(ByVal value As ProfileSupport.Position)
            _imageOverlayPosition = value
        End Set
    End Property

    Public Property ImageOverlayTransparencyColor() As Color
        Get
            Return _imageOverlayTransparencyColor
        End Get

        Set(ByVal value As Color)
            _imageOverlayTransparencyColor = value
        End Set
    End Property

    Public Property ImageOverlayPositionX() As Integer
        Get
            Return _imageOverlayPositionX
        End Get

        Set(ByVal value As Integer)
            _imageOverlayPositionX = value
        End Set
    End Property

    Public Property ImageOverlayPositionY() As Integer
        Get
            Return _imageOverlayPositionY
        End Get

        Set(ByVal value As Integer)
            _imageOverlayPositionY = value
        End Set
    End Property

    Public Property ImageOverlayPositionOffsetX() As Integer
        Get
            Return _imageOverlayPositionOffsetX
        End Get

        Set(ByVal value As Integer)
            _imageOverlayPositionOffsetX = value
        End Set
    End Property

    Public Property ImageOverlayPositionOffsetY() As Integer
        Get
            Return _imageOverlayPositionOffsetY
        End Get

        Set(ByVal value As Integer)
            _imageOverlayPositionOffsetY = value
        End Set
    End Property

    Public Property ImageOverlayFileName() As String
        Get
            Return _imageOverlayFileName
        End Get

        Set(ByVal value As String)
            _imageOverlayFileName = value
        End Set
    End Property

End Class

''' <summary>
''' Output settings of the old layout, covering file type, compression, quality, metadata,
''' interpolation, renaming, resolution and destination folder. The converter copies each of them
''' unchanged.
''' </summary>
<Serializable()> Friend Class SaveProfile

    ''' <summary>
    ''' Default selected index, stored and converted as a plain integer.
    ''' </summary>
    Private _saveProcessedImageFileTypeSelectedIndex As Integer = 4
    Private _saveTiffCompressionLevel As ProfileSupport.TiffCompressionLevelMethod = ProfileSupport.TiffCompressionLevelMethod.Lzw
    Private _saveJpegQuality As Integer = 100
    Private _saveRetainMetaInformation As Boolean = True
    Private _saveInterpolationMethod As ProfileSupport.InterpolationMethod = ProfileSupport.InterpolationMethod.BicubicHighQuality
    Private _saveImageFileRenamingAddPrefix As Boolean
    Private _saveImageFileRenamingAddSuffix As Boolean
    ''' <summary>
    ''' The prefix and suffix strings are kept even while their Add flags are False.
    ''' </summary>
    Private _saveImageFileRenamingPrefix As String = ""
    Private _saveImageFileRenamingSuffix As String = ""
    Private _saveResolutionMethod As ProfileSupport.ResolutionMethod = ProfileSupport.ResolutionMethod.ManuallySet
    ''' <summary>
    ''' Default resolution value of 96, paired with ManuallySet as the default resolution method.
    ''' </summary>
    Private _saveResolution As Integer = 96
    Private _saveOutputFolderMethod As ProfileSupport.OuputFolderMethod = ProfileSupport.OuputFolderMethod.Folder
    ''' <summary>
    ''' Default absolute output folder for the Folder method. The subfolder value defaults to a
    ''' single dot.
    ''' </summary>
    Private _saveOutputFolder As String = "C:\MIR\"
    Private _saveOutputSubFolder As String = "."
    ''' <summary>
    ''' Marked OptionalField so that files lacking them still load. A missing optional field gets
    ''' its type default rather than its initializer, so both become False. A file without
    ''' _saveFileReplaceWarning therefore loads with the warning off, although a new profile starts
    ''' with it on.
    ''' </summary>
    <OptionalField()> Private _saveFileReplaceWarning As Boolean = True
    <OptionalField()> Private _saveRecreateFolderStructure As Boolean

    Public Property SaveProcessedImageFileTypeSelectedIndex() As Integer
        Get
            Return _saveProcessedImageFileTypeSelectedIndex
        End Get

        Set(ByVal value As Integer)
            _saveProcessedImageFileTypeSelectedIndex = value
        End Set
    End Property

    Public Property SaveTiffCompressionLevel() As ProfileSupport.TiffCompressionLevelMethod
        Get
            Return _saveTiffCompressionLevel
        End Get

        Set(ByVal value As ProfileSupport.TiffCompressionLevelMethod)
            _saveTiffCompressionLevel = value
        End Set
    End Property

    Public Property SaveJpegQuality() As Integer
        Get
            Return _saveJpegQuality
        End Get

        Set(ByVal value As Integer)
            _saveJpegQuality = value
        End Set
    End Property

    Public Property SaveRetainMetaInformation() As Boolean
        Get
            Return _saveRetainMetaInformation
        End Get

        Set(ByVal value As Boolean)
            _saveRetainMetaInformation = value
        End Set
    End Property

    Public Property SaveInterpolationMethod() As ProfileSupport.InterpolationMethod
        Get
            Return _saveInterpolationMethod
        End Get

        Set(ByVal value As ProfileSupport.InterpolationMethod)
            _saveInterpolationMethod = value
        End Set
    End Property

    Public Property SaveImageFileRenamingAddPrefix() As Boolean
        Get
            Return _saveImageFileRenamingAddPrefix
        End Get

        Set(ByVal value As Boolean)
            _saveImageFileRenamingAddPrefix = value
        End Set
    End Property

    Public Property SaveImageFileRenamingAddSuffix() As Boolean
        Get
            Return _saveImageFileRenamingAddSuffix
        End Get

        Set(ByVal value As Boolean)
            _saveImageFileRenamingAddSuffix = value
        End Set
    End Property


    Public Property SaveImageFileRenamingPrefix() As String
        Get
            Return _saveImageFileRenamingPrefix
        End Get

        Set(ByVal value As String)
            _saveImageFileRenamingPrefix = value
        End Set
    End Property

    Public Property SaveImageFileRenamingSuffix() As String
        Get
            Return _saveImageFileRenamingSuffix
        End Get

        Set(ByVal value As String)
            _saveImageFileRenamingSuffix = value
        End Set
    End Property

    Public Property SaveResolutionMethod() As ProfileSupport.ResolutionMethod
        Get
            Return _saveResolutionMethod
        End Get

        Set(ByVal value As ProfileSupport.ResolutionMethod)
            _saveResolutionMethod = value
        End Set
    End Property


    Public Property SaveResolution() As Integer
        Get
            Return _saveResolution
        End Get

        Set(ByVal value As Integer)
            _saveResolution = value
        End Set
    End Property

    Public Property SaveOutputFolderMethod() As ProfileSupport.OuputFolderMethod
        Get
            Return _saveOutputFolderMethod
        End Get

        Set(ByVal value As ProfileSupport.OuputFolderMethod)
            _saveOutputFolderMethod = value
        End Set
    End Property

    Public Property SaveOutputFolder() As String
        Get
            Return _saveOutputFolder
        End Get

        Set(ByVal value As String)
            _saveOutputFolder = value
        End Set
    End Property

    Public Property SaveOutputSubFolder() As String
        Get
            Return _saveOutputSubFolder
        End Get

        Set(ByVal value As String)
            _saveOutputSubFolder = value
        End Set
    End Property

    Public Property SaveFileReplaceWarning() As Boolean
        Get
            Return _saveFileReplaceWarning
        End Get
        Set(ByVal value As Boolean)
            _saveFileReplaceWarning = value
        End Set
    End Property

    Public Property SaveRecreateFolderStructure() As Boolean
        Get
            Return _saveRecreateFolderStructure
        End Get
        Set(ByVal value As Boolean)
            _saveRecreateFolderStructure = value
        End Set
    End Property
End Class
#End Region


#Region "Profile-support-classes"
''' <summary>
''' Container for the old layout's enums. BinaryFormatter stores an enum field as its underlying
''' integer, so a saved file records each member's position. Inserting or reordering members would
''' change the meaning of existing files. For example, ResizingMethod.Percentage is stored as 1 and
''' Rotation.OneEightyDegrees as 2.
''' </summary>
<Serializable()> Friend Class ProfileSupport

    Enum Alignment
        Left
        Center
        Right
    End Enum

    Enum Flip
        None
        Horizontal
        Vertical
        HorizontalAndVertical
    End Enum

    Enum ImageOverlayPositioningMethod
        XAndYCoordinates
        PositionWithOffset
    End Enum

    Enum ImageOverlayTransparency
        ExistingImageTransparency
        AreasMatchingColor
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

    Enum Orientation
        Horizontal
        Vertical
        FreeAngle
    End Enum

    Enum OuputFolderMethod
        Folder
        SubFolder
    End Enum

    Enum Position
        TopLeft
        TopMiddle
        TopRight
        MiddleLeft
        MiddleMiddle
        MiddleRight
        BottomLeft
        BottomMiddle
        BottomRight
    End Enum

    ''' <summary>
    ''' Seven modes numbered 0 to 6 in declaration order. HeightAndWidth is 0 and
    ''' ScaleByLargestDimension is 6.
    ''' </summary>
    Enum ResizingMethod
        HeightAndWidth
        Percentage
        ScaleHeight
        ScaleWidth
        MaximumSize
        WithinDimensions
        ScaleByLargestDimension
    End Enum

    Enum ResolutionMeasurement
        DotsPerInch
        DotsPerCentimeter
    End Enum

    Enum ResolutionMethod
        MaintainOriginal
        ManuallySet
    End Enum

    Enum Rotation
        None
        NinetyDegrees
        OneEightyDegrees
        TwoSeventyDegrees
    End Enum

    Enum TextPositioningMethod
        XAndYCoordinates
        PositionWithOffset
    End Enum

    Enum TiffCompressionLevelMethod
        Lzw
        NoCompression
    End Enum

End Class

''' <summary>
''' Fill description used for the border and the text: a style plus two colors, a gradient angle and
''' a hatch pattern. All fields are kept whatever the style, and the converter copies each one into
''' a RennoRix.Fill.
''' </summary>
<Serializable()> Friend Class Fill

    ''' <summary>
    ''' Stored as an integer like the ProfileSupport enums, so member order is part of the file
    ''' format.
    ''' </summary>
    Enum FillStyle
        Solid
        Hatched
        LinearGradient
        RadialGradient
    End Enum

    ''' <summary>
    ''' Defaults are a solid style, black first color, white second color, angle 0 and
    ''' backward-diagonal hatch.
    ''' </summary>
    Private _style As FillStyle = FillStyle.Solid
    Private _colorOne As Color = Color.Black
    Private _colorTwo As Color = Color.White
    Private _linearGradientAngle As Single
    ''' <summary>
    ''' Drawing2D resolves to System.Drawing.Drawing2D through the System.Drawing import.
    ''' </summary>
    Private _hatchedStyle As Drawing2D.HatchStyle = Drawing2D.HatchStyle.BackwardDiagonal

    Public Property Style() As FillStyle
        Get
            Return _style
        End Get

        Set(ByVal value As FillStyle)
            _style = value
        End Set
    End Property


    Public Property ColorOne() As Color
        Get
            Return _colorOne
        End Get

        Set(ByVal value As Color)
            _colorOne = value
        End Set
    End Property

    Public Property ColorTwo() As Color
        Get
            Return _colorTwo
        End Get

        Set(ByVal value As Color)
            _colorTwo = value
        End Set
    End Property

    Public Property LinearGradientAngle() As Single
        Get
            Return _linearGradientAngle
        End Get

        Set(ByVal value As Single)
            _linearGradientAngle = value
        End Set
    End Property

    Public Property HatchedStyle() As Drawing2D.HatchStyle
        Get
            Return _hatchedStyle
        End Get

        Set(ByVal value As Drawing2D.HatchStyle)
            _hatchedStyle = value
        End Set
    End Property

End Class
#End Region

End Namespace
