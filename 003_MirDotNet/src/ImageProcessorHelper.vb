' Wraps one ImageProcessor and drives it from a ProfileSettings.Profile. ProcessImage sets the
' interpolation mode, loads the source file and works out the output path and format. It then
' applies each ticked processing option in list order, and optionally sets the resolution and
' saves. DetermineProcessedImageFileOutputPath is shared, so the same path and format can be
' computed without a helper instance; ProcessImage calls it before applying options because the
' text options take the output path. The processor is created in the constructor and released in
' Dispose, and the working image stays in it between calls, exposed through ProcessedImage.
Imports System.IO
Imports RennoRix
Imports MirDotNet.ProfileSettings.Enums
Friend Class ImageProcessorHelper
    Implements IDisposable

#Region " Properties "

    ''' <summary>
    ''' Owned by this helper: created in New, then disposed and set to Nothing by Dispose, so no
    ''' member that uses it may be called after Dispose.
    ''' </summary>
    Private _processor As ImageProcessor
    ''' <summary>
    ''' Reads and replaces the processor's working image directly; after ProcessImage runs with
    ''' saveProcessedImage False, the processed result is left here rather than written to disk.
    ''' </summary>
    Public Property ProcessedImage() As Image
        Get
            Return _processor.ProcessImage
        End Get
        Set(ByVal value As Image)
            _processor.ProcessImage = value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub ProcessImage(ByVal theImageFilePath As String, ByVal theProfile As ProfileSettings.Profile, ByVal saveProcessedImage As Boolean)

        Try

#Region " Process Image "

            ' Interpolation is set before Load so it is in place for every resize and transform
            ' that follows; a value that matches no case leaves the processor's current mode
            ' unchanged, which on a reused helper is whatever the previous call set.
            Select Case theProfile.Save.SaveInterpolationMethod
                Case ProcessingControlEnum.InterpolationMethod.Bicubic
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bicubic
                Case ProcessingControlEnum.InterpolationMethod.BicubicHighQuality
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                Case ProcessingControlEnum.InterpolationMethod.Bilinear
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bilinear
                Case ProcessingControlEnum.InterpolationMethod.BilinearHighQuality
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                Case ProcessingControlEnum.InterpolationMethod.HighQuality
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.High
                Case ProcessingControlEnum.InterpolationMethod.LowQuality
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Low
                Case ProcessingControlEnum.InterpolationMethod.NearestNeighbor
                    _processor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            End Select

            'load image into processor
            _processor.Load(theImageFilePath)

#End Region

#Region " Determine Save Path and Create Processed File "

            ' Filled through the ByRef argument of the next call with the saveable format the
            ' profile selects; it stays Nothing if the selected index matches no extension.
            Dim theProcessedFileImageFormat As ImageFormat = Nothing
            ' The path is computed from the loaded ImageFile before any option runs, because the
            ' text options receive it as an argument and the save step writes to it.
            Dim theProcessedFilePath As String = DetermineProcessedImageFileOutputPath(theProfile, _processor.ProcessImageFile, theProcessedFileImageFormat)

#End Region

#Region " Determine and process options "

            ' Options are applied in the order they appear in the profile's list, and each acts on
            ' the result of the ones before, so crop then resize differs from resize then crop;
            ' unticked options are skipped, and each option reads its parameters from its own
            ' profile section.
            For Each theProcessingOption As ProcessingOption In theProfile.Processing.ProcessingOptions
                If theProcessingOption.ProcessingOptionTicked Then
                    Select Case theProcessingOption.ProcessingOptionType
                        Case ProcessingOption.OptionType.Border
#Region " Border "

                            Dim theBorderSetting As ProfileSettings.BorderProfile = theProfile.Border

                            'border one
                            _processor.AddBorder(theBorderSetting.BorderOneFill, _
                                                 theBorderSetting.BorderOneTop, _
                                                 theBorderSetting.BorderOneBottom, _
                                                 theBorderSetting.BorderOneLeft, _
                                                 theBorderSetting.BorderOneRight)

                            ' Border one is always added when the border option is ticked; a
                            ' second border is added after it only when the border type is Two.
                            If theBorderSetting.BorderTypeOption = ProcessingControlEnum.BorderOption.Two Then
                                'border two
                                _processor.AddBorder(theBorderSetting.BorderTwoFill, _
                                                 theBorderSetting.BorderTwoTop, _
                                                 theBorderSetting.BorderTwoBottom, _
                                                 theBorderSetting.BorderTwoLeft, _
                                                 theBorderSetting.BorderTwoRight)
                            End If
#End Region
                        Case ProcessingOption.OptionType.Crop
#Region " Crop "

                            Dim theCropSetting As ProfileSettings.CropProfile = theProfile.Crop
                            ' The crop rectangle is taken as X, Y, width, height straight from the
                            ' profile, e.g. 10, 20, 300, 200 keeps a 300 by 200 area whose
                            ' top-left corner is at 10,20.
                            _processor.Crop(New Rectangle(theCropSetting.CropXCoordinate, theCropSetting.CropYCoordinate, theCropSetting.CropWidth, theCropSetting.CropHeight))

#End Region
                        Case ProcessingOption.OptionType.OverlayImage
#Region " Overlay "

                            Dim theOverlaySetting As ProfileSettings.ImageOverlayProfile = theProfile.ImageOverlay

                            ' ReverseOverlay False draws the overlay file on the image and True
                            ' uses the underlay calls instead; in both branches PositionWithOffset
                            ' uses a named position plus X/Y offsets, XAndYCoordinates uses an
                            ' explicit point, and any other positioning value applies nothing.
                            If theOverlaySetting.ImageOverlayReverseOverlay = False Then

                                'overlay image
                                Select Case theOverlaySetting.ImageOverlayPositioning

                                    Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                                        _processor.OverlayImageByPosition(theOverlaySetting.ImageOverlayFileName, _
                                                                          theOverlaySetting.ImageOverlayTransparency, _
                                                                          theOverlaySetting.ImageOverlayTransparencyColor, _
                                                                          theOverlaySetting.ImageOverlayPosition, _
                                                                          theOverlaySetting.ImageOverlayPositionOffsetX, _
                                                                          theOverlaySetting.ImageOverlayPositionOffsetY, _
                                                                          theOverlaySetting.ImageOverlayOverallTransparencyPercentage)
                                    Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                                        _processor.OverlayImage(theOverlaySetting.ImageOverlayFileName, _
                                                                          theOverlaySetting.ImageOverlayTransparency, _
                                                                          theOverlaySetting.ImageOverlayTransparencyColor, _
                                                                          New Point(theOverlaySetting.ImageOverlayPositionX, theOverlaySetting.ImageOverlayPositionY), _
                                                                          theOverlaySetting.ImageOverlayOverallTransparencyPercentage)
                                End Select

                            Else

                                'underlay image
                                Select Case theOverlaySetting.ImageOverlayPositioning

                                    Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                                        _processor.UnderlayImageByPosition(theOverlaySetting.ImageOverlayFileName, _
                                                                          theOverlaySetting.ImageOverlayTransparency, _
                                                                          theOverlaySetting.ImageOverlayTransparencyColor, _
                                                                          theOverlaySetting.ImageOverlayPosition, _
                                                                          theOverlaySetting.ImageOverlayPositionOffsetX, _
                                                                          theOverlaySetting.ImageOverlayPositionOffsetY, _
                                                                          theOverlaySetting.ImageOverlayOverallTransparencyPercentage)
                                    Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                                        _processor.UnderlayImage(theOverlaySetting.ImageOverlayFileName, _
                                                                          theOverlaySetting.ImageOverlayTransparency, _
                                                                          theOverlaySetting.ImageOverlayTransparencyColor, _
                                                                          New Point(theOverlaySetting.ImageOverlayPositionX, theOverlaySetting.ImageOverlayPositionY), _
                                                                          theOverlaySetting.ImageOverlayOverallTransparencyPercentage)
                                End Select

                            End If

#End Region
                        Case ProcessingOption.OptionType.Resize
#Region " Resize "

                            Dim theResizingSetting As ProfileSettings.ResizingProfile = theProfile.Resizing

                            'resize
                            Select Case theResizingSetting.ResizeMethod

                                ' Each resize method takes only the fields it needs: the
                                ' size-based methods build a Size from width and height,
                                ' Percentage, ScaleByLargestDimension, ScaleHeight and ScaleWidth
                                ' take one value, and WithinDimensionsAddBackground also passes
                                ' the background fill.
                                Case ProcessingControlEnum.ResizingMethod.HeightAndWidth
                                    _processor.Resize(New Size(theResizingSetting.ResizeWidth, theResizingSetting.ResizeHeight))
                                Case ProcessingControlEnum.ResizingMethod.MaximumSize
                                    _processor.ResizeMaximumSize(New Size(theResizingSetting.ResizeWidth, theResizingSetting.ResizeHeight))
                                Case ProcessingControlEnum.ResizingMethod.Percentage
                                    _processor.ResizePercentage(theResizingSetting.ResizePercentage)
                                Case ProcessingControlEnum.ResizingMethod.ScaleByLargestDimension
                                    _processor.ResizeScaleByLargestDimension(theResizingSetting.ResizeDimension)
                                Case ProcessingControlEnum.ResizingMethod.ScaleHeight
                                    _processor.ResizeScaleToHeight(theResizingSetting.ResizeHeight)
                                Case ProcessingControlEnum.ResizingMethod.ScaleWidth
                                    _processor.ResizeScaleToWidth(theResizingSetting.ResizeWidth)
                                Case ProcessingControlEnum.ResizingMethod.WithinDimensions
                                    _processor.ResizeWithinDimensions(New Size(theResizingSetting.ResizeWidth, theResizingSetting.ResizeHeight))
                                Case ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground
                                    _processor.ResizeWithinDimensionsAddBackground(New Size(theResizingSetting.ResizeWidth, theResizingSetting.ResizeHeight), theResizingSetting.ResizeBackgroundFill)
                            End Select

#End Region
                        Case ProcessingOption.OptionType.RotateFlip
#Region " RotateFlip "

                            Dim theRotateFlipSetting As ProfileSettings.RotateFlipProfile = theProfile.RotateFlip
                            _processor.FlipRotate(theRotateFlipSetting.FlipMethod, theRotateFlipSetting.RotateMethod)

#End Region
                        Case ProcessingOption.OptionType.Text
#Region " Text "

                            Dim theTextSetting As ProfileSettings.TextProfile = theProfile.Text

                            'add text
                            Select Case theTextSetting.TextPositioning
                                ' Both text placements pass the processed file path computed
                                ' earlier, with the font, fill, orientation, free angle, alignment
                                ' and transparency; PositionWithOffset places text by a named
                                ' position and offsets, XAndYCoordinates by an explicit point.
                                Case ProcessingControlEnum.TextPositioningMethod.PositionWithOffset
                                    _processor.AddTextByPosition(theTextSetting.TextText, _
                                                                 theTextSetting.TextFontSetting, _
                                                                 theTextSetting.TextFontFill, _
                                                                 theTextSetting.TextOrientation, _
                                                                 theTextSetting.TextPosition, _
                                                                 theTextSetting.TextPositionOffsetX, _
                                                                 theTextSetting.TextPositionOffsetY, _
                                                                 theTextSetting.TextOrientationFreeAngle, _
                                                                 theTextSetting.TextAlignment, _
                                                                 theTextSetting.TextFontTransparencyPercentage, _
                                                                 theProcessedFilePath)
                                Case ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
                                    _processor.AddText(theTextSetting.TextText, _
                                                                 theTextSetting.TextFontSetting, _
                                                                 theTextSetting.TextFontFill, _
                                                                 theTextSetting.TextOrientation, _
                                                                 New Point(theTextSetting.TextPositionX, theTextSetting.TextPositionY), _
                                                                 theTextSetting.TextOrientationFreeAngle, _
                                                                 theTextSetting.TextAlignment, _
                                                                 theTextSetting.TextFontTransparencyPercentage, _
                                                                 theProcessedFilePath)
                            End Select

#End Region
                    End Select
                End If
            Next

#End Region

            'save processed file
            If saveProcessedImage Then

#Region " Save "

                ' Resolution is set before the save call so it applies to the saved file; a
                ' resolution method matching neither case leaves the processor's resolution as it
                ' is.
                With theProfile.Save

                    'set resolution
                    Select Case .SaveResolutionMethod
                        Case ProcessingControlEnum.ResolutionMethod.MaintainOriginal
                            _processor.SetResolutionToOriginal()
                        Case ProcessingControlEnum.ResolutionMethod.ManuallySet
                            _processor.SetResolution(.SaveResolution)
                    End Select

                    'save processed image
                    Select Case theProcessedFileImageFormat.Format
                        ' JPEG and TIFF have dedicated save calls that carry quality, metadata and
                        ' compression settings; every other saveable format goes through the
                        ' generic Save with its format value.
                        Case SupportedImageFormat.SupportedImageFileFormat.Jpeg
                            _processor.SaveJpeg(theProcessedFilePath, .SaveJpegQuality, .SaveRetainMetaInformation)
                        Case SupportedImageFormat.SupportedImageFileFormat.TIFF
                            'determine tiff compression level
                            Select Case .SaveTiffCompressionLevel
                                ' The LZW setting maps to True and NoCompression to False; a TIFF
                                ' compression value matching neither case means no file is
                                ' written.
                                Case ProcessingControlEnum.TiffCompressionLevelMethod.Lzw
                                    _processor.SaveTiff(theProcessedFilePath, True)
                                Case ProcessingControlEnum.TiffCompressionLevelMethod.NoCompression
                                    _processor.SaveTiff(theProcessedFilePath, False)
                            End Select
                        Case Else
                            _processor.Save(theProcessedFilePath, theProcessedFileImageFormat.Format)
                    End Select

                End With

#End Region

            End If


        Catch ex As Exception
            ' Throw with no argument rethrows the caught exception with its original stack trace,
            ' so callers see failures from loading, processing or saving unchanged.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds the output path as directory plus file name plus extension, and returns through
    ''' selectedImageFormat the saveable format that the profile's file type index points at. It
    ''' reads only the profile and the ImageFile, so it can be called before processing or without
    ''' it.
    ''' </summary>
    Public Shared Function DetermineProcessedImageFileOutputPath(ByVal theProfile As ProfileSettings.Profile, ByVal theImageFile As ImageFile, Optional ByRef selectedImageFormat As ImageFormat = Nothing) As String

        Dim theProcessedFilePath As String = ""

        Dim saveSetting As ProfileSettings.SaveProfile = theProfile.Save

        '------------- determine file image format --------------------

        Dim theFileExtension As String = ""
        ' The profile stores one flat index over every extension of every saveable format, in the
        ' order GetImageFormats returns them, and this counter walks that sequence. For example,
        ' if the first saveable format lists two extensions and the second lists one, index 2
        ' selects the second format and its only extension. Formats that cannot save are skipped
        ' and do not advance the counter.
        Dim settingsImageType As Integer = 0
        For Each format As ImageFormat In SupportedImageFormat.GetImageFormats
            If format.CanSave Then
                Dim formatExtensionUsed As Boolean = False
                For Each extension As String In format.ValidExtensions
                    If settingsImageType = saveSetting.SaveProcessedImageFileTypeSelectedIndex Then
                        selectedImageFormat = format
                        theFileExtension = extension
                        formatExtensionUsed = True
                        Exit For
                    End If
                    settingsImageType += 1
                Next

                ' Leaves the format loop once a match is found, so later formats cannot override
                ' the choice; if no index matches, the extension stays empty and
                ' selectedImageFormat keeps whatever the caller passed in.
                If formatExtensionUsed Then
                    Exit For
                End If
            End If
        Next

        '--------------------------------------------------------------------------

        '------------- Determine the processed file directory ----------------------
        Dim theProcessedFileDirectory As String = ""
        Select Case saveSetting.SaveOutputFolderMethod

            Case ProcessingControlEnum.OuputFolderMethod.Folder

                ' Without recreation every file lands directly in the output folder; with it, the
                ' source folder minus its root is appended to the output folder to mirror the
                ' source tree.
                If saveSetting.SaveRecreateFolderStructure = False Then
                    'directory
                    theProcessedFileDirectory = saveSetting.SaveOutputFolder
                Else
                    'directory with folder structure
                    Dim tempFolder As String = theImageFile.Folder
                    ' GetPathRoot gives the drive or share part, e.g. C:\ for C:\Photos\Trip, so
                    ' removing its length leaves Photos\Trip; with output folder D:\Out this
                    ' yields D:\Out\Photos\Trip.
                    Dim theFolderRootLength As Integer = Path.GetPathRoot(tempFolder).Length
                    tempFolder = tempFolder.Remove(0, theFolderRootLength)
                    Dim theOutputFolder As String = saveSetting.SaveOutputFolder
                    ' A backslash is inserted only when the output folder is non-empty, lacks a
                    ' trailing backslash and the remainder does not start with one, so the two
                    ' parts are joined with a single separator when neither supplies it; with an
                    ' empty output folder the relative remainder is used as is.
                    If theOutputFolder <> "" AndAlso theOutputFolder.EndsWith("\") = False AndAlso tempFolder.StartsWith("\") = False Then
                        theOutputFolder += "\"
                    End If
                    theProcessedFileDirectory = theOutputFolder + tempFolder
                End If

            ' SubFolder puts the output beside the source: the source folder, a backslash, then
            ' the configured subfolder name, e.g. C:\Photos\Trip with Small gives
            ' C:\Photos\Trip\Small.
            Case ProcessingControlEnum.OuputFolderMethod.SubFolder
                'subfolder
                theProcessedFileDirectory = theImageFile.Folder
                If theProcessedFileDirectory.EndsWith("\") = False Then
                    theProcessedFileDirectory += "\"
                End If
                theProcessedFileDirectory += saveSetting.SaveOutputSubFolder
        End Select

        ' Guarantees a trailing backslash so the file name can be appended directly; if the output
        ' method matched neither case, the directory is empty and becomes a lone backslash.
        If theProcessedFileDirectory.EndsWith("\") = False Then
            theProcessedFileDirectory += "\"
        End If
        '--------------------------------------------------------------------------

        '------------- determine file name ----------------------
        'determine file name
        Dim theProcessedFileName As String = System.IO.Path.GetFileNameWithoutExtension(theImageFile.Name)
        'add prefix/ suffix?
        If saveSetting.SaveImageFileRenamingAddPrefix Then
            ' The extension is dropped from the source name first, so prefix and suffix sit around
            ' the bare name, e.g. prefix web_ and suffix _s turn IMG_1.png into web_IMG_1_s
            ' followed by the selected extension, which is appended as stored with no separator
            ' added.
            theProcessedFileName = saveSetting.SaveImageFileRenamingPrefix + theProcessedFileName
        End If
        If saveSetting.SaveImageFileRenamingAddSuffix Then
            theProcessedFileName += saveSetting.SaveImageFileRenamingSuffix
        End If
        theProcessedFileName += theFileExtension

        'determine final processed file path
        theProcessedFilePath = theProcessedFileDirectory + theProcessedFileName
        '--------------------------------------------------------------------------

        Return theProcessedFilePath

    End Function

#End Region

#Region " IDisposable Support "

    ''' <summary>
    ''' Each helper gets its own processor here, which Dispose later releases.
    ''' </summary>
    Public Sub New()
        _processor = New ImageProcessor()
    End Sub

    ''' <summary>
    ''' Becomes True after the first Dispose call, so any later call does nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' The processor is released only when disposing is True, which is the case when the
            ' public Dispose calls in.
            If disposing Then
                If _processor IsNot Nothing Then
                    _processor.Dispose()
                    _processor = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object, since its resources were
        ' already released here.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
