Imports RennoRix
Imports RennoRix.Scripting

' Scripts in the language the program's export writes, run by RennoRix's ScriptProcessor on images the tests make.
Public Class ScriptTests

    ''' <summary>
    ''' Each image is a 60x40 red PNG with a 10x5 green block in its top-left corner, so a flip or
    ''' rotation moves that block and the pixel comparison can tell results apart. The returned
    ''' paths follow the order of names.
    ''' </summary>
    Private Shared Function MakeImages(folder As String, ParamArray names As String()) As List(Of String)
        Directory.CreateDirectory(folder)
        Dim files As New List(Of String)
        For Each name As String In names
            Using image As New Bitmap(60, 40)
                Using g As Graphics = Graphics.FromImage(image)
                    g.Clear(Color.Red)
                    g.FillRectangle(Brushes.Green, 0, 0, 10, 5)
                End Using
                image.Save(Path.Combine(folder, name), Imaging.ImageFormat.Png)
            End Using
            files.Add(Path.Combine(folder, name))
        Next
        Return files
    End Function

    Private Shared Function Script(ParamArray steps As String()) As String()
        Dim lines As New List(Of String) From {"' Set general image processing settings", "ProcessingInterpolationMode ", "ProcessingSmoothingMode HighQuality",
            "ProcessingTextRenderHint AntiAlias", "' Create fonts", "CreateFont ""myTextFont"", ""Arial"", Bold, False , False , 9", "' Create fills",
            "CreateFillSolid ""myBorderOneFill"", Argb(255, 0, 0, 255)", "CreateFillSolid ""myTextFill"", Argb(255, 255, 255, 0)", "' Processing functions"}
        lines.AddRange(steps)
        Return lines.ToArray()
    End Function

    <Fact>
    Public Sub RunsTheStepsOnEachImageAsTheGoButtonDoes()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim images = MakeImages(folder, "a.png", "b.png")
        Dim processor As New ScriptProcessor
        ' The text holds quotes, a comma and the $(ORIGINALFILENAMENOEXT) placeholder, and it is
        ' spliced into the script without doubling its inner quotes. Its pixels match the direct
        ' call below only if the script keeps this argument whole. The direct call is also handed
        ' the output path out/a.png.
        Const text As String = "A ""q"", $(ORIGINALFILENAMENOEXT)"
        ' The fills mirror the direct call: Argb(255, 0, 0, 255) is blue and Argb(255, 255, 255,
        ' 0) is yellow. Bold with size 9 is the bold Arial font, and Dpi is dots per inch.
        Assert.True(processor.Parse(Script("AddBorder ""myBorderOneFill"", 1, 2, 3, 4", "Flip Horizontal", "Rotate NinetyDegrees",
            "AddTextWithRotation """ & text & """, ""myTextFont"", ""myTextFill"", 0, 2, 2, Left, 0", "SetResolution 150, Dpi", "SaveToSubFolder ""out"", png")))
        ' Results is joined into the failure message, so the processor's report shows in the test
        ' output.
        Assert.True(processor.Process(images), String.Join(" ", processor.Results))

        ' The same steps as the Go button (MeterForm) calls them.
        Dim expectedPath As String = Path.Combine(folder, "expected.png")
        ' Only the first image is redone by hand, and its result goes to expected.png beside the
        ' sources rather than into out.
        Using go As New ImageProcessor
            go.Load(images(0))
            go.AddBorder(New Fill With {.ColorOne = Color.Blue}, 1, 2, 3, 4)
            go.FlipRotate(ImageProcessor.Flip.Horizontal, ImageProcessor.Rotation.NinetyDegrees)
            go.AddText(text, New TextFont With {.FontName = "Arial", .FontStyleRegular = False, .FontStyleBold = True, .FontSize = 9},
                       New Fill With {.ColorOne = Color.Yellow}, ImageProcessor.Orientation.Horizontal, New Point(2, 2), 0, ImageProcessor.Alignment.Left, 0, Path.Combine(folder, "out", "a.png"))
            go.SetResolution(150, ImageProcessor.ResolutionMeasurement.DotsPerInch)
            go.Save(expectedPath, SupportedImageFormat.SupportedImageFileFormat.Png)
        End Using
        Using result As New Bitmap(Path.Combine(folder, "out", "a.png")), expected As New Bitmap(expectedPath)
            Assert.Equal(Imaging.ImageFormat.Png.Guid, result.RawFormat.Guid)
            ' The border adds 3 and 4 to the width and 1 and 2 to the height, giving 67x43. The
            ' 90-degree turn then swaps the sides to 43x67.
            Assert.Equal(New Size(43, 67), result.Size)
            ' Every pixel must match, so any difference in border, flip, rotation or text drawing
            ' fails the test.
            For x As Integer = 0 To result.Width - 1
                For y As Integer = 0 To result.Height - 1
                    Assert.Equal(expected.GetPixel(x, y), result.GetPixel(x, y))
                Next
            Next
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "out", "b.png")))
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SavesJpegUnderTheFolderWithTheSourceFoldersBelowIt()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim images = MakeImages(Path.Combine(folder, "in"), "c.png")
        Dim destination As String = Path.Combine(folder, "dest")
        Dim processor As New ScriptProcessor
        ' Resizing the 60x40 image by 50 percent gives the 30x20 checked below.
        Assert.True(processor.Parse(Script("ResizePercentage 50", "SetResolutionToOriginal", "SaveToFolderJpeg """ & destination & """, 80, False, True")))
        Assert.True(processor.Process(images))

        ' The output keeps the source folder below the destination with its root cut off. For
        ' example, a source folder /tmp/abc/in becomes dest/tmp/abc/in/c.jpg.
        Dim sourceFolder As String = Path.GetDirectoryName(images(0))
        Using result As New Bitmap(Path.Combine(destination, sourceFolder.Substring(Path.GetPathRoot(sourceFolder).Length), "c.jpg"))
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, result.RawFormat.Guid)
            Assert.Equal(New Size(30, 20), result.Size)
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Theory>
    <InlineData("Blur 3", "unknown command")>
    <InlineData("Resize 10", "takes 2 argument")>
    <InlineData("Resize 0, 10", "width ""0""")>
    <InlineData("AddBorder ""noFill"", 1, 1, 1, 1", "fill ""noFill""")>
    <InlineData("CreateFillSolid ""f"", Argb(256, 0, 0, 0)", "colour")>
    <InlineData("SaveToFolder ""out"", xyz, False", "image format")>
    Public Sub ReportsABadLineWithItsNumberAndProcessesNothing(badLine As String, fault As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim images = MakeImages(folder, "d.png")
        Dim lines As String() = Script("Rotate OneEightyDegrees", badLine, "SaveToSubFolder ""out"", png")
        Dim processor As New ScriptProcessor

        Assert.False(processor.Parse(lines))
        Assert.Single(processor.Faults)
        Assert.StartsWith("Line " & (Array.IndexOf(lines, badLine) + 1) & ":", processor.Faults(0))
        Assert.Contains(fault, processor.Faults(0))
        ' Process returns False and creates no out folder, even though the steps around the bad
        ' line are valid.
        Assert.False(processor.Process(images))
        Assert.False(Directory.Exists(Path.Combine(folder, "out")))
        Directory.Delete(folder, True)
    End Sub

End Class
