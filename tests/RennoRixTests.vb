Imports RennoRix
Imports Fmt = RennoRix.SupportedImageFormat.SupportedImageFileFormat

' The image library: every job through ImageProcessor on pictures made here.
Public Class RennoRixTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in the folder name gives each test instance its own folder.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "RennoRixTests" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tests switch FreeImage on through Configuration and leave it on, so it is set back here,
        ' where xUnit disposes each test's instance, before the folder is deleted.
        Configuration.UsingFreeImageLibrary = False
        Directory.Delete(_folder, True)
    End Sub

    ' A picture saved as a file: red left half, blue right half, unless a painter is given.
    Private Function MakeFile(name As String, Optional width As Integer = 60, Optional height As Integer = 40,
                              Optional paint As Action(Of Graphics) = Nothing) As String
        Dim file As String = Path.Combine(_folder, name)
        Using picture As New Bitmap(width, height), g As Graphics = Graphics.FromImage(picture)
            g.Clear(Color.Blue)
            ' Integer division puts the edge at width \ 2: for the default 60 wide, columns 0 to
            ' 29 are red and 30 to 59 blue; a given painter then draws over this.
            g.FillRectangle(Brushes.Red, 0, 0, width \ 2, height)
            If paint IsNot Nothing Then paint(g)
            ' Only a name ending in .jpg is saved as JPEG; every other name is saved as PNG
            ' whatever its extension.
            picture.Save(file, If(name.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Png))
        End Using
        Return file
    End Function

    Private Shared Function Open(file As String) As ImageProcessor
        Dim processor As New ImageProcessor()
        ' Load throws ImageProcessorException for a missing file, as
        ' MissingFileAndZeroSizeAreRefused checks.
        processor.Load(file)
        Return processor
    End Function

    Private Shared Function Pixel(processor As ImageProcessor, x As Integer, y As Integer) As Color
        Return DirectCast(processor.ProcessImage, Bitmap).GetPixel(x, y)
    End Function

    Private Shared Sub AssertColour(expected As Color, actual As Color)
        ' Each channel may differ by less than 40, allowing for JPEG loss and blended edges; alpha
        ' is not compared.
        Assert.True(Math.Abs(CInt(expected.R) - actual.R) < 40 And Math.Abs(CInt(expected.G) - actual.G) < 40 And Math.Abs(CInt(expected.B) - actual.B) < 40,
                    $"expected {expected}, got {actual}")
    End Sub

    ' Dark pixels' bounding box (text drawn in black on white).
    Private Shared Function DarkArea(processor As ImageProcessor) As Rectangle
        ' With no dark pixel the bounds stay at Integer.MaxValue and -1, so FromLTRB gives a width
        ' of -1 - 2147483647, a negative number that the EXIF test reads as nothing drawn; Right
        ' and Bottom are the last dark column and row themselves.
        Dim left = Integer.MaxValue, top = Integer.MaxValue, right = -1, bottom = -1
        For y = 0 To processor.ProcessImage.Height - 1
            For x = 0 To processor.ProcessImage.Width - 1
                ' Used only on white pictures, where a red channel under 128 marks the black text.
                If Pixel(processor, x, y).R < 128 Then
                    left = Math.Min(left, x) : top = Math.Min(top, y) : right = Math.Max(right, x) : bottom = Math.Max(bottom, y)
                End If
            Next
        Next
        Return Rectangle.FromLTRB(left, top, right, bottom)
    End Function

    <Theory>
    <InlineData("picture.png")>
    <InlineData("picture.jpg")>
    Public Sub LoadsPngAndJpeg(name As String)
        Using processor = Open(MakeFile(name))
            ' The default 60 by 40 picture: (5, 5) lies in the red half and (55, 35) in the blue.
            Assert.Equal(New Size(60, 40), processor.ProcessImage.Size)
            AssertColour(Color.Red, Pixel(processor, 5, 5))
            AssertColour(Color.Blue, Pixel(processor, 55, 35))
        End Using
    End Sub

    ' EXIF of a loaded JPEG is kept: text flags expand from it, and saving with metadata works.
    <Fact>
    Public Sub JpegExifIsKeptForTextFlags()
        ' The painter clears the whole 200 by 60 picture to white, so only text will be dark.
        Dim plain As String = MakeFile("plain.jpg", 200, 60, Sub(g) g.Clear(Color.White))
        ' The Make value is ASCII with its terminating zero, which the byte count written for it
        ' includes.
        Dim make As Byte() = Text.Encoding.ASCII.GetBytes("TestCam" & ChrW(0))
        Dim tiff As New MemoryStream()
        Dim w As New BinaryWriter(tiff)
        ' Little-endian TIFF header, IFD0 with Make (ASCII) and XResolution (RATIONAL 300/1).
        w.Write(New Byte() {&H49, &H49, &H2A, 0}) : w.Write(8) : w.Write(CShort(2))
        w.Write(CShort(&H10F)) : w.Write(CShort(2)) : w.Write(make.Length) : w.Write(38)
        w.Write(CShort(&H11A)) : w.Write(CShort(5)) : w.Write(1) : w.Write(46)
        w.Write(0) : w.Write(make) : w.Write(300) : w.Write(1)
        Dim jpeg As Byte() = IO.File.ReadAllBytes(plain)
        ' The new file starts with its own SOI and APP1 markers; the length counts the TIFF block
        ' plus the 6 bytes of "Exif" and two zeros and its own 2 bytes, and only the low byte is
        ' set, so the block must stay under 256 bytes.
        Dim exifJpeg As New List(Of Byte) From {&HFF, &HD8, &HFF, &HE1, 0, CByte(tiff.Length + 8)}
        exifJpeg.AddRange(Text.Encoding.ASCII.GetBytes("Exif" & ChrW(0) & ChrW(0)))
        exifJpeg.AddRange(tiff.ToArray())
        ' The original file's first 2 bytes, its SOI marker, are dropped because one was already
        ' written above.
        exifJpeg.AddRange(jpeg.Skip(2))
        Dim file As String = Path.Combine(_folder, "exif.jpg")
        IO.File.WriteAllBytes(file, exifJpeg.ToArray())

        Dim font As New TextFont()
        Using fromFlags = Open(file), literal = Open(file)
            fromFlags.AddText("$(Make) $(XResolution)", font, New Fill(), ImageProcessor.Orientation.Horizontal, New Point(2, 2))
            literal.AddText("TestCam 300", font, New Fill(), ImageProcessor.Orientation.Horizontal, New Point(2, 2))
            ' The literal text must really draw something, or the equal areas below would prove
            ' nothing.
            Assert.True(DarkArea(literal).Width > 20)
            ' The same dark box for both means $(Make) and $(XResolution) expanded to TestCam and
            ' 300 from the EXIF written above.
            Assert.Equal(DarkArea(literal), DarkArea(fromFlags))
            fromFlags.SaveJpeg(Path.Combine(_folder, "out.jpg"), 90, True)
            ' A picture that only FreeImage loads, next on the same processor, has no EXIF: no text is drawn.
            Configuration.UsingFreeImageLibrary = True
            ' A white Targa is written with FreeImage on, then loaded into the processor that held
            ' the EXIF JPEG, so any EXIF left over from that file would be drawn as text.
            Using white = Open(plain) : white.Save(Path.Combine(_folder, "next.tga"), Fmt.Targa) : End Using
            fromFlags.Load(Path.Combine(_folder, "next.tga"))
            fromFlags.AddText("$(Make)", font, New Fill(), ImageProcessor.Orientation.Horizontal, New Point(2, 2))
            ' A negative width is DarkArea's result when there is no dark pixel at all.
            Assert.True(DarkArea(fromFlags).Width < 0)
        End Using
    End Sub

    <Theory>
    <InlineData("Resize", 30, 10)>
    <InlineData("Percentage", 30, 20)>
    <InlineData("ScaleToHeight", 30, 20)>
    <InlineData("ScaleToWidth", 120, 80)>
    <InlineData("MaximumSize", 120, 80)>
    <InlineData("WithinDimensions", 30, 20)>
    <InlineData("LargestDimension", 90, 60)>
    <InlineData("WithinDimensionsAddBackground", 100, 100)>
    Public Sub EachResizeMethodGivesItsSize(method As String, width As Integer, height As Integer)
        ' Each case starts from 60 by 40 (3:2): 50 percent gives 30 by 20, height 20 gives width
        ' 30, width 120 gives height 80, largest side 90 gives 90 by 60; fitting 120 by 120
        ' enlarges to 120 by 80, fitting 30 by 30 shrinks to 30 by 20, and Resize takes the size
        ' exactly.
        Using processor = Open(MakeFile("resize.png"))
            Select Case method
                Case "Resize" : processor.Resize(New Size(30, 10))
                Case "Percentage" : processor.ResizePercentage(50)
                Case "ScaleToHeight" : processor.ResizeScaleToHeight(20)
                Case "ScaleToWidth" : processor.ResizeScaleToWidth(120)
                Case "MaximumSize" : processor.ResizeMaximumSize(New Size(120, 120))
                Case "WithinDimensions" : processor.ResizeWithinDimensions(New Size(30, 30))
                Case "LargestDimension" : processor.ResizeScaleByLargestDimension(90)
                Case "WithinDimensionsAddBackground"
                    ' Fitting 3:2 into 100 by 100 leaves bands of the lime fill, so (1, 1) is
                    ' background while (25, 50), at mid-height in the left half, is the red
                    ' picture.
                    processor.ResizeWithinDimensionsAddBackground(New Size(100, 100), New Fill With {.ColorOne = Color.Lime})
                    AssertColour(Color.Lime, Pixel(processor, 1, 1))
                    AssertColour(Color.Red, Pixel(processor, 25, 50))
            End Select
            Assert.Equal(New Size(width, height), processor.ProcessImage.Size)
        End Using
    End Sub

    <Fact>
    Public Sub CropKeepsTheChosenArea()
        Using processor = Open(MakeFile("crop.png"))
            ' The area x 30 to 59, y 10 to 29 lies wholly in the blue half.
            processor.Crop(New Rectangle(30, 10, 30, 20))
            Assert.Equal(New Size(30, 20), processor.ProcessImage.Size)
            AssertColour(Color.Blue, Pixel(processor, 1, 1))
        End Using
    End Sub

    ' Red left half, blue top right, lime bottom right: the two corners tell every turn and flip.
    <Theory>
    <InlineData(ImageProcessor.Flip.Horizontal, ImageProcessor.Rotation.None, 60, "Blue", "Red")>
    <InlineData(ImageProcessor.Flip.Horizontal, ImageProcessor.Rotation.OneEightyDegrees, 60, "Red", "Blue")>
    <InlineData(ImageProcessor.Flip.None, ImageProcessor.Rotation.NinetyDegrees, 40, "Red", "Blue")>
    <InlineData(ImageProcessor.Flip.Vertical, ImageProcessor.Rotation.NinetyDegrees, 40, "Lime", "Red")>
    Public Sub FlipAndRotateTurnThePicture(flip As ImageProcessor.Flip, rotation As ImageProcessor.Rotation, width As Integer,
                                           topLeft As String, bottomRight As String)
        ' Before turning, the corners are red top-left and bottom-left, blue top-right and lime
        ' bottom-right; the expected colours show the turn made before the flip: NinetyDegrees
        ' puts lime bottom-left and blue bottom-right, and Vertical then moves lime to top-left
        ' and red to bottom-right.
        Using processor = Open(MakeFile("turn.png", paint:=Sub(g) g.FillRectangle(Brushes.Lime, 30, 20, 30, 20)))
            processor.FlipRotate(flip, rotation)
            ' Quarter turns swap the sides, so 60 by 40 becomes 40 wide; flips and half turns keep
            ' 60.
            Assert.Equal(width, processor.ProcessImage.Width)
            ' Corners are sampled 2 pixels in from each edge, clear of any edge blending.
            AssertColour(Color.FromName(topLeft), Pixel(processor, 2, 2))
            AssertColour(Color.FromName(bottomRight), Pixel(processor, width - 3, processor.ProcessImage.Height - 3))
        End Using
    End Sub

    <Theory>
    <InlineData(Fill.FillStyle.Solid)>
    <InlineData(Fill.FillStyle.Hatched)>
    <InlineData(Fill.FillStyle.LinearGradient)>
    <InlineData(Fill.FillStyle.RadialGradient)>
    Public Sub BorderIsPaintedWithEachFill(style As Fill.FillStyle)
        Using processor = Open(MakeFile("border.png"))
            ' 10 pixels on each side grows 60 by 40 to 80 by 60.
            processor.AddBorder(New Fill With {.Style = style, .ColorOne = Color.Lime, .ColorTwo = Color.Yellow}, 10, 10, 10, 10)
            Assert.Equal(New Size(80, 60), processor.ProcessImage.Size)
            ' Two corners and a point on the top band; lime and yellow both have full green and no
            ' blue, so whatever mix a fill style paints passes the check.
            For Each corner In {New Point(0, 0), New Point(79, 59), New Point(40, 2)}
                Dim c As Color = Pixel(processor, corner.X, corner.Y)
                Assert.True(c.A = 255 And c.B < 60 And c.G > 150, $"border at {corner} is {c}")
            Next
            ' (12, 12) is picture pixel (2, 2), shifted by the 10-pixel border, in the red half.
            AssertColour(Color.Red, Pixel(processor, 12, 12))
        End Using
    End Sub

    ' Text sits with its box's top-left at the point, or against the named edge, at any angle.
    <Theory>
    <InlineData(False, 0)>
    <InlineData(False, 30)>
    <InlineData(True, 45)>
    <InlineData(True, 90)>
    Public Sub TextIsPlacedAtPointOrPosition(byPosition As Boolean, angle As Integer)
        ' A white 200 by 200 picture, so DarkArea finds only the text.
        Using processor = Open(MakeFile("text.png", 200, 200, Sub(g) g.Clear(Color.White)))
            Dim font As New TextFont With {.FontSize = 20, .FontStyleBold = True}
            If byPosition Then
                processor.AddTextByPosition("Text", font, New Fill(), ImageProcessor.Orientation.FreeAngle, ImageProcessor.Position.BottomRight, 6, 8, angle)
            Else
                processor.AddText("Text", font, New Fill(), ImageProcessor.Orientation.FreeAngle, New Point(20, 30), angle)
            End If
            Dim area As Rectangle = DarkArea(processor)
            Assert.True(area.Width > 10 And area.Height > 10, $"text area {area}")
            If byPosition Then
                ' BottomRight with offsets 6 and 8 puts the last dark column near 199 - 6 = 193
                ' and the last dark row near 199 - 8 = 191, each within 2.
                Assert.InRange(area.Right, 191, 195)
                Assert.InRange(area.Bottom, 189, 193)
            Else
                ' At (20, 30) the first dark column and row must lie within 2 of the point, at
                ' either angle.
                Assert.InRange(area.Left, 18, 22)
                Assert.InRange(area.Top, 28, 32)
            End If
        End Using
    End Sub

    ' White in the top image is see-through: overlay puts a stamp on the picture, underlay puts
    ' the picture (as the stamp) onto the loaded file.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub OverlayAndUnderlayWithATransparentColour(underlay As Boolean)
        Dim picture As String = MakeFile("picture.png")
        ' The stamp is white with a lime square from 5 to 14 both ways.
        Dim stamp As String = MakeFile("stamp.png", 20, 20, Sub(g)
                                                                g.Clear(Color.White)
                                                                g.FillRectangle(Brushes.Lime, 5, 5, 10, 10)
                                                            End Sub)
        Dim processor As ImageProcessor
        If underlay Then
            processor = Open(stamp)
            ' Here the loaded stamp stays on top and the picture goes under it, centred: 20 by 20
            ' in 60 by 40 lands at (20, 10), the same place the overlay case uses, and the result
            ' has the picture's size.
            processor.UnderlayImageByPosition(picture, ImageProcessor.ImageOverlayTransparency.AreasMatchingColor, Color.White,
                                              ImageProcessor.Position.MiddleMiddle, 0, 0)
        Else
            processor = Open(picture)
            ' The stamp covers x 20 to 39 and y 10 to 29, with lime at x 25 to 34 and y 15 to 24.
            processor.OverlayImage(stamp, ImageProcessor.ImageOverlayTransparency.AreasMatchingColor, Color.White, New Point(20, 10))
        End If
        Using processor
            Assert.Equal(New Size(60, 40), processor.ProcessImage.Size)
            ' (30, 20) is in the lime square; (21, 11) and (38, 28) are in the stamp's white,
            ' which shows the picture's red and blue halves beneath.
            AssertColour(Color.Lime, Pixel(processor, 30, 20))
            AssertColour(Color.Red, Pixel(processor, 21, 11))
            AssertColour(Color.Blue, Pixel(processor, 38, 28))
        End Using
    End Sub

    <Fact>
    Public Sub SetsResolutionAndRestoresTheOriginal()
        Dim file As String = MakeFile("dpi.png")
        ' The loaded file's own resolution, for comparison after restoring.
        Dim original As Single = New Bitmap(file).HorizontalResolution
        Using processor = Open(file)
            processor.SetResolution(300)
            Assert.Equal(300.0F, processor.ProcessImage.HorizontalResolution)
            ' 100 dots per centimetre is 254 dots per inch (100 × 2.54), checked to 2 decimal
            ' places.
            processor.SetResolution(100, ImageProcessor.ResolutionMeasurement.DotsPerCentimeter)
            Assert.Equal(254.0, CDbl(processor.ProcessImage.VerticalResolution), 2)
            processor.SetResolutionToOriginal()
            Assert.Equal(original, processor.ProcessImage.HorizontalResolution)
        End Using
    End Sub

    <Fact>
    Public Sub SavesJpegAtAQualityAndAtATargetSize()
        ' A fixed seed gives the same 3000 random squares each run; the noise keeps JPEG sizes far
        ' apart across qualities.
        Dim random As New Random(7)
        Dim file As String = MakeFile("noise.png", 300, 200, Sub(g)
                                                                  For i = 1 To 3000
                                                                      g.FillRectangle(New SolidBrush(Color.FromArgb(random.Next())), random.Next(300), random.Next(200), 4, 4)
                                                                  Next
                                                              End Sub)
        Using processor = Open(file)
            Dim best As String = Path.Combine(_folder, "best.jpg"), low As String = Path.Combine(_folder, "low.jpg"), target As String = Path.Combine(_folder, "target.jpg")
            processor.SaveJpeg(best, 100, False)
            processor.SaveJpeg(low, 10, False)
            Assert.True(New FileInfo(low).Length < New FileInfo(best).Length / 2)
            Using saved = Open(low)
                Assert.Equal(New Size(300, 200), saved.ProcessImage.Size)
            End Using
            ' The target is a third of the quality-100 size, in kilobytes.
            Dim targetKiloBytes As Integer = CInt(New FileInfo(best).Length / 1024 / 3)
            processor.SaveJpegWithTargetSize(target, targetKiloBytes, False)
            Dim size As Long = New FileInfo(target).Length
            ' The result lies between the quality-10 size and the target plus half a kilobyte,
            ' which allows for rounding to whole kilobytes.
            Assert.InRange(size, New FileInfo(low).Length, CLng((targetKiloBytes + 0.5) * 1024))
            ' It is the highest quality that fits: one more is over the target.
            Dim probe As String = Path.Combine(_folder, "probe.jpg"), chosen As Integer = 0
            ' Each quality is saved in turn; the one whose bytes equal the target file is the
            ' quality that was chosen.
            For quality = 1 To 100
                processor.SaveJpeg(probe, quality, False)
                If IO.File.ReadAllBytes(probe).SequenceEqual(IO.File.ReadAllBytes(target)) Then chosen = quality
            Next
            processor.SaveJpeg(probe, chosen + 1, False)
            ' One step higher must round, through Convert.ToInt32, to more kilobytes than the
            ' target.
            Assert.True(Convert.ToInt32(New FileInfo(probe).Length / 1024) > targetKiloBytes)
        End Using
        ' A turned JPEG saved at quality 100 onto itself is written.
        Dim turned As String = MakeFile("turned.jpg")
        Using processor = Open(turned)
            processor.FlipRotate(ImageProcessor.Flip.None, ImageProcessor.Rotation.NinetyDegrees)
            ' The file is overwritten from the processor that loaded it; read back, the 60 by 40
            ' picture is turned to 40 by 60.
            processor.SaveJpeg(turned, 100, False)
        End Using
        Using saved = Open(turned)
            Assert.Equal(New Size(40, 60), saved.ProcessImage.Size)
        End Using
    End Sub

    ' With FreeImage on, a loaded TIFF is written again through FreeImage, where LZW shrinks the file.
    ' (Mono's libgdiplus ignores the compression parameter, so natively both come out the same.)
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SavesTiffWithAndWithoutLzw(useFreeImage As Boolean)
        Dim tiff As String = Path.Combine(_folder, "in.tif")
        Using processor = Open(MakeFile("in.png", 200, 100))
            ' The TIFF is made natively, before the setting below decides how it is loaded and
            ' saved.
            processor.SaveTiff(tiff, False)
        End Using
        Configuration.UsingFreeImageLibrary = useFreeImage
        Using processor = Open(tiff)
            Dim plain As String = Path.Combine(_folder, "plain.tif"), lzw As String = Path.Combine(_folder, "lzw.tif")
            processor.SaveTiff(plain, False)
            processor.SaveTiff(lzw, True)
            ' Large areas of one colour shrink well under LZW, so with FreeImage the LZW file is
            ' under a quarter of the plain one; natively no size is asserted.
            If useFreeImage Then Assert.True(New FileInfo(lzw).Length < New FileInfo(plain).Length / 4)
            For Each file In {plain, lzw}
                Using saved = Open(file)
                    ' (150, 50) is in the blue right half of the 200 by 100 picture, however it
                    ' was saved.
                    AssertColour(Color.Blue, Pixel(saved, 150, 50))
                End Using
            Next
        End Using
    End Sub

    <Theory>
    <InlineData(Fmt.Png, ".png")>
    <InlineData(Fmt.Bmp, ".bmp")>
    <InlineData(Fmt.Gif, ".gif")>
    <InlineData(Fmt.Ico, ".ico")>
    Public Sub SavesNativeFormats(format As Fmt, extension As String)
        Dim file As String = Path.Combine(_folder, "saved" & extension)
        ' A 32 by 32 picture, red to column 15 and blue from 16, so (5, 5) and (27, 27) sample
        ' each half.
        Using processor = Open(MakeFile("source.png", 32, 32))
            processor.Save(file, format)
        End Using
        Using saved = Open(file)
            ' The format detected on loading must be the one asked for, not the source's PNG.
            Assert.Equal(format, saved.ProcessImageFile.Format.Format)
            Assert.Equal(New Size(32, 32), saved.ProcessImage.Size)
            AssertColour(Color.Red, Pixel(saved, 5, 5))
            AssertColour(Color.Blue, Pixel(saved, 27, 27))
        End Using
    End Sub

    ' FreeImage formats: refused while FreeImage is off, saved and loaded again when it is on.
    ' A red and white picture; PBM keeps only black and white (1 is black, in ASCII and raw alike).
    <Theory>
    <InlineData(Fmt.Targa, ".tga", "", "Red")>
    <InlineData(Fmt.Ppm, ".ppm", "P3", "Red")>
    <InlineData(Fmt.PpmRaw, ".ppm", "P6", "Red")>
    <InlineData(Fmt.Pbm, ".pbm", "P1" & vbLf & "60 40" & vbLf & "1 ", "Black")>
    <InlineData(Fmt.PbmRaw, ".pbm", "P4", "Black")>
    Public Sub SavesAndLoadsFreeImageFormats(format As Fmt, extension As String, magic As String, left As String)
        Dim file As String = Path.Combine(_folder, "saved" & extension)
        ' White over the right half leaves a red left half and a white right half.
        Using processor = Open(MakeFile("source.png", paint:=Sub(g) g.FillRectangle(Brushes.White, 30, 0, 30, 40)))
            ' With FreeImage off these formats are refused with an exception; once it is switched
            ' on, the same processor saves them.
            Assert.Throws(Of ImageProcessorException)(Sub() processor.Save(file, format))
            Configuration.UsingFreeImageLibrary = True
            processor.Save(file, format)
        End Using
        ' The file must start with the format's header; for ASCII PBM the first pixel, red, is
        ' written as 1, black.
        Assert.StartsWith(magic, IO.File.ReadAllText(file))
        Using saved = Open(file)
            Assert.Equal(New Size(60, 40), saved.ProcessImage.Size)
            AssertColour(Color.FromName(left), Pixel(saved, 5, 5))
            AssertColour(Color.White, Pixel(saved, 55, 35))
        End Using
    End Sub

    <Fact>
    Public Sub MissingFileAndZeroSizeAreRefused()
        Assert.Throws(Of ImageProcessorException)(Sub() Open(Path.Combine(_folder, "missing.png")))
        Using processor = Open(MakeFile("zero.png"))
            ' A zero width is refused with an exception rather than giving an empty picture.
            Assert.Throws(Of ImageProcessorException)(Sub() processor.Resize(New Size(0, 10)))
        End Using
    End Sub

    ' Profiles store a position among saveable extensions; the default 4 must stay JPEG (*.jpg).
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SaveableExtensionFourIsJpeg(useFreeImage As Boolean)
        Configuration.UsingFreeImageLibrary = useFreeImage
        ' Saveable formats are flattened to one entry per extension in listing order, which is the
        ' position a profile stores.
        Dim saveable = SupportedImageFormat.GetImageFormats().Where(Function(f) f.CanSave).
                       SelectMany(Function(f) f.ValidExtensions.Select(Function(e) Tuple.Create(f.Format, e))).ToList()
        ' Position 4 must be JPEG with .jpg whether FreeImage is on or off, so formats FreeImage
        ' adds can only come after it.
        Assert.Equal(Tuple.Create(Fmt.Jpeg, ".jpg"), saveable(4))
        ' Targa is listed only when FreeImage is on.
        Assert.Equal(useFreeImage, saveable.Any(Function(s) s.Item1 = Fmt.Targa))
    End Sub
End Class
