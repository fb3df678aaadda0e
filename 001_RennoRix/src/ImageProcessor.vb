' Loads one image file into a working GDI+ bitmap, applies edits to it in place, and writes the
' result as JPEG, TIFF or another supported format. Load chooses between native GDI+ decoding and
' FreeImageWrapper from the file's format flags. It keeps the file's property items, horizontal
' resolution and pixel format, then redraws the image into a fresh bitmap that later steps draw on
' or replace. Resize, border, crop, flip, text and overlay methods swap or paint _processImage and
' raise the changed flag; SaveJpeg reads that flag with the stored property items, and SaveTiff
' reads the stored pixel format. One of the Load overloads must run first, and most public methods
' report failures as ImageProcessorException with a fixed message naming the method.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports RennoRix.FreeImage
Imports RennoRix.Exif
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

''' <summary>
''' Owns the bitmap held in _processImage. Each method that builds a replacement disposes the old
''' one right after drawing from it, and Dispose releases the last one. Only the text methods take a
''' lock; the other methods read and write the instance state without one.
''' </summary>
Public Class ImageProcessor
    Implements IDisposable
    ''' <summary>
    ''' Sets nothing up: every field keeps its default until Load runs, so an edit or save method
    ''' called first throws its "Image to process is nothing" exception.
    ''' </summary>
    Public Sub New()

    End Sub

#Region "Variables"
    ''' <summary>
    ''' Copy of the loaded bitmap's property items, kept because the redraw in Load produces a
    ''' bitmap without them. SaveJpeg writes them back and FindReplaceSpecialTextFlags reads tag
    ''' values from them.
    ''' </summary>
    Private _processImagePropertyItems As System.Drawing.Imaging.PropertyItem()
    ''' <summary>
    ''' Ids of the stored property items, taken from PropertyIdList at the same moment and handed
    ''' together with the items to ExifInformation.GetValueTag.
    ''' </summary>
    Private _processImagePropertyItemIdList As Integer()
    ''' <summary>
    ''' True only after a native load that found at least one property item. The FreeImage path sets
    ''' it False, so such images never get items written or tag placeholders filled.
    ''' </summary>
    Private _processImageHasPropertyItems As Boolean
    ''' <summary>
    ''' Horizontal resolution of the image as decoded, before the redraw. SetResolution compares
    ''' against it and SetResolutionToOriginal puts it back.
    ''' </summary>
    Private _processImageOriginalResolution As Single
    ''' <summary>
    ''' Pixel format of the image as decoded, before the redraw into a default-format bitmap.
    ''' SaveTiff maps it to a FreeImage bit depth so a TIFF can be written at its source depth.
    ''' </summary>
    Private _processImageOriginalPixelFormat As System.Drawing.Imaging.PixelFormat
    ''' <summary>
    ''' Reset to False by Load and set by the edits that alter the picture. SaveJpeg skips writing
    ''' when it is False and the target is the same JPEG at quality 100.
    ''' </summary>
    Private _processImageHasChangedDuringProcessing As Boolean
    ''' <summary>
    ''' Source file and its format description. Load reads its path and flags, SaveJpeg and SaveTiff
    ''' compare against its format, and the text methods pass its path to the placeholder
    ''' replacement.
    ''' </summary>
    Private _processImageFile As ImageFile
    ''' <summary>
    ''' Working image. After Load it is the Bitmap created there, and the methods that resize, pad
    ''' or crop replace it with a new Bitmap after disposing the old one.
    ''' </summary>
    Private _processImage As System.Drawing.Image
    ''' <summary>
    ''' The three rendering settings here are copied onto every Graphics this class creates. A
    ''' change made through the properties therefore applies only to steps run after it, including
    ''' the redraw in Load.
    ''' </summary>
    Private _processingInterpolationMode As System.Drawing.Drawing2D.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
    Private _processingSmoothingMode As System.Drawing.Drawing2D.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
    Private _processingTextRenderHint As System.Drawing.Text.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
    ' Mono's text measuring and drawing (libgdiplus over pango and fontconfig) is not safe from
    ' several threads at once, so the text methods of every instance take turns on this lock.
    Private Shared ReadOnly _textDrawingLock As New Object
#End Region

#Region "Properties"
    ''' <summary>
    ''' Setting this only stores the file. The parameterless Load then reads it, and the text
    ''' methods take its path for placeholders.
    ''' </summary>
    Public Property ProcessImageFile() As ImageFile
        Get
            Return _processImageFile
        End Get
        Set(ByVal Value As ImageFile)
            _processImageFile = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the given image without disposing the current one. It leaves the stored
    ''' property items, resolution, pixel format and changed flag alone, so those still describe the
    ''' last Load. A caller holding the image shares it with the processor, which disposes it on
    ''' Dispose or on the next replacing edit.
    ''' </summary>
    Public Property ProcessImage() As System.Drawing.Image
        Get
            Return _processImage
        End Get
        Set(ByVal Value As System.Drawing.Image)
            _processImage = Value
        End Set
    End Property

    Public Property ProcessingInterpolationMode() As System.Drawing.Drawing2D.InterpolationMode
        Get
            Return _processingInterpolationMode
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.InterpolationMode)
            _processingInterpolationMode = Value
        End Set
    End Property

    Public Property ProcessingSmoothingMode() As System.Drawing.Drawing2D.SmoothingMode
        Get
            Return _processingSmoothingMode
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.SmoothingMode)
            _processingSmoothingMode = Value
        End Set
    End Property

    Public Property ProcessingTextRenderHint() As System.Drawing.Text.TextRenderingHint
        Get
            Return _processingTextRenderHint
        End Get
        Set(ByVal Value As System.Drawing.Text.TextRenderingHint)
            _processingTextRenderHint = Value
        End Set
    End Property
#End Region

#Region "Enums"
    ''' <summary>
    ''' Unit of the value passed to SetResolution. DotsPerCentimeter is multiplied by 2.54 there, so
    ''' the bitmap always receives dots per inch.
    ''' </summary>
    Public Enum ResolutionMeasurement
        DotsPerInch
        DotsPerCentimeter
    End Enum

    ''' <summary>
    ''' Chooses how OverlayImage and UnderlayImage treat transparency. ExistingImageTransparency
    ''' keeps whatever alpha the image already has; AreasMatchingColor first turns every pixel of
    ''' the given colour transparent with Bitmap.MakeTransparent.
    ''' </summary>
    Public Enum ImageOverlayTransparency
        ExistingImageTransparency
        AreasMatchingColor
    End Enum

    ''' <summary>
    ''' In the text methods, Horizontal and Vertical replace the supplied angle with 0 and 90
    ''' degrees; only FreeAngle uses the angle argument as given.
    ''' </summary>
    Public Enum Orientation
        Horizontal
        Vertical
        FreeAngle
    End Enum

    ''' <summary>
    ''' Clockwise quarter turns, which FlipRotate combines with a Flip value into one
    ''' RotateFlipType.
    ''' </summary>
    Public Enum Rotation
        None
        NinetyDegrees
        OneEightyDegrees
        TwoSeventyDegrees
    End Enum

    ''' <summary>
    ''' Horizontal mirrors left to right and Vertical top to bottom. HorizontalAndVertical equals a
    ''' half turn, which FlipRotate uses to fold it into the rotation.
    ''' </summary>
    Public Enum Flip
        None
        Horizontal
        Vertical
        HorizontalAndVertical
    End Enum

    ''' <summary>
    ''' Nine anchors on a 3 by 3 grid: the first word picks the row and the second the column.
    ''' CalculateXAndYByPositionWithOffset resolves them to pixels.
    ''' </summary>
    Public Enum Position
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
    ''' Mapped to StringAlignment Near, Center and Far for the text path. The final placement comes
    ''' from the measured box of the text, so the alignment mostly sets how the lines of multi-line
    ''' text line up with each other.
    ''' </summary>
    Public Enum Alignment
        Left
        Center
        Right
    End Enum
#End Region

#Region "Load Methods"
    ''' <summary>
    ''' Builds the ImageFile from a path. Only a FileNotFoundException from the ImageFile
    ''' constructor becomes the "does not exist" message; any other exception passes through
    ''' unchanged.
    ''' </summary>
    Public Sub Load(ByVal imageFileName As String)
        Try
            _processImageFile = New ImageFile(imageFileName)
        Catch ex As System.IO.FileNotFoundException
            Throw New ImageProcessorException("Load Method: Image file does not exist")
        End Try
        ' Hands over to the shared loader, which checks existence again and performs the decode.
        Load()
    End Sub

    ''' <summary>
    ''' Takes the caller's ImageFile as it is, with no checks of its own; the parameterless Load
    ''' does the checking.
    ''' </summary>
    Public Sub Load(ByVal imageFile As ImageFile)
        _processImageFile = imageFile
        Load()
    End Sub

    ''' <summary>
    ''' Decodes _processImageFile into _processImage. The two checks below sit outside the Try, so
    ''' their messages reach the caller unchanged. Any exception inside the Try, including the
    ''' format messages thrown there, is replaced by the single "Unhandled exception occured"
    ''' message.
    ''' </summary>
    Public Sub Load()
        If _processImageFile Is Nothing Then
            Throw New ImageProcessorException("Load Method: ImageFile to process is nothing")
        End If
        If _processImageFile.Exists = False Then
            Throw New ImageProcessorException("Load Method: Image file does not exist")
        End If
        ' Cleared before decoding, so a processor reused for another file does not carry the
        ' previous file's edits into SaveJpeg's unchanged-file check.
        _processImageHasChangedDuringProcessing = False
        ' Three outcomes follow. GDI+ decodes when the format loads natively. FreeImageWrapper
        ' decodes when only FreeImage can load the format and Configuration.UsingFreeImageLibrary
        ' is set. Otherwise an exception is thrown.
        Try
            'Test which format and load method to use
            If (_processImageFile.Format Is Nothing) = False And _processImageFile.Format.CanLoad = True Then
                If _processImageFile.Format.NativelyCanLoad = True Then
                    'Use NET native load methods
                    Dim fs As New System.IO.FileStream(_processImageFile.FullPath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' Read from the path: Mono's libgdiplus keeps a JPEG's EXIF only for a file.
                    Dim loadedBitmap As New System.Drawing.Bitmap(_processImageFile.FullPath)
                    'Store property item array and property item id list
                    If loadedBitmap.PropertyItems.Length > 0 Then
                        ' The arrays are sized from the bitmap's own counts and filled with
                        ' Array.Copy, so the items outlive loadedBitmap, which is disposed during
                        ' the redraw below.
                        ReDim _processImagePropertyItems(loadedBitmap.PropertyItems.Length - 1)
                        Array.Copy(loadedBitmap.PropertyItems, _processImagePropertyItems, loadedBitmap.PropertyItems.Length)
                        ReDim _processImagePropertyItemIdList(loadedBitmap.PropertyIdList.Length - 1)
                        Array.Copy(loadedBitmap.PropertyIdList, _processImagePropertyItemIdList, loadedBitmap.PropertyIdList.Length)
                        _processImageHasPropertyItems = True
                    Else
                        _processImageHasPropertyItems = False
                    End If
                    fs.Close()
                    fs.Dispose() : fs = Nothing
                    'Store original image
                    _processImage = loadedBitmap
                Else
                    'Use FreeImage load
                    _processImageHasPropertyItems = False
                    ' FreeImage loading needs both the format flag and the global configuration
                    ' switch; if either is missing, the exception branch runs.
                    If _processImageFile.Format.FreeImageCanLoad = True And Configuration.UsingFreeImageLibrary Then
                        'Load method test using library manager
                        Try
                            _processImage = FreeImageWrapper.LoadImage(_processImageFile.FullPath)
                        Catch ex As Exception
                            Throw
                        End Try
                    Else
                        Throw New ImageProcessorException("Load Method: Cannot load as the selected format can not be loaded natively and FreeImage support is turned off")
                    End If
                End If
                'Store image details
                _processImageOriginalResolution = _processImage.HorizontalResolution
                ' This and the resolution above are read from the decoded image before the redraw,
                ' because the new bitmap has the default resolution and pixel format rather than
                ' the file's.
                _processImageOriginalPixelFormat = _processImage.PixelFormat
                'Create new image and call processed image
                Dim newBitmap As System.Drawing.Bitmap
                Dim newGraphic As System.Drawing.Graphics = Nothing
                ' New Bitmap(width, height) gives a 32 bits per pixel ARGB bitmap. Redrawing into
                ' it gives every later step an image that Graphics.FromImage accepts, which it
                ' refuses for indexed formats such as a palette GIF, and detaches the working
                ' image from the decoded source.
                newBitmap = New System.Drawing.Bitmap(_processImage.Width, _processImage.Height)
                newGraphic = System.Drawing.Graphics.FromImage(newBitmap)
                newGraphic.InterpolationMode = _processingInterpolationMode
                newGraphic.SmoothingMode = _processingSmoothingMode
                newGraphic.TextRenderingHint = _processingTextRenderHint
                ' The overload with explicit width and height draws the whole image at exactly its
                ' pixel size, so the copy is 1:1 whatever resolution the file declared.
                newGraphic.DrawImage(_processImage, 0, 0, _processImage.Width, _processImage.Height)
                ' Disposing the decoded image also frees the file, which a Bitmap built from a
                ' path keeps open until disposal. From here on the file's property items exist
                ' only in the arrays copied above.
                _processImage.Dispose() : _processImage = Nothing
                _processImage = newBitmap
            Else
                Throw New ImageProcessorException("Load Method: Cannot load as the selected format can not be loaded natively or loaded via FreeImage support")
            End If
        Catch ex As Exception
            Throw New ImageProcessorException("Load Method: Unhandled exception occured")
        End Try
    End Sub
#End Region

#Region "Save Methods"
    ''' <summary>
    ''' Writes the working image as a JPEG. imageFileName is passed ByRef to the validator, which
    ''' can rewrite it to the rebuilt path, and the comparison and the save below both use that
    ''' rewritten name.
    ''' </summary>
    Public Sub SaveJpeg(ByVal imageFileName As String, ByVal quality As Integer, ByVal writePropertyItems As Boolean)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("SaveJpeg Method: Image to process is nothing")
        End If
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then
            Throw New ImageProcessorException("SaveJpeg Method: Failed to validate image file name and/or create output folder")
        End If
        ' Quality is clamped into 1 to 100: 0 or -5 becomes 1, and 150 becomes 100.
        If quality <= 0 Then quality = 1
        If quality > 100 Then quality = 100
        ' Nothing is written when all four hold: the image is unchanged since Load, quality is
        ' 100, the target is the source file (full paths compared ignoring case, so Photo.JPG
        ' matches photo.jpg), and the source was a JPEG. The file already holds that picture, and
        ' re-encoding it would only compress it a second time.
        If _processImageHasChangedDuringProcessing = False And quality = 100 And _
          System.IO.Path.GetFullPath(imageFileName).ToLowerInvariant() = _processImageFile.FullPath.ToLowerInvariant() And _
          _processImageFile.Format.Format = SupportedImageFormat.SupportedImageFileFormat.Jpeg Then
            Exit Sub
        End If
        Try
            ' Items are written only when the caller asks for them and the native load found some.
            If writePropertyItems = True And _processImageHasPropertyItems = True Then
                For Each item As System.Drawing.Imaging.PropertyItem In _processImagePropertyItems
                    Select Case item.Id
                        ' Items with this id are left off the output; every other stored item is
                        ' set on the image before encoding.
                        Case &H935C
                        Case Else
                            ' SetPropertyItem changes the working image itself, so the items stay
                            ' on it for later saves as well. Mono's libgdiplus refuses items on a
                            ' drawn bitmap; the JPEG is then written without them.
                            Try : _processImage.SetPropertyItem(item) : Catch ex As NotSupportedException : End Try
                    End Select
                Next
            End If
            ' A single encoder parameter is passed. Encoder.Quality takes a 64-bit value, hence
            ' the CLng conversion of the clamped quality.
            Dim parameters As New System.Drawing.Imaging.EncoderParameters(1)
            parameters.Param(0) = New System.Drawing.Imaging.EncoderParameter( _
                System.Drawing.Imaging.Encoder.Quality, CLng(quality))
            ' Picks the installed JPEG encoder by its MIME type.
            Dim theEncoder As System.Drawing.Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")
            _processImage.Save(imageFileName, theEncoder, parameters)
        Catch ex As Exception
            Throw New ImageProcessorException("SaveJpeg Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Searches for the highest JPEG quality whose file size does not exceed targetSize, with sizes
    ''' in kilobytes as SaveAsJpegReturnFileSizeInKiloBytes rounds them. Every probe writes the real
    ''' output file, so the file left at imageFileName is always the last one written.
    ''' </summary>
    Public Sub SaveJpegWithTargetSize(ByVal imageFileName As String, ByVal targetSize As Integer, ByVal writePropertyItems As Boolean)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Image to process is nothing")
        End If
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then
            Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Failed to validate image file name and/or create output folder")
        End If
        Try
            'Get target and range size using max quality
            Dim maximumSize As Integer = SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, 100, writePropertyItems)
            If maximumSize <= targetSize Then
                'if max quality image is less than target size then end method
                Exit Sub
            End If
            ' Probe at quality 1: if the smallest possible file still reaches the target, the
            ' method stops and the quality 1 file stays on disk.
            Dim minimumSize As Integer = SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, 1, writePropertyItems)
            If minimumSize >= targetSize Then
                'for safety, if min quality image is less than target size then end method
                Exit Sub
            End If
            'Use binary search to get best quality file close to target size
            Dim qualityMinimum As Integer = 1
            Dim qualityMaximum As Integer = 100
            Dim qualityMiddle As Integer = Nothing
            Dim qualityMiddleSize As Integer = Nothing
            ' Each round takes the middle of the range with Convert.ToInt32, which rounds .5 to
            ' even, so 1 and 100 give 50. qualityMinimum always fits and qualityMaximum always
            ' overshoots, so the loop stops when they are next to each other and qualityMinimum,
            ' the highest quality that fits, is saved.
            Do
                ' Worked trace for a 200 KB target. Qualities 1 and 100 give 50; if 50 writes 180
                ' KB, qualityMinimum becomes 50. Then (50 + 100) / 2 = 75; if that writes 260 KB,
                ' qualityMaximum becomes 75. Then 62.5 rounds to 62, and so on until the bounds
                ' are one apart, about seven probes in all.
                qualityMiddle = Convert.ToInt32((qualityMinimum + qualityMaximum) / 2)
                qualityMiddleSize = SaveAsJpegReturnFileSizeInKiloBytes(imageFileName, qualityMiddle, writePropertyItems)
                If qualityMiddleSize > targetSize Then
                    ' The last probe may have been an overshooting quality, which would leave that
                    ' file on disk when the loop ends. This is why SaveJpeg runs once more at
                    ' qualityMinimum afterwards.
                    qualityMaximum = qualityMiddle
                Else
                    qualityMinimum = qualityMiddle
                End If
            Loop While qualityMaximum - qualityMinimum > 1
            'Save final optimised image
            SaveJpeg(imageFileName, qualityMinimum, writePropertyItems)
        Catch ex As Exception
            Throw New ImageProcessorException("SaveJpegWithTargetSize Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the working image as a TIFF, with LZW or no compression on the GDI+ path.
    ''' </summary>
    Public Sub SaveTiff(ByVal imageFileName As String, ByVal useLzwCompression As Boolean)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("SaveTiff Method: Image to process is nothing")
        End If
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then
            Throw New ImageProcessorException("SaveTiff Method: Failed to validate image file name and/or create output folder")
        End If
        ' FreeImage writes the TIFF only when it is switched on and the source file was itself a
        ' TIFF. Everything else, including a JPEG saved as TIFF, goes through the GDI+ TIFF
        ' encoder below.
        If Configuration.UsingFreeImageLibrary = True And _processImageFile.Format.Format = SupportedImageFormat.SupportedImageFileFormat.Tiff Then
            Try
                ' The flag passed to FreeImageWrapper.SaveImageTiff is chosen from
                ' useLzwCompression; the wrapper decides how each value is applied.
                Dim theSaveFlag As FreeImageEncoderFlag
                If useLzwCompression = True Then
                    theSaveFlag = FreeImageEncoderFlag.TiffLzw
                Else
                    theSaveFlag = FreeImageEncoderFlag.JpegQualityBad
                End If
                Dim theBitsPerPixel As FreeImageBitPerPixel
                ' The working bitmap is 32-bit ARGB from the redraw in Load, so the depth comes
                ' from the format recorded before that redraw. An 8 bpp indexed TIFF is written at
                ' 8 bits and 24 bpp RGB at 24. Anything not listed, such as 48 bpp or 32 bpp ARGB,
                ' is written at 32.
                Select Case _processImageOriginalPixelFormat
                    Case PixelFormat.Format1bppIndexed : theBitsPerPixel = FreeImageBitPerPixel.BitPerPixel1
                    Case PixelFormat.Format4bppIndexed : theBitsPerPixel = FreeImageBitPerPixel.BitPerPixel4
                    Case PixelFormat.Format8bppIndexed : theBitsPerPixel = FreeImageBitPerPixel.BitPerPixel8
                    Case PixelFormat.Format24bppRgb : theBitsPerPixel = FreeImageBitPerPixel.BitPerPixel24
                    Case Else : theBitsPerPixel = FreeImageBitPerPixel.BitPerPixel32
                End Select
                FreeImageWrapper.SaveImageTiff(_processImage, imageFileName, theSaveFlag, theBitsPerPixel)
            Catch ex As Exception
                Throw New ImageProcessorException("SaveTiff Method: Unhandled exception occured in FreeImage Save Method")
            End Try
        Else
            'Use .NET
            Try
                ' The GDI+ TIFF encoder gets one Compression parameter, LZW or none, passed as the
                ' Long value of the EncoderValue.
                Dim parameters As New System.Drawing.Imaging.EncoderParameters(1)
                If useLzwCompression = True Then
                    parameters.Param(0) = New System.Drawing.Imaging.EncoderParameter( _
                    System.Drawing.Imaging.Encoder.Compression, CLng(EncoderValue.CompressionLZW))
                Else
                    parameters.Param(0) = New System.Drawing.Imaging.EncoderParameter( _
                    System.Drawing.Imaging.Encoder.Compression, CLng(EncoderValue.CompressionNone))
                End If
                Dim theEncoder As System.Drawing.Imaging.ImageCodecInfo = GetEncoderInfo("image/tiff")
                _processImage.Save(imageFileName, theEncoder, parameters)
            Catch ex As Exception
                Throw New ImageProcessorException("SaveTiff Method: Unhandled exception occured in Native Save Method")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the working image in the requested format. JPEG and TIFF go through their own save
    ''' methods; other formats go through GDI+ or FreeImageWrapper according to the format's flags.
    ''' </summary>
    Public Sub Save(ByVal imageFileName As String, ByVal outputImageFileFormat As SupportedImageFormat.SupportedImageFileFormat)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("Save Method: Image to process is nothing")
        End If
        If outputImageFileFormat = SupportedImageFormat.SupportedImageFileFormat.NotSupported Then
            Throw New ImageProcessorException("Save Method: outputImageFileFormat is not supported for saving")
        End If
        ' Looks the format up in SupportedImageFormat's collection. The returned description
        ' supplies the CanSave, NativelyCanSave and FreeImageCanSave flags used below.
        Dim selectedImageFormat As ImageFormat = SupportedImageFormat.GetImageFormats.GetImageFormatFromSupportedImageFileFormat(outputImageFileFormat)
        If selectedImageFormat Is Nothing Then
            Throw New ImageProcessorException("Save Method: Image format was not found in the collection SupportedImageFormats")
        End If
        If ValidateImageFileNameAndCreateOutputFolder(imageFileName) = False Then
            Throw New ImageProcessorException("Save Method: Failed to validate image file name and/or create output folder")
        End If
        Try
            If (selectedImageFormat Is Nothing) = False And selectedImageFormat.CanSave = True Then
                If selectedImageFormat.NativelyCanSave = True Then
                    'Use NET native save methods
                    Select Case selectedImageFormat.Format
                        ' JPEG is saved at quality 100 without property items, so this route never
                        ' carries EXIF over. SaveJpeg's rule for an unchanged JPEG written over
                        ' itself still applies.
                        Case SupportedImageFormat.SupportedImageFileFormat.Jpeg
                            'Use native jpeg save method
                            Try
                                SaveJpeg(imageFileName, 100, False)
                            Catch ex As Exception
                                Throw
                            End Try
                        Case SupportedImageFormat.SupportedImageFileFormat.Tiff
                            'Uses native Tiff save method
                            Try
                                ' TIFF always goes with LZW compression, and SaveTiff may hand it
                                ' to FreeImage when the source was a TIFF.
                                SaveTiff(imageFileName, True)
                            Catch ex As Exception
                                Throw
                            End Try
                        ' Although GIF counts as natively savable here, it goes to FreeImage
                        ' whenever the library is switched on; GDI+ writes it only when the
                        ' library is off.
                        Case SupportedImageFormat.SupportedImageFileFormat.Gif
                            'FreeImage does not appear to support the writing of animated gifs
                            If Configuration.UsingFreeImageLibrary = True Then
                                'Use FreeImage save method
                                Dim theFreeImageFileFormat As FreeImageFileFormat = ConvertSupportedImageFileFormatToFreeImageFormat(selectedImageFormat.Format)
                                FreeImageWrapper.SaveImage(_processImage, imageFileName, theFreeImageFileFormat)
                            Else
                                'Use .NET save method
                                Dim dotNetImageFormat As System.Drawing.Imaging.ImageFormat = ConvertSupportedImageFileFormatToDotNetImageFormat(selectedImageFormat.Format)
                                ' DirectCast needs the working image to be a Bitmap, which holds
                                ' for images produced by Load and by the edit methods.
                                DirectCast(_processImage, System.Drawing.Bitmap).Save(imageFileName, dotNetImageFormat)
                            End If
                        Case SupportedImageFormat.SupportedImageFileFormat.Ico
                            'Uses NET save via Handle to icon using Icon class
                            Dim iconHandle As IntPtr = (DirectCast(_processImage, System.Drawing.Bitmap)).GetHicon
                            Dim theIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(iconHandle)
                            Dim fs As New System.IO.FileStream(imageFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                            theIcon.Save(fs)
                            fs.Flush()
                            fs.Close()
                            fs.Dispose()
                        ' The remaining natively savable formats map to a GDI+ ImageFormat, and
                        ' Bitmap.Save picks the matching encoder.
                        Case Else
                            'Use .NET save method
                            Dim dotNetImageFormat As System.Drawing.Imaging.ImageFormat = ConvertSupportedImageFileFormatToDotNetImageFormat(selectedImageFormat.Format)
                            DirectCast(_processImage, System.Drawing.Bitmap).Save(imageFileName, dotNetImageFormat)
                    End Select
                Else
                    'Use FreeImage save method
                    If selectedImageFormat.FreeImageCanSave = True And Configuration.UsingFreeImageLibrary = True Then
                        'Use library management save method - Sealed Class so end method
                        Dim theFreeImageFileFormat As FreeImageFileFormat = ConvertSupportedImageFileFormatToFreeImageFormat(selectedImageFormat.Format)
                        ' FreeImage writes the formats GDI+ cannot, provided both the format's
                        ' FreeImage flag and the global switch are set. The FreeImage format comes
                        ' from the mapping function.
                        FreeImageWrapper.SaveImage(_processImage, imageFileName, theFreeImageFileFormat)
                    Else
                        'If reach here either support is turned off, as the selected format
                        'cannot be saved natively and cannot be saved by any
                        'FreeImage save, or some error occured above and support
                        'was thought off when it was not
                        Throw New ImageProcessorException("Save Method: Cannot save as the selected format can not be saved natively and FreeImage support is turned off")
                    End If
                End If
                'Should reach here after successful save
            Else
                'If reach here either support is turned off, as the selected format
                'cannot be saved natively and cannot be saved by any
                'FreeImage save, or some error occured above and support
                'was thought off when it was not
                Throw New ImageProcessorException("Save Method: Cannot save as the selected format can not be saved natively or saved via FreeImage support")
            End If
        Catch ex As Exception
            ' Any failure inside the Try reaches the caller as this one message. That includes the
            ' ImageProcessorExceptions thrown by SaveJpeg, SaveTiff or the branches above.
            Throw New ImageProcessorException("Save Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Scans the installed GDI+ encoders and returns the first whose MIME type equals the argument,
    ''' such as "image/jpeg".
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal mimeType As String) As System.Drawing.Imaging.ImageCodecInfo
        Dim j As Integer
        Dim encoders As System.Drawing.Imaging.ImageCodecInfo()
        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function

    ''' <summary>
    ''' Prepares an output path: it creates a missing folder and rebuilds the name. It returns False
    ''' instead of throwing for argument, IO, access and not-supported errors, and the save methods
    ''' turn that into their own exception. Because the parameter is ByRef, the caller's variable
    ''' receives the rebuilt path.
    ''' </summary>
    Private Shared Function ValidateImageFileNameAndCreateOutputFolder(ByRef imageFileName As String) As Boolean
        Try
            ' The result is discarded; the call matters only for an exception it may throw, which
            ' the ArgumentException handler turns into False.
            System.IO.Path.GetFileName(imageFileName)
            ' For a bare name such as "out.jpg" this is an empty string. Directory.Exists reports
            ' it as missing and CreateDirectory rejects it with an ArgumentException, so such a
            ' name returns False.
            Dim directoryName As String = System.IO.Path.GetDirectoryName(imageFileName)
            If System.IO.Directory.Exists(directoryName) = False Then
                Dim directoryCreate As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(directoryName)
                ' CreateDirectory returns the DirectoryInfo of the folder, and its Exists value
                ' decides whether the creation counts as successful.
                Dim directoryCreated As Boolean = directoryCreate.Exists
                directoryCreate = Nothing
                If directoryCreated = False Then
                    Return False
                End If
            End If
            ' Rebuilt from its parts, so a path written with "\" reaches the native GDI+ and FreeImage
            ' writers as a real path under Mono (MONO_IOMAP maps it for managed IO only).
            imageFileName = System.IO.Path.Combine(directoryName, System.IO.Path.GetFileName(imageFileName))
        Catch ex As ArgumentException
            Return False
        Catch ex As System.IO.IOException
            Return False
        Catch ex As System.UnauthorizedAccessException
            Return False
        Catch ex As System.NotSupportedException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Maps the formats FreeImageWrapper writes. Any format not named here, PNG for example, comes
    ''' back as Bmp.
    ''' </summary>
    Private Shared Function ConvertSupportedImageFileFormatToFreeImageFormat(ByVal format As SupportedImageFormat.SupportedImageFileFormat) As FreeImageFileFormat
        Select Case format
            Case SupportedImageFormat.SupportedImageFileFormat.Hdr : Return FreeImageFileFormat.Hdr
            Case SupportedImageFormat.SupportedImageFileFormat.Pbm : Return FreeImageFileFormat.Pbm
            Case SupportedImageFormat.SupportedImageFileFormat.PbmRaw : Return FreeImageFileFormat.PbmRaw
            Case SupportedImageFormat.SupportedImageFileFormat.Pgm : Return FreeImageFileFormat.Pgm
            Case SupportedImageFormat.SupportedImageFileFormat.PgmRaw : Return FreeImageFileFormat.PgmRaw
            Case SupportedImageFormat.SupportedImageFileFormat.Ppm : Return FreeImageFileFormat.Ppm
            Case SupportedImageFormat.SupportedImageFileFormat.PpmRaw : Return FreeImageFileFormat.PpmRaw
            Case SupportedImageFormat.SupportedImageFileFormat.Targa : Return FreeImageFileFormat.Targa
            Case SupportedImageFormat.SupportedImageFileFormat.Wbmp : Return FreeImageFileFormat.Wbmp
            Case SupportedImageFormat.SupportedImageFileFormat.Xpm : Return FreeImageFileFormat.Xpm
            Case SupportedImageFormat.SupportedImageFileFormat.Ico : Return FreeImageFileFormat.Ico
            Case SupportedImageFormat.SupportedImageFileFormat.Gif : Return FreeImageFileFormat.Gif
            Case Else : Return FreeImageFileFormat.Bmp
        End Select
    End Function

    ''' <summary>
    ''' Maps formats to the GDI+ ImageFormat instances; any format not listed gives Nothing.
    ''' </summary>
    Private Shared Function ConvertSupportedImageFileFormatToDotNetImageFormat(ByVal format As SupportedImageFormat.SupportedImageFileFormat) As System.Drawing.Imaging.ImageFormat
        Select Case format
            Case SupportedImageFormat.SupportedImageFileFormat.Bmp : Return System.Drawing.Imaging.ImageFormat.Bmp
            Case SupportedImageFormat.SupportedImageFileFormat.Emf : Return System.Drawing.Imaging.ImageFormat.Emf
            Case SupportedImageFormat.SupportedImageFileFormat.Exif : Return System.Drawing.Imaging.ImageFormat.Exif
            Case SupportedImageFormat.SupportedImageFileFormat.Gif : Return System.Drawing.Imaging.ImageFormat.Gif
            Case SupportedImageFormat.SupportedImageFileFormat.Ico : Return System.Drawing.Imaging.ImageFormat.Icon
            Case SupportedImageFormat.SupportedImageFileFormat.Jpeg : Return System.Drawing.Imaging.ImageFormat.Jpeg
            Case SupportedImageFormat.SupportedImageFileFormat.Png : Return System.Drawing.Imaging.ImageFormat.Png
            Case SupportedImageFormat.SupportedImageFileFormat.Tiff : Return System.Drawing.Imaging.ImageFormat.Tiff
            Case SupportedImageFormat.SupportedImageFileFormat.Wmf : Return System.Drawing.Imaging.ImageFormat.Wmf
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Saves at the given quality to the real target path, then reads the file length back. Bytes
    ''' are divided by 1024 and rounded with Convert.ToInt32, which rounds halves to even: 1536
    ''' bytes (1.5) and 2560 bytes (2.5) both become 2. Only ImageProcessorException is rewrapped
    ''' here; an IO error from FileInfo passes on to the caller's handler.
    ''' </summary>
    Private Function SaveAsJpegReturnFileSizeInKiloBytes(ByVal imageFileName As String, ByVal quality As Integer, ByVal writePropertyItems As Boolean) As Integer
        Try
            SaveJpeg(imageFileName, quality, writePropertyItems)
            Dim imageFileInfo As New System.IO.FileInfo(imageFileName)
            Dim imageFileLengthInBytes As Int64 = imageFileInfo.Length
            Dim imageFileLengthInKiloBytes As Int32 = Convert.ToInt32(imageFileLengthInBytes / 1024)
            imageFileInfo = Nothing
            Return imageFileLengthInKiloBytes
        Catch ex As ImageProcessorException
            Throw New ImageProcessorException("SaveAsJpegReturnFileSize Method: Unhandled exception occured using the SaveJpeg method")
        End Try
    End Function
#End Region

#Region "Resize Methods"
    ''' <summary>
    ''' Scales the whole image to exactly newSize, ignoring aspect ratio; the other resize methods
    ''' work out a size and call this one. A request equal to the current size returns at once and
    ''' leaves the changed flag alone.
    ''' </summary>
    Public Sub Resize(ByVal newSize As System.Drawing.Size)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("Resize Method: Image to process is nothing")
        End If
        If newSize.Width <= 0 Or newSize.Height <= 0 Then
            Throw New ImageProcessorException("Resize Method: newSize.Width and/or newSize.Height is less than or equal to zero")
        End If
        If newSize.Width = _processImage.Width And newSize.Height = _processImage.Height Then
            Exit Sub
        End If
        Try
            ' The new bitmap is 32-bit ARGB with the default resolution, not the old image's.
            ' SetResolution or SetResolutionToOriginal can set the resolution again after
            ' resizing.
            Dim newBitmap As New System.Drawing.Bitmap(newSize.Width, newSize.Height)
            Dim newGraphic As System.Drawing.Graphics
            newGraphic = System.Drawing.Graphics.FromImage(newBitmap)
            newGraphic.InterpolationMode = _processingInterpolationMode
            newGraphic.SmoothingMode = _processingSmoothingMode
            newGraphic.TextRenderingHint = _processingTextRenderHint
            ' Source and destination rectangles in pixels stretch the entire old image onto the
            ' entire new one with the configured interpolation.
            newGraphic.DrawImage(_processImage, New System.Drawing.Rectangle(0, 0, newSize.Width, newSize.Height), _
                                 New System.Drawing.Rectangle(0, 0, _processImage.Width, _processImage.Height), _
                                 System.Drawing.GraphicsUnit.Pixel)
            _processImage.Dispose() : _processImage = Nothing
            _processImage = newBitmap
            newGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("Resize Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Scales both sides by the same percentage: 1000 x 750 at 30 percent becomes 300 x 225 (750 /
    ''' 100 * 30). Results round with Convert.ToInt32. A side that rounds to 0, such as 40 pixels at
    ''' 1 percent, makes Resize throw and the whole call fail.
    ''' </summary>
    Public Sub ResizePercentage(ByVal percentage As Integer)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizePercentage Method: Image to process is nothing")
        End If
        If percentage <= 0 Then
            Throw New ImageProcessorException("ResizePercentage Method: percentage is less than or equal to zero")
        End If
        Try
            Dim newSize As System.Drawing.Size
            newSize = New System.Drawing.Size
            newSize.Height = Convert.ToInt32(_processImage.Height / 100 * percentage)
            newSize.Width = Convert.ToInt32(_processImage.Width / 100 * percentage)
            Resize(newSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizePercentage Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Width follows the aspect ratio: Width / 100 * (height / (Height / 100)) equals Width *
    ''' height / Height. A 1200 x 800 image asked for height 400 comes out 12 * 50 = 600 wide.
    ''' </summary>
    Public Sub ResizeScaleToHeight(ByVal height As Integer)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeScaleToHeight Method: Image to process is nothing")
        End If
        If height <= 0 Then
            Throw New ImageProcessorException("ResizeScaleToHeight Method: height is less than or equal to zero")
        End If
        Try
            Dim width As Integer = Convert.ToInt32(_processImage.Width / 100 * (height / (_processImage.Height / 100)))
            Resize(New System.Drawing.Size(width, height))
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeScaleToHeight Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of ResizeScaleToHeight: 1200 x 800 asked for width 300 comes out 8 * (300 / 12) = 200
    ''' high.
    ''' </summary>
    Public Sub ResizeScaleToWidth(ByVal width As Integer)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeScaleToWidth Method: Image to process is nothing")
        End If
        If width <= 0 Then
            Throw New ImageProcessorException("ResizeScaleToWidth Method: width is less than or equal to zero")
        End If
        Try
            Dim height As Integer = Convert.ToInt32(_processImage.Height / 100 * (width / (_processImage.Width / 100)))
            Resize(New System.Drawing.Size(width, height))
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeScaleToWidth Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Fits the image into maximumSize keeping its aspect ratio, enlarging as well as shrinking.
    ''' maximumSize is a Size structure passed ByVal, so adjusting it here does not reach the
    ''' caller.
    ''' </summary>
    Public Sub ResizeMaximumSize(ByVal maximumSize As System.Drawing.Size)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeMaximumSize Method: Image to process is nothing")
        End If
        If maximumSize.Height <= 0 Or maximumSize.Width <= 0 Then
            Throw New ImageProcessorException("ResizeMaximumSize Method: maximumSize.Width and/or maximumSize.Height is less than or equal to zero")
        End If
        Try
            'Sets newsize for maximum size conforming to image aspect ratio
            Dim ratioX As Double = _processImage.Width / maximumSize.Width
            ' The larger ratio marks the limiting side. 1600 x 900 into 800 x 800 gives 2 against
            ' 1.125, so width stays 800 and height becomes 9 * (800 / 16) = 450. Equal ratios take
            ' the second branch, which keeps the box height and recomputes a width equal to the
            ' box width.
            Dim ratioY As Double = _processImage.Height / maximumSize.Height
            'use whichever multiplier is larger and resize the image
            If ratioX > ratioY Then
                maximumSize.Height = Convert.ToInt32(_processImage.Height / 100 * (maximumSize.Width / (_processImage.Width / 100)))
            Else
                maximumSize.Width = Convert.ToInt32(_processImage.Width / 100 * (maximumSize.Height / (_processImage.Height / 100)))
            End If
            Resize(maximumSize)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeMaximumSize Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Same fitting as ResizeMaximumSize, but it only ever shrinks: an image already within both
    ''' limits, such as 400 x 300 inside 800 x 600, is left as it is.
    ''' </summary>
    Public Sub ResizeWithinDimensions(ByVal newDimensions As System.Drawing.Size)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeWithinDimensions Method: Image to process is nothing")
        End If
        If newDimensions.Height <= 0 Or newDimensions.Width <= 0 Then
            Throw New ImageProcessorException("ResizeWithinDimensions Method: newSize.Width and/or newSize.Height is less than or equal to zero")
        End If
        If _processImage.Height <= newDimensions.Height And _processImage.Width <= newDimensions.Width Then
            Exit Sub
        End If
        Try
            'Sets newsize for maximum size conforming to image aspect ratio
            Dim ratioX As Double = _processImage.Width / newDimensions.Width
            ' Example: 3000 x 2000 within 800 x 800 gives ratios 3.75 and 2.5, so width becomes
            ' 800 and height 20 * (800 / 30) = 533.33, rounded to 533.
            Dim ratioY As Double = _processImage.Height / newDimensions.Height
            'use whichever multiplier is larger and resize the image
            If ratioX > ratioY Then
                newDimensions.Height = Convert.ToInt32(_processImage.Height / 100 * (newDimensions.Width / (_processImage.Width / 100)))
            Else
                newDimensions.Width = Convert.ToInt32(_processImage.Width / 100 * (newDimensions.Height / (_processImage.Height / 100)))
            End If
            Resize(newDimensions)
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeWithinDimensions Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the longer side to the given length and scales the shorter one to keep the ratio,
    ''' enlarging when needed. For example, 600 x 400 with 300 becomes 300 x 200 through
    ''' ResizeScaleToWidth. A square goes to the exact size in both directions.
    ''' </summary>
    Public Sub ResizeScaleByLargestDimension(ByVal newLargestDimensionSize As Integer)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeScaleByLargestDimension Method: Image to process is nothing")
        End If
        If newLargestDimensionSize <= 0 Then
            Throw New ImageProcessorException("ResizeScaleByLargestDimension Method: newLargestDimensionSize is less than or equal to zero")
        End If
        Try
            If _processImage.Width = _processImage.Height Then
                'If height equals width, resize to newLargestDimensionSize in both dimensions
                Resize(New System.Drawing.Size(newLargestDimensionSize, newLargestDimensionSize))
            Else
                If _processImage.Width > _processImage.Height Then
                    'If width is largest, calculate desired height that maintains landscape aspect ratio
                    ResizeScaleToWidth(newLargestDimensionSize)
                Else
                    If _processImage.Width < _processImage.Height Then
                        'If height is largest, calculate desired width that maintains portrait aspect ratio
                        ResizeScaleToHeight(newLargestDimensionSize)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeWithinDimensions Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Shrinks the image to fit, then centres it on a canvas of exactly newDimensions painted with
    ''' backgroundFill, so the output always has the requested size. An image already small enough
    ''' is not enlarged and simply gets a wider margin.
    ''' </summary>
    Public Sub ResizeWithinDimensionsAddBackground(ByVal newDimensions As System.Drawing.Size, ByVal backgroundFill As Fill)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("ResizeWithinDimensionsAddBackground Method: Image to process is nothing")
        End If
        If newDimensions.Height <= 0 Or newDimensions.Width <= 0 Then
            Throw New ImageProcessorException("ResizeWithinDimensionsAddBackground Method: newSize.Width and/or newSize.Height is less than or equal to zero")
        End If
        Try
            ResizeWithinDimensions(newDimensions)
            Dim newBitmap As New System.Drawing.Bitmap(newDimensions.Width, newDimensions.Height)
            Dim newGraphic As System.Drawing.Graphics
            newGraphic = System.Drawing.Graphics.FromImage(newBitmap)
            newGraphic.InterpolationMode = _processingInterpolationMode
            newGraphic.SmoothingMode = _processingSmoothingMode
            newGraphic.TextRenderingHint = _processingTextRenderHint
            Dim backgroundRectangle As New System.Drawing.Rectangle(0, 0, newBitmap.Width, newBitmap.Height)
            ' The background brush spans the whole canvas. Its second argument is 0 in the slot
            ' where the text methods pass their transparency percentage.
            Dim theBrush As System.Drawing.Brush = backgroundFill.CreateBrush(backgroundRectangle, 0)
            newGraphic.FillRectangle(theBrush, backgroundRectangle)
            Dim imageLeft As Integer = 0
            Dim imageTop As Integer = 0
            Try
                ' Centring offsets round halves to even with CInt. For example, 3000 x 2000 fitted
                ' into 800 x 800 is 800 x 533, giving left 0 and top CInt(267 / 2) = CInt(133.5) =
                ' 134.
                imageLeft = CInt((newBitmap.Width - _processImage.Width) / 2)
            Catch ex As Exception
                imageLeft = 0
            End Try
            Try
                imageTop = CInt((newBitmap.Height - _processImage.Height) / 2)
            Catch ex As Exception
                imageTop = 0
            End Try
            Dim theRectangle As New System.Drawing.Rectangle(imageLeft, imageTop, _processImage.Width, _processImage.Height)
            newGraphic.DrawImage(_processImage, theRectangle)
            _processImage.Dispose() : _processImage = Nothing
            _processImage = newBitmap
            newGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("ResizeWithinDimensionsAddBackground Method: Unhandled exception occured")
        End Try
    End Sub
#End Region

#Region "Add Method"
    ''' <summary>
    ''' Draws text onto the working image as a filled outline path, with the top-left corner of the
    ''' rotated text's bounding box at textPositionPoint whatever the angle. Placeholders in the
    ''' text are replaced first, using the loaded file's path and processedFileName.
    ''' </summary>
    Public Sub AddText(ByVal text As String, ByVal textFont As TextFont, ByVal textFill As Fill, ByVal textOrientation As Orientation, _
                       ByVal textPositionPoint As System.Drawing.Point, _
                       Optional ByVal textOrientationAngle As Integer = 0, _
                       Optional ByVal textAlignment As Alignment = Alignment.Left, _
                       Optional ByVal textTransparencyPercentage As Integer = 0, _
                       Optional ByVal processedFileName As String = "")
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("AddText Method: Image to process is nothing")
        End If
        If textFont Is Nothing Then
            Throw New ImageProcessorException("AddText Method: textFont is nothing")
        End If
        If textFill Is Nothing Then
            Throw New ImageProcessorException("AddText Method: textFill is nothing")
        End If
        ' Empty text returns without drawing and without setting the changed flag.
        If text = "" Then Exit Sub

        'Replace special flags
        text = FindReplaceSpecialTextFlags(text, _processImageFile.FullPath, processedFileName)

        'Text is added using a combination of methods to both create text and rotate the 
        '  text to a desired angle. A graphics path of the text is created, rotated at the new angle while
        '  in original graphic path form, and this graphics path is then drawn to a temporary
        '  bitmap using the Graphics.FillPath method. The temporary bitmap is then checked 
        '  using the UnsafeImaging GetTextBoundingBox method to get the bounding rectangle for the
        '  rotated text. This is possible because Graphics.FillPath draws a rectangle precise
        '  to the rotated text dimensions in addition to the temporary rotated text.

        SyncLock _textDrawingLock
            ' Everything from measuring to filling runs inside the shared lock, and any failure
            ' within it comes back as the one generic AddText exception.
            Try
                Dim graphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(_processImage)
                graphic.InterpolationMode = _processingInterpolationMode
                graphic.SmoothingMode = _processingSmoothingMode
                graphic.TextRenderingHint = _processingTextRenderHint
                Dim theFont As Font = textFont.CreateFont
                Dim theSize As New SizeF
                Dim temporaryBitmap As Bitmap = Nothing
                Dim theStringFormat As New System.Drawing.StringFormat
                ' Alignment positions the lines relative to the path origin. Since the final
                ' position comes from the measured box, it mostly affects how the lines of
                ' multi-line text line up.
                Select Case textAlignment
                    Case Alignment.Left : theStringFormat.Alignment = StringAlignment.Near
                    Case Alignment.Right : theStringFormat.Alignment = StringAlignment.Far
                    Case Alignment.Center : theStringFormat.Alignment = StringAlignment.Center
                End Select
                ' Horizontal and Vertical fix the angle at 0 and 90, and FreeAngle keeps the
                ' argument. Positive angles in Matrix.RotateAt turn clockwise on screen, because
                ' GDI+ y grows downwards.
                Select Case textOrientation
                    Case Orientation.Horizontal
                        textOrientationAngle = 0
                        textOrientation = Orientation.FreeAngle
                    Case Orientation.Vertical
                        textOrientationAngle = 90
                        textOrientation = Orientation.FreeAngle
                    Case Orientation.FreeAngle
                End Select
                'Create temporary bitmap for free angle whether or not angle is 0/90 degrees
                theSize = graphic.MeasureString(text, theFont, New System.Drawing.PointF(0, 0), theStringFormat)
                ' The measurement above is of the unrotated text and serves only to size the
                ' scratch bitmap, so just its longer side is kept.
                Dim maximumLength As Integer = CInt(theSize.Width)
                If theSize.Height > theSize.Width Then maximumLength = CInt(theSize.Height)
                ' The scratch bitmap must hold the text turned by any angle about its start point,
                ' so the longer side L becomes L * sqrt(2) + 1. Text measuring 300 x 40 gives 425,
                ' and the bitmap is 850 x 850 with its centre at 425, 425.
                maximumLength = CInt(Math.Sqrt(2 * (maximumLength ^ 2))) + 1
                ' Passing graphic gives the scratch bitmap the resolution of the working image.
                temporaryBitmap = New Bitmap(maximumLength * 2, maximumLength * 2, graphic)
                Dim temporaryGraphics As Graphics = Graphics.FromImage(temporaryBitmap)
                temporaryGraphics.InterpolationMode = _processingInterpolationMode
                temporaryGraphics.SmoothingMode = _processingSmoothingMode
                temporaryGraphics.TextRenderingHint = _processingTextRenderHint
                ' Opaque white is drawn one pixel past every edge, so afterwards the only
                ' non-white pixels are those of the black text.
                temporaryGraphics.FillRectangle(New SolidBrush(Color.White), -1, -1, temporaryBitmap.Width + 2, temporaryBitmap.Height + 2)
                Dim origin As New PointF(CInt(temporaryBitmap.Width / 2), CInt(temporaryBitmap.Height / 2))
                ' Winding fill fills overlapping glyph contours solid instead of cancelling them
                ' out where they overlap.
                Dim graphicPath As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding)
                ' The text path starts at the bitmap centre and uses the font's Size as the em
                ' size in path units, the same call as for the real path below.
                graphicPath.AddString(text, theFont.FontFamily, theFont.Style, theFont.Size, origin, theStringFormat)
                Dim graphicMatrix As New Drawing2D.Matrix()
                graphicMatrix.RotateAt(textOrientationAngle, origin)
                graphicPath.Transform(graphicMatrix)
                ' The scratch image serves only to measure: GetTextBoundingRectangle below returns
                ' the box of the rotated text in scratch-bitmap pixels.
                temporaryGraphics.FillPath(System.Drawing.Brushes.Black, graphicPath)

                Dim theUnsafeImageProcessing As New RennoRixHelper.UnsafeImaging(temporaryBitmap)
                'GetTextBoundingRectangle gets uses no transparency bounding rectangle - done to temp bitmap
                Dim temporaryRectangle As System.Drawing.Rectangle = theUnsafeImageProcessing.GetTextBoundingRectangle()
                ' These two values give the distance from the box centre back to the rotation
                ' origin. Example: an 850 x 850 scratch bitmap with a box at Left 425, Top 400,
                ' 300 wide and 60 high gives a width adjustment of 425 - 150 - 425 = -150 and a
                ' height adjustment of 425 - 30 - 400 = -5.
                Dim imageAdjustmentHeight As Single = (temporaryBitmap.Height / 2) - (temporaryRectangle.Height / 2) - temporaryRectangle.Top
                Dim imageAdjustmentWidth As Single = (temporaryBitmap.Width / 2) - (temporaryRectangle.Width / 2) - temporaryRectangle.Left

                temporaryGraphics.Dispose()
                temporaryBitmap.Dispose()

                'Draw the actual text to rotated image, hopefully picking up and filling with fill pattern
                Dim graphicPathRotated As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding)
                ' The real path is built and rotated the same way but about (0, 0), so it has the
                ' scratch path's shape shifted by the origin.
                graphicPathRotated.AddString(text, theFont.FontFamily, theFont.Style, theFont.Size, New Point(0, 0), theStringFormat)

                Dim graphicMatrixRotate As New Drawing2D.Matrix()
                graphicMatrixRotate.RotateAt(textOrientationAngle, New Point(0, 0))
                graphicPathRotated.Transform(graphicMatrixRotate)

                Dim graphicMatrixTranslate As New Drawing2D.Matrix()
                ' Translating by half the box plus the adjustment puts the box's top-left on the
                ' position. With the example numbers, X moves by 150 - 150 = 0 and Y by 30 - 5 =
                ' 25, so text reaching 25 pixels above its origin starts exactly at
                ' textPositionPoint.Y.
                Dim translateX As Single = textPositionPoint.X + CSng(temporaryRectangle.Width / 2) + imageAdjustmentWidth
                Dim translateY As Single = textPositionPoint.Y + CSng(temporaryRectangle.Height / 2) + imageAdjustmentHeight
                graphicMatrixTranslate.Translate(translateX, translateY)
                graphicPathRotated.Transform(graphicMatrixTranslate)

                ' The brush is laid over the text's box at its final place, so gradients or
                ' patterns from the Fill span the visible text. textTransparencyPercentage goes to
                ' the Fill, which decides its effect.
                Dim theBrush As Brush = textFill.CreateBrush(New Rectangle(textPositionPoint.X, _
                                      textPositionPoint.Y, _
                                      Convert.ToInt32(temporaryRectangle.Width), _
                                      Convert.ToInt32(temporaryRectangle.Height)), _
                                      textTransparencyPercentage)
                graphic.FillPath(theBrush, graphicPathRotated)
                graphic.Dispose()

                ' Set only after the fill succeeds, so a failed draw leaves the flag as it was.
                _processImageHasChangedDuringProcessing = True
            Catch ex As Exception
                Throw New ImageProcessorException("AddText Method: Unhandled exception occured")
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same drawing as AddText, except that the top-left of the rotated text box comes from a
    ''' Position anchor and offsets instead of a point.
    ''' </summary>
    Public Sub AddTextByPosition(ByVal text As String, ByVal textFont As TextFont, ByVal textFill As Fill, ByVal textOrientation As Orientation, _
                           ByVal textPosition As Position, ByVal textPositionOffsetX As Integer, ByVal textPositionOffsetY As Integer, _
                           Optional ByVal textOrientationAngle As Integer = 0, _
                           Optional ByVal textAlignment As Alignment = Alignment.Left, _
                           Optional ByVal textTransparencyPercentage As Integer = 0, _
                           Optional ByVal processedFileName As String = "")
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("AddTextByPosition Method: Image to process is nothing")
        End If
        If textFont Is Nothing Then
            Throw New ImageProcessorException("AddTextByPosition Method: textFont is nothing")
        End If
        If textFill Is Nothing Then
            Throw New ImageProcessorException("AddTextByPosition Method: textFill is nothing")
        End If
        If text = "" Then Exit Sub

        'Replace special flags
        text = FindReplaceSpecialTextFlags(text, _processImageFile.FullPath, processedFileName)

        'Text is added using a combination of methods to both create text and rotate the 
        '  text to a desired angle. A graphics path of the text is created, rotated at the new angle while
        '  in original graphic path form, and this graphics path is then drawn to a temporary
        '  bitmap using the Graphics.FillPath method. The temporary bitmap is then checked 
        '  using the UnsafeImaging GetTextBoundingBox method to get the bounding rectangle for the
        '  rotated text. This is possible because Graphics.FillPath draws a rectangle precise
        '  to the rotated text dimensions in addition to the temporary rotated text.

        SyncLock _textDrawingLock
            Try
                Dim graphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(_processImage)
                graphic.InterpolationMode = _processingInterpolationMode
                graphic.SmoothingMode = _processingSmoothingMode
                graphic.TextRenderingHint = _processingTextRenderHint
                Dim theFont As Font = textFont.CreateFont
                Dim theSize As New SizeF
                Dim temporaryBitmap As Bitmap = Nothing
                Dim theStringFormat As New System.Drawing.StringFormat
                Select Case textAlignment
                    Case Alignment.Left : theStringFormat.Alignment = StringAlignment.Near
                    Case Alignment.Right : theStringFormat.Alignment = StringAlignment.Far
                    Case Alignment.Center : theStringFormat.Alignment = StringAlignment.Center
                End Select
                Select Case textOrientation
                    Case Orientation.Horizontal
                        textOrientationAngle = 0
                        textOrientation = Orientation.FreeAngle
                    Case Orientation.Vertical
                        textOrientationAngle = 90
                        textOrientation = Orientation.FreeAngle
                    Case Orientation.FreeAngle
                End Select
                'Create temporary bitmap for free angle whether or not angle is 0/90 degrees
                theSize = graphic.MeasureString(text, theFont, New System.Drawing.PointF(0, 0), theStringFormat)
                Dim maximumLength As Integer = CInt(theSize.Width)
                If theSize.Height > theSize.Width Then maximumLength = CInt(theSize.Height)
                maximumLength = CInt(Math.Sqrt(2 * (maximumLength ^ 2))) + 1
                temporaryBitmap = New Bitmap(maximumLength * 2, maximumLength * 2, graphic)
                Dim temporaryGraphics As Graphics = Graphics.FromImage(temporaryBitmap)
                temporaryGraphics.InterpolationMode = _processingInterpolationMode
                temporaryGraphics.SmoothingMode = _processingSmoothingMode
                temporaryGraphics.TextRenderingHint = _processingTextRenderHint
                temporaryGraphics.FillRectangle(New SolidBrush(Color.White), -1, -1, temporaryBitmap.Width + 2, temporaryBitmap.Height + 2)
                Dim origin As New PointF(CInt(temporaryBitmap.Width / 2), CInt(temporaryBitmap.Height / 2))
                Dim graphicPath As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding)
                graphicPath.AddString(text, theFont.FontFamily, theFont.Style, theFont.Size, origin, theStringFormat)
                Dim graphicMatrix As New Drawing2D.Matrix()
                graphicMatrix.RotateAt(textOrientationAngle, origin)
                graphicPath.Transform(graphicMatrix)
                temporaryGraphics.FillPath(System.Drawing.Brushes.Black, graphicPath)

                Dim theUnsafeImageProcessing As New RennoRixHelper.UnsafeImaging(temporaryBitmap)
                'GetTextBoundingRectangle gets uses no transparency bounding rectangle - done to temp bitmap
                Dim temporaryRectangle As System.Drawing.Rectangle = theUnsafeImageProcessing.GetTextBoundingRectangle()
                Dim imageAdjustmentHeight As Single = (temporaryBitmap.Height / 2) - (temporaryRectangle.Height / 2) - temporaryRectangle.Top
                Dim imageAdjustmentWidth As Single = (temporaryBitmap.Width / 2) - (temporaryRectangle.Width / 2) - temporaryRectangle.Left

                temporaryGraphics.Dispose()
                temporaryBitmap.Dispose()

                'Draw the actual text to rotated image, hopefully picking up and filling with fill pattern
                theSize = New SizeF(CSng(temporaryRectangle.Width), CSng(temporaryRectangle.Height))
                ' The measured box of the rotated text is the item size, so the anchor aligns the
                ' visible text. On a 1000 x 800 image, a 300 x 60 box at BottomRight with offsets
                ' 10, 10 lands at (690, 730).
                Dim thePositionPoint As Point = CalculateXAndYByPositionWithOffset(textPosition, _processImage.Size, _
                                            theSize.ToSize, textPositionOffsetX, textPositionOffsetY)

                Dim graphicPathRotated As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding)
                graphicPathRotated.AddString(text, theFont.FontFamily, theFont.Style, theFont.Size, New Point(0, 0), theStringFormat)

                Dim graphicMatrixRotate As New Drawing2D.Matrix()
                graphicMatrixRotate.RotateAt(textOrientationAngle, New Point(0, 0))
                graphicPathRotated.Transform(graphicMatrixRotate)

                Dim graphicMatrixTranslate As New Drawing2D.Matrix()
                ' As in AddText, the translation puts the box's top-left corner on the computed
                ' point.
                Dim translateX As Single = thePositionPoint.X + CSng(temporaryRectangle.Width / 2) + imageAdjustmentWidth
                Dim translateY As Single = thePositionPoint.Y + CSng(temporaryRectangle.Height / 2) + imageAdjustmentHeight
                graphicMatrixTranslate.Translate(translateX, translateY)
                graphicPathRotated.Transform(graphicMatrixTranslate)

                Dim theBrush As Brush = textFill.CreateBrush(New Rectangle(thePositionPoint.X, _
                                      thePositionPoint.Y, _
                                      Convert.ToInt32(temporaryRectangle.Width), _
                                      Convert.ToInt32(temporaryRectangle.Height)), _
                                      textTransparencyPercentage)
                graphic.FillPath(theBrush, graphicPathRotated)
                graphic.Dispose()

                _processImageHasChangedDuringProcessing = True
            Catch ex As Exception
                Throw New ImageProcessorException("AddTextByPosition Method: Unhandled exception occured")
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Grows the canvas by the given margins and paints them with borderFill. For example, 800 x
    ''' 600 with top and bottom 10 and left and right 20 becomes 840 x 620 with the image at (20,
    ''' 10). Negative margins count as 0, and all zero returns without change.
    ''' </summary>
    Public Sub AddBorder(ByVal borderFill As Fill, ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("AddBorder Method: Image to process is nothing")
        End If
        If borderFill Is Nothing Then
            Throw New ImageProcessorException("AddBorder Method: borderFill is nothing")
        End If
        If top < 0 Then top = 0
        If bottom < 0 Then bottom = 0
        If left < 0 Then left = 0
        If right < 0 Then right = 0
        If top = 0 And bottom = 0 And right = 0 And left = 0 Then
            Exit Sub
        End If
        Try
            Dim newWidth As Integer = _processImage.Width + left + right
            Dim newHeight As Integer = _processImage.Height + top + bottom
            Dim newBitmap As New System.Drawing.Bitmap(newWidth, newHeight)
            Dim newGraphic As System.Drawing.Graphics
            newGraphic = System.Drawing.Graphics.FromImage(newBitmap)
            newGraphic.InterpolationMode = _processingInterpolationMode
            newGraphic.SmoothingMode = _processingSmoothingMode
            newGraphic.TextRenderingHint = _processingTextRenderHint
            Dim backgroundRectangle As New System.Drawing.Rectangle(0, 0, newBitmap.Width, newBitmap.Height)
            ' The fill covers the whole new canvas first, so it shows only where the drawn image
            ' leaves it visible: around the edges or through transparent pixels.
            Dim theBrush As System.Drawing.Brush = borderFill.CreateBrush(backgroundRectangle, 0)
            newGraphic.FillRectangle(theBrush, backgroundRectangle)
            Dim theRectangle As New System.Drawing.Rectangle(left, top, _processImage.Width, _processImage.Height)
            newGraphic.DrawImage(_processImage, theRectangle)
            _processImage.Dispose() : _processImage = Nothing
            _processImage = newBitmap
            newGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("AddBorder Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Combines one rotation and one flip into a single RotateFlipType, with rotations turning
    ''' clockwise. Every case that turns or flips the image sets the changed flag.
    ''' </summary>
    Public Sub FlipRotate(ByVal flipMethod As Flip, ByVal rotateMethod As Rotation)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("FlipRotate Method: Image to process is nothing")
        End If
        Try
            Dim flipRotateMethod As RotateFlipType
            ' Rotation None with Flip None leaves the changed flag as it was, and its RotateFlip
            ' call changes nothing.
            Select Case rotateMethod
                Case Rotation.None
                    Select Case flipMethod
                        Case Flip.None : flipRotateMethod = RotateFlipType.RotateNoneFlipNone
                        Case Flip.Horizontal : flipRotateMethod = RotateFlipType.RotateNoneFlipX : _processImageHasChangedDuringProcessing = True
                        Case Flip.HorizontalAndVertical : flipRotateMethod = RotateFlipType.RotateNoneFlipXY : _processImageHasChangedDuringProcessing = True
                        Case Flip.Vertical : flipRotateMethod = RotateFlipType.RotateNoneFlipY : _processImageHasChangedDuringProcessing = True
                    End Select
                Case Rotation.NinetyDegrees
                    Select Case flipMethod
                        Case Flip.None : flipRotateMethod = RotateFlipType.Rotate90FlipNone : _processImageHasChangedDuringProcessing = True
                        Case Flip.Horizontal : flipRotateMethod = RotateFlipType.Rotate90FlipX : _processImageHasChangedDuringProcessing = True
                        ' A flip in both directions equals a half turn, so 90 degrees plus it
                        ' becomes 270. Likewise, a vertical flip after 90 degrees equals 270
                        ' degrees with a horizontal flip.
                        Case Flip.HorizontalAndVertical : flipRotateMethod = RotateFlipType.Rotate270FlipNone : _processImageHasChangedDuringProcessing = True
                        Case Flip.Vertical : flipRotateMethod = RotateFlipType.Rotate270FlipX : _processImageHasChangedDuringProcessing = True
                    End Select
                Case Rotation.OneEightyDegrees
                    Select Case flipMethod
                        Case Flip.None : flipRotateMethod = RotateFlipType.Rotate180FlipNone : _processImageHasChangedDuringProcessing = True
                        Case Flip.Horizontal : flipRotateMethod = RotateFlipType.Rotate180FlipX : _processImageHasChangedDuringProcessing = True
                        Case Flip.HorizontalAndVertical : flipRotateMethod = RotateFlipType.Rotate180FlipXY : _processImageHasChangedDuringProcessing = True
                        Case Flip.Vertical : flipRotateMethod = RotateFlipType.Rotate180FlipY : _processImageHasChangedDuringProcessing = True
                    End Select
                Case Rotation.TwoSeventyDegrees
                    Select Case flipMethod
                        Case Flip.None : flipRotateMethod = RotateFlipType.Rotate270FlipNone : _processImageHasChangedDuringProcessing = True
                        Case Flip.Horizontal : flipRotateMethod = RotateFlipType.Rotate270FlipX : _processImageHasChangedDuringProcessing = True
                        ' By the same rule, 270 degrees plus a half turn comes to a full turn and
                        ' a quarter, that is 90 degrees.
                        Case Flip.HorizontalAndVertical : flipRotateMethod = RotateFlipType.Rotate90FlipNone : _processImageHasChangedDuringProcessing = True
                        Case Flip.Vertical : flipRotateMethod = RotateFlipType.Rotate90FlipX : _processImageHasChangedDuringProcessing = True
                    End Select
            End Select
            ' Mono's libgdiplus leaves the two plain flips undone; a quarter turn, then the rest of
            ' the turn with the flip, gives the same picture.
            Select Case flipRotateMethod
                ' Worked out: a quarter turn followed by Rotate270FlipX is 360 degrees and a
                ' horizontal flip, the same as FlipX alone. A quarter turn followed by
                ' Rotate90FlipX is a half turn and a horizontal flip, the same as FlipY.
                Case RotateFlipType.RotateNoneFlipX : _processImage.RotateFlip(RotateFlipType.Rotate90FlipNone) : flipRotateMethod = RotateFlipType.Rotate270FlipX
                Case RotateFlipType.RotateNoneFlipY : _processImage.RotateFlip(RotateFlipType.Rotate90FlipNone) : flipRotateMethod = RotateFlipType.Rotate90FlipX
            End Select
            ' RotateFlip works on the working image itself and swaps width and height on quarter
            ' turns, so no new bitmap is made and nothing is disposed.
            _processImage.RotateFlip(flipRotateMethod)
        Catch ex As Exception
            Throw New ImageProcessorException("FlipRotate Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Copies cropArea of the working image into a new bitmap of the area's size. Only negative
    ''' origins and empty sizes are refused; the area is not checked against the image bounds.
    ''' </summary>
    Public Sub Crop(ByVal cropArea As Rectangle)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("Crop Method: Image to process is nothing")
        End If
        If cropArea.X < 0 Or cropArea.Y < 0 Then
            Throw New ImageProcessorException("Crop Method: cropArea.X and/or cropArea.Y is less than zero")
        End If
        If cropArea.Height < 1 Or cropArea.Width < 1 Then
            Throw New ImageProcessorException("Crop Method: cropArea.Width and/or cropArea.Height is less than one")
        End If
        Try
            Dim newBitmap As New Bitmap(cropArea.Width, cropArea.Height)
            Dim newGraphic As Graphics = Graphics.FromImage(newBitmap)
            newGraphic.InterpolationMode = _processingInterpolationMode
            newGraphic.SmoothingMode = _processingSmoothingMode
            newGraphic.TextRenderingHint = _processingTextRenderHint
            ' For example, Crop 100, 50, 200, 150 on an 800 x 600 image asks for the 200 x 150
            ' region starting at (100, 50), drawn at the new bitmap's origin. Any part of cropArea
            ' past the image edge stays transparent, because a new 32-bit ARGB bitmap starts with
            ' every pixel zero.
            newGraphic.DrawImage(_processImage, 0, 0, cropArea, GraphicsUnit.Pixel)
            _processImage.Dispose() : _processImage = Nothing
            _processImage = newBitmap
            newGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("Crop Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a second image through a separate processor and draws it over the working image at its
    ''' own pixel size, with its top-left at imagePositionPoint; parts beyond the working image are
    ''' clipped. The transparency percentage is clamped to 0 to 100.
    ''' </summary>
    Public Sub OverlayImage(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As System.Drawing.Color, _
                            ByVal imagePositionPoint As System.Drawing.Point, Optional ByVal overlayImageTransparencyPercentage As Integer = 0)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("OverlayImage Method: Image to process is nothing")
        End If
        If overlayImageTransparencyPercentage > 100 Then overlayImageTransparencyPercentage = 100
        If overlayImageTransparencyPercentage < 0 Then overlayImageTransparencyPercentage = 0
        Try
            ' The overlay goes through the full Load, including its redraw into a 32-bit ARGB
            ' bitmap, so MakeTransparent and alpha drawing work on it whatever format the file
            ' had.
            Dim overlayImageProcessor As New ImageProcessor()
            Try
                overlayImageProcessor.Load(imageFileName)
            Catch
                Throw
            End Try
            'Adjust image if using transparency
            Select Case transparency
                Case ImageOverlayTransparency.ExistingImageTransparency
                    'DO NOTHING - For future development and alternative methods for transparency
                Case ImageOverlayTransparency.AreasMatchingColor
                    ' MakeTransparent changes the overlay's bitmap, not the working image.
                    DirectCast(overlayImageProcessor.ProcessImage, Bitmap).MakeTransparent(transparentMatchingColor)
            End Select
            ' The alpha factor is 1 minus the percentage: 25 percent gives 0.75, and 100 gives 0,
            ' which draws nothing visible.
            Dim theAlpha As Single = 1.0F - CSng(0.01 * overlayImageTransparencyPercentage)
            ' Create a ColorMatrix for setting the alpha value.
            Dim theColorMatrix As System.Drawing.Imaging.ColorMatrix = New System.Drawing.Imaging.ColorMatrix(New Single()() _
            {
              New Single() {1, 0, 0, 0, 0},
              New Single() {0, 1, 0, 0, 0},
              New Single() {0, 0, 1, 0, 0},
              New Single() {0, 0, 0, theAlpha, 0},
              New Single() {0, 0, 0, 0, 1}
            })
            Dim theImageAttributes As New System.Drawing.Imaging.ImageAttributes()
            ' Only the alpha row of the matrix carries the factor, so each overlay pixel's alpha
            ' is multiplied by it and its colours stay unchanged. The Bitmap adjust type applies
            ' the matrix when images are drawn.
            theImageAttributes.SetColorMatrix(theColorMatrix, System.Drawing.Imaging.ColorMatrixFlag.Default, System.Drawing.Imaging.ColorAdjustType.Bitmap)
            Dim theGraphic As System.Drawing.Graphics
            theGraphic = System.Drawing.Graphics.FromImage(_processImage)
            theGraphic.InterpolationMode = _processingInterpolationMode
            theGraphic.SmoothingMode = _processingSmoothingMode
            theGraphic.TextRenderingHint = _processingTextRenderHint
            theGraphic.DrawImage(overlayImageProcessor.ProcessImage, _
                New Rectangle(imagePositionPoint, New Size(overlayImageProcessor.ProcessImage.Width, overlayImageProcessor.ProcessImage.Height)), _
                0, 0, overlayImageProcessor.ProcessImage.Width, overlayImageProcessor.ProcessImage.Height, GraphicsUnit.Pixel, theImageAttributes)
            ' Disposing the overlay processor also disposes its bitmap, so this must come after
            ' the DrawImage call.
            overlayImageProcessor.Dispose()
            theGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("OverlayImage Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the overlay once to learn its size and works out the point from the anchor;
    ''' OverlayImage then loads the same file again and draws it. Example: a 200 x 100 overlay at
    ''' BottomRight with offsets 10, 10 on a 1000 x 800 image lands at (790, 690).
    ''' </summary>
    Public Sub OverlayImageByPosition(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As System.Drawing.Color, _
                            ByVal imagePosition As Position, ByVal imagePositionOffsetX As Integer, ByVal imagePositionOffsetY As Integer, _
                            Optional ByVal overlayImageTransparencyPercentage As Integer = 0)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("OverlayImageByPosition Method: Image to process is nothing")
        End If
        Try
            Dim overlayImageProcessor As New ImageProcessor()
            Try
                overlayImageProcessor.Load(imageFileName)
            Catch
                Throw
            End Try
            Dim thePosition As Point = CalculateXAndYByPositionWithOffset(imagePosition, _processImage.Size, _
                                                            overlayImageProcessor.ProcessImage.Size, imagePositionOffsetX, imagePositionOffsetY)
            overlayImageProcessor.Dispose()
            OverlayImage(imageFileName, transparency, transparentMatchingColor, thePosition, overlayImageTransparencyPercentage)
        Catch ex As Exception
            Throw New ImageProcessorException("OverlayImageByPosition Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the layers: the loaded file becomes the canvas and the working image is drawn onto
    ''' it at imagePositionPoint, so the result takes the underlay's size. The colour key and alpha
    ''' apply to the working image, which is the top layer here.
    ''' </summary>
    Public Sub UnderlayImage(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As System.Drawing.Color, _
                            ByVal imagePositionPoint As System.Drawing.Point, Optional ByVal overlayImageTransparencyPercentage As Integer = 0)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("UnderlayImage Method: Image to process is nothing")
        End If
        If overlayImageTransparencyPercentage > 100 Then overlayImageTransparencyPercentage = 100
        If overlayImageTransparencyPercentage < 0 Then overlayImageTransparencyPercentage = 0
        Try
            Dim underlayImageProcessor As New ImageProcessor()
            Try
                underlayImageProcessor.Load(imageFileName)
            Catch
                Throw
            End Try
            'Adjust image if using transparency
            Select Case transparency
                Case ImageOverlayTransparency.ExistingImageTransparency
                    'DO NOTHING - For future development and alternative methods for transparency
                Case ImageOverlayTransparency.AreasMatchingColor
                    ' MakeTransparent changes the working image itself, before it is drawn over
                    ' the underlay.
                    DirectCast(_processImage, Bitmap).MakeTransparent(transparentMatchingColor)
            End Select
            Dim theAlpha As Single = 1.0F - CSng(0.01 * overlayImageTransparencyPercentage)
            ' Create a ColorMatrix for setting the alpha value.
            Dim theColorMatrix As System.Drawing.Imaging.ColorMatrix = New System.Drawing.Imaging.ColorMatrix(New Single()() _
            {
              New Single() {1, 0, 0, 0, 0},
              New Single() {0, 1, 0, 0, 0},
              New Single() {0, 0, 1, 0, 0},
              New Single() {0, 0, 0, theAlpha, 0},
              New Single() {0, 0, 0, 0, 1}
            })
            Dim theImageAttributes As New System.Drawing.Imaging.ImageAttributes()
            theImageAttributes.SetColorMatrix(theColorMatrix, System.Drawing.Imaging.ColorMatrixFlag.Default, System.Drawing.Imaging.ColorAdjustType.Bitmap)
            Dim theGraphic As System.Drawing.Graphics
            ' The Graphics is taken on the underlay's bitmap, which its Load made 32-bit ARGB.
            theGraphic = System.Drawing.Graphics.FromImage(underlayImageProcessor.ProcessImage)
            theGraphic.InterpolationMode = _processingInterpolationMode
            theGraphic.SmoothingMode = _processingSmoothingMode
            theGraphic.TextRenderingHint = _processingTextRenderHint
            theGraphic.DrawImage(_processImage, _
                New Rectangle(imagePositionPoint, New Size(_processImage.Width, _processImage.Height)), _
                0, 0, _processImage.Width, _processImage.Height, GraphicsUnit.Pixel, theImageAttributes)
            ' The underlay's bitmap becomes the working image. underlayImageProcessor is left
            ' undisposed because its Dispose would dispose this same bitmap. The stored property
            ' items, resolution and source file still describe the image loaded earlier.
            _processImage.Dispose() : _processImage = Nothing
            _processImage = underlayImageProcessor.ProcessImage
            theGraphic.Dispose()
            _processImageHasChangedDuringProcessing = True
        Catch ex As Exception
            Throw New ImageProcessorException("UnderlayImage Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Positions the working image inside the underlay: the anchor uses the underlay's size as the
    ''' area and the working image's size as the item. UnderlayImage then loads the file again.
    ''' </summary>
    Public Sub UnderlayImageByPosition(ByVal imageFileName As String, ByVal transparency As ImageOverlayTransparency, ByVal transparentMatchingColor As System.Drawing.Color, _
                            ByVal imagePosition As Position, ByVal imagePositionOffsetX As Integer, ByVal imagePositionOffsetY As Integer, _
                            Optional ByVal overlayImageTransparencyPercentage As Integer = 0)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("UnderlayImageByPosition Method: Image to process is nothing")
        End If
        Try
            Dim underlayImageProcessor As New ImageProcessor()
            Try
                underlayImageProcessor.Load(imageFileName)
            Catch
                Throw
            End Try
            Dim thePosition As Point = CalculateXAndYByPositionWithOffset(imagePosition, underlayImageProcessor.ProcessImage.Size, _
                                                          _processImage.Size, imagePositionOffsetX, imagePositionOffsetY)
            underlayImageProcessor.Dispose()
            UnderlayImage(imageFileName, transparency, transparentMatchingColor, thePosition, overlayImageTransparencyPercentage)
        Catch ex As Exception
            Throw New ImageProcessorException("UnderlayImageByPosition Method: Unhandled exception occured")
        End Try
    End Sub
#End Region

#Region "Special Method"
    ''' <summary>
    ''' Sets the same horizontal and vertical resolution on the bitmap and leaves the pixels
    ''' untouched. DotsPerCentimeter is converted to dots per inch, so 118 becomes 299.72. Values
    ''' below 1 are refused.
    ''' </summary>
    Public Sub SetResolution(ByVal resolution As Single, Optional ByVal measurement As ResolutionMeasurement = ResolutionMeasurement.DotsPerInch)
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("SetResolution Method: Image to process is nothing")
        End If
        If resolution < 1 Then
            Throw New ImageProcessorException("SetResolution Method: resolution is less than one")
        End If
        Try
            Dim theResolution As Single = resolution
            If measurement = ResolutionMeasurement.DotsPerCentimeter Then
                theResolution = Convert.ToSingle(theResolution * 2.54)
            End If
            DirectCast(_processImage, Bitmap).SetResolution(theResolution, theResolution)
            ' The changed flag is raised only when the new value differs from the resolution read
            ' at load, so setting a 300 dpi file back to 300 does not by itself count as a change.
            If _processImageOriginalResolution <> theResolution Then
                _processImageHasChangedDuringProcessing = True
            End If
        Catch ex As Exception
            Throw New ImageProcessorException("SetResolution Method: Unhandled exception occured")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the resolution read at load. The bitmaps made by the redraw in Load, by Resize, by
    ''' Crop and by the border methods do not keep it.
    ''' </summary>
    Public Sub SetResolutionToOriginal()
        If _processImage Is Nothing Then
            Throw New ImageProcessorException("SetResolutionToOriginal Method: Image to process is nothing")
        End If
        Try
            ' The stored original is already in dots per inch, so it is passed back without
            ' conversion. Mono reads 0 for a JPEG whose density has no unit: that image keeps its own.
            If _processImageOriginalResolution < 1 Then Exit Sub
            ' Goes through SetResolution, which leaves the changed flag as it was, since the value
            ' equals the stored original.
            SetResolution(_processImageOriginalResolution, ResolutionMeasurement.DotsPerInch)
        Catch ex As Exception
            Throw New ImageProcessorException("SetResolutionToOriginal Method: Unhandled exception occured")
        End Try
    End Sub
#End Region

#Region "Support Methods - Shared"
    ''' <summary>
    ''' Turns an anchor into the top-left point of an item of itemSize inside an area of imageSize.
    ''' Offsets push inwards from the chosen edge: they are added on the left or top, subtracted on
    ''' the right or bottom, and ignored in a middle row or column.
    ''' </summary>
    Private Shared Function CalculateXAndYByPositionWithOffset(ByVal thePosition As Position, ByVal imageSize As Size, ByVal itemSize As Size, _
                                                   ByVal itemOffsetX As Integer, ByVal itemOffsetY As Integer) As Point
        Dim thePoint As New Point(0, 0)
        Select Case thePosition
            Case Position.TopLeft, Position.MiddleLeft, Position.BottomLeft : thePoint.X = 0 + itemOffsetX
            ' Centring rounds with Convert.ToInt32. For example, a 1000-wide area with a 301-wide
            ' item gives 500 - 150.5 = 349.5, which rounds to the even 350.
            Case Position.TopMiddle, Position.MiddleMiddle, Position.BottomMiddle : thePoint.X = Convert.ToInt32((imageSize.Width / 2) - (itemSize.Width / 2))
            Case Position.TopRight, Position.MiddleRight, Position.BottomRight : thePoint.X = (imageSize.Width - itemSize.Width) - itemOffsetX
        End Select
        Select Case thePosition
            Case Position.BottomLeft, Position.BottomMiddle, Position.BottomRight : thePoint.Y = (imageSize.Height - itemSize.Height) - itemOffsetY
            Case Position.MiddleLeft, Position.MiddleMiddle, Position.MiddleRight : thePoint.Y = Convert.ToInt32((imageSize.Height / 2) - (itemSize.Height / 2))
            Case Position.TopLeft, Position.TopMiddle, Position.TopRight : thePoint.Y = 0 + itemOffsetY
        End Select
        Return thePoint
    End Function

    ''' <summary>
    ''' Replaces placeholders of the form $(NAME) or $(NAME, "format") in the text, with spaces
    ''' allowed around the parts. The file-name names use the source or processed path, ASCII
    ''' inserts a character, and any other name is looked up as an EXIF tag in the stored property
    ''' items.
    ''' </summary>
    Private Function FindReplaceSpecialTextFlags(ByVal originalText As String, ByVal originalFileName As String, ByVal processedFileName As String) As String
        Dim newText As String = originalText
        ' The full list of known tags is fetched on every call, before it is known whether any
        ' placeholder needs it.
        Dim allExifTags As ExifTagCollection = ExifInformation.GetKnownExifTags()
        ' The two alternatives share their group names. The first matches a bare name in $( ); the
        ' second matches a name followed by an optional comma and a quoted format of letters,
        ' digits, underscore, slash, colon and spaces. \w* lets the name be empty.
        Dim theRegex As Regex = New Regex("(?<specialflag>[$][(][ ]*(?<flagname>\w*)[ ]*[)])" & _
                                          "|(?<specialflag>[$][(][ ]*(?<flagname>\w*)[ ]*[,]*[ ]*[""](?<formatting>[a-zA-Z_0-9/: ]*)[""][ ]*[)])", RegexOptions.IgnoreCase)
        Dim theMatches As MatchCollection = theRegex.Matches(originalText)
        If theMatches.Count > 0 Then
            For Each theMatch As Match In theMatches
                Dim theExifResult As String
                Dim groupName As Group = theMatch.Groups.Item("flagname")
                Dim replacementResult As String = ""
                ' Upper-casing the name makes each case below match regardless of how the name is
                ' capitalised.
                theExifResult = groupName.Value.ToUpper()
                Select Case theExifResult
                    Case "ORIGINALFILENAME" : replacementResult = System.IO.Path.GetFileName(originalFileName)
                    Case "ORIGINALFILENAMENOEXT" : replacementResult = System.IO.Path.GetFileNameWithoutExtension(originalFileName)
                    Case "ORIGINALFILENAMEWITHPATH" : replacementResult = originalFileName
                    Case "PROCESSEDFILENAME"
                        ' The jump lands before the replacement with replacementResult still
                        ' empty. So a processed-name placeholder without processedFileName, an
                        ' empty $( ), an unknown tag or a rejected ASCII number is removed from
                        ' the text rather than left in it.
                        If processedFileName = "" Then GoTo SpecialFlagEndOfLoop
                        replacementResult = System.IO.Path.GetFileName(processedFileName)
                    Case "PROCESSEDFILENAMENOEXT"
                        If processedFileName = "" Then GoTo SpecialFlagEndOfLoop
                        replacementResult = System.IO.Path.GetFileNameWithoutExtension(processedFileName)
                    Case "PROCESSEDFILENAMEWITHPATH"
                        If processedFileName = "" Then GoTo SpecialFlagEndOfLoop
                        replacementResult = processedFileName
                    Case ""
                        GoTo SpecialFlagEndOfLoop
                    Case Else
                        'Other general exif tag within original image
                        Dim theFormatting As String = ""
                        If theMatch.Groups.Item("formatting").Success = True Then
                            Dim groupFormatting As Group = theMatch.Groups.Item("formatting")
                            theFormatting = groupFormatting.Value
                        End If
                        ' For ASCII the format must be digits only and within 0 to 255: $(ASCII,
                        ' "65") inserts A, while "300", "6x" or a missing format inserts nothing.
                        If theExifResult = "ASCII" Then
                            theFormatting = theFormatting.Trim()
                            Dim theFormattingIsNumeric As Boolean = True
                            If theFormatting.Length > 0 Then
                                For Each theCharacter As Char In theFormatting
                                    If Char.IsDigit(theCharacter) = False Then
                                        theFormattingIsNumeric = False : Exit For
                                    End If
                                Next
                            Else
                                theFormattingIsNumeric = False
                            End If
                            If theFormattingIsNumeric = True Then
                                Dim theFormattingAsNumber As Integer = CInt(theFormatting)
                                If theFormattingAsNumber >= 0 And theFormattingAsNumber <= 255 Then
                                    replacementResult = Chr(theFormattingAsNumber)
                                End If
                            End If
                        Else
                            'Any other tags
                            If Me._processImageHasPropertyItems = True Then
                                ' Reached only for images whose native load found property items;
                                ' after a FreeImage load, tag placeholders are removed. The quoted
                                ' format is passed to ExifInformation.GetValueTag as it stands.
                                Dim theExifTag As ExifTag = allExifTags.GetExifTagByTagFieldName(theExifResult)
                                If theExifTag Is Nothing = False Then
                                    replacementResult = ExifInformation.GetValueTag(theExifTag, Me._processImagePropertyItemIdList, _
                                                                                Me._processImagePropertyItems, theFormatting)
                                End If
                            End If
                        End If
                End Select
SpecialFlagEndOfLoop:
                'Perform replacement in original string
                Dim replacementGroup As Group = theMatch.Groups.Item("specialflag")
                ' String.Replace swaps every occurrence of this exact placeholder at once, so a
                ' later identical match finds nothing left to replace.
                newText = newText.Replace(replacementGroup.Value, replacementResult)
            Next
        End If
        Return newText
    End Function
#End Region

#Region "Dispose Methods"
    ''' <summary>
    ''' Set after the first Dispose call, so later calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean = False 'To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Releases the working image, then forces a full garbage collection and waits for pending
        ' finalizers before returning. Each disposal, including that of the temporary processors
        ' in the overlay and underlay methods, therefore blocks for a complete collection.
        If Not Me.disposedValue Then
            If disposing Then
                If _processImage Is Nothing = False Then
                    _processImage.Dispose()
                    _processImage = Nothing
                End If
                System.GC.Collect(GC.MaxGeneration, GCCollectionMode.Optimized)
                System.GC.WaitForPendingFinalizers()
                System.GC.Collect()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Entry point for IDisposable. SuppressFinalize tells the runtime not to run a finalizer for
    ''' this instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
