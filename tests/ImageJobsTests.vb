Imports System.Windows.Forms
Imports MirDotNet
Imports MirDotNet.ProfileSettings
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

' 003_MirDotNet: the image jobs as the main window runs them: the panels (and the fill, colour and
' font dialogs they open) fill a profile, which MeterForm / ImageProcessorHelper apply to images.
Public Class ImageJobsTests
    Implements IDisposable

    ''' <summary>
    ''' Every test gets a fresh instance and so its own folder, unique by a new GUID. Images, the
    ''' "small" output folder and any other output stay apart from other runs.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "mirjobs" & Guid.NewGuid().ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete is recursive because processing writes a sub-folder under the images. It is
        ' skipped when the test never created an image.
        If Directory.Exists(_dir) Then Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' Creates the folder on first use and writes a w by h image of one colour. A name ending in
    ''' ".jpg" is saved as JPEG and any other name as PNG.
    ''' </summary>
    Private Function MakeImage(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As String
        Directory.CreateDirectory(_dir)
        Dim file As String = Path.Combine(_dir, name)
        Using b As New Bitmap(w, h), g As Graphics = Graphics.FromImage(b)
            g.Clear(c)
            b.Save(file, If(name.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Png))
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Adds one ticked option for each step passed, with its position in the argument list (Crop 0,
    ''' Resize 1, and so on). Steps that are not passed are never added to the profile, so they are
    ''' not applied.
    ''' </summary>
    Private Shared Sub Tick(ByVal p As Profile, ByVal ParamArray steps() As ProcessingOption.OptionType)
        For i As Integer = 0 To steps.Length - 1
            p.Processing.ProcessingOptions.Add(New ProcessingOption(steps(i).ToString(), steps(i), i, True))
        Next
    End Sub

    ' A step answers the modal dialog of type T when it is the top one.
    Private Shared Function Reply(Of T As Form)(ByVal act As Action(Of T)) As Func(Of Form, Boolean)
        ' Answer tries this predicate against the top modal form, and any other form type leaves
        ' the step waiting. The action is posted with BeginInvoke so the tick returns True and the
        ' step is dequeued first. Run inline, an action that opens a nested dialog (the fill
        ' dialog's colour button) would block the tick, and later ticks would find this step still
        ' at the head and run it again.
        Return Function(f As Form)
                   If TypeOf f IsNot T Then Return False
                   f.BeginInvoke(Sub() act(DirectCast(f, T)))
                   Return True
               End Function
    End Function

    ' Runs open (which shows modal dialogs) while a timer answers them, in order, as a user would.
    Private Shared Sub Answer(ByVal open As Action, ByVal ParamArray steps() As Func(Of Form, Boolean))
        ' Steps are used strictly in order, and the head step waits until its own dialog is on
        ' top.
        Dim queue As New Queue(Of Func(Of Form, Boolean))(steps)
        Using t As New Timer With {.Interval = 150}
            AddHandler t.Tick, Sub()
                                   ' The last modal form in OpenForms is the most recently opened
                                   ' one, which is the innermost dialog when dialogs nest.
                                   Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If queue.Count > 0 AndAlso top IsNot Nothing AndAlso queue.Peek()(top) Then queue.Dequeue()
                               End Sub
            t.Start()
            ' open blocks in the dialog's modal loop. The timer still ticks there because it runs
            ' on the same message loop.
            open()
        End Using
        ' A dialog that never appeared leaves its step in the queue, and the test fails here.
        Assert.Empty(queue)
    End Sub

    Private Shared Function PickColour(ByVal c As Color) As Func(Of Form, Boolean)
        Return Reply(Of ColourPickerForm)(Sub(f)
                                             ' The button is taken as the picker's control at
                                             ' index 7 and cast to RadButton. A change in the
                                             ' picker's control order breaks this cast.
                                             Dim picker As ColourPickerControl = f.Controls.OfType(Of ColourPickerControl).First()
                                             picker.SelectedColor = c
                                             DirectCast(picker.Controls(7), RadButton).PerformClick()
                                         End Sub)
    End Function

    ' Go: the resize and save panels' settings (resolution left at "maintain original", which a
    ' JPEG read by Mono as 0 dpi must survive), every listed image processed by the meter window
    ' with its progress, the bad one reported, and the replace-existing check finding the output.
    <Fact>
    Public Sub GoWritesEachImageWithTheChosenSizeFormatAndNameAndReportsTheFailedOne()
        ' Both sources differ from the 40 by 30 target, and b is portrait. Both ending at 40 by 30
        ' shows that width-and-height resizing does not keep the aspect ratio.
        Dim a As String = MakeImage("a.png", 80, 60, Color.Red), b As String = MakeImage("b.jpg", 50, 100, Color.Blue)
        ' bad.png has an image extension but holds text, so it is listed but fails when loaded.
        Dim bad As String = Path.Combine(_dir, "bad.png")
        File.WriteAllText(bad, "not an image")
        Dim p As New Profile
        Using resize As New ResizingOptionsControl, save As New SaveOptionsControl
            resize.InitializeControl() : save.InitializeControl()
            resize.uiResizingMethodHeightWidthRadiobutton.ToggleState = ToggleState.On
            resize.uiSizeWidthTextbox.Text = "40" : resize.uiSizeHeightTextbox.Text = "30"
            Dim items = save.uiProcessedImageFileTypeCombobox.Items
            ' The PNG entry is found by its "(*.png)" text, not by a fixed index, so the order of
            ' the list does not matter.
            save.uiProcessedImageFileTypeCombobox.SelectedIndex = items.IndexOf(items.First(Function(i) i.Text.Contains("(*.png)")))
            save.uiProcessedImageOutputSubFolderRadioButton.ToggleState = ToggleState.On
            save.uiProcessedImageOutputSubFolderTextbox.Text = "small"
            save.uiRenamingAddPrefixCheckbox.Checked = True : save.uiRenamingPrefixTextbox.Text = "p_"
            save.uiRenamingAddSuffixCheckbox.Checked = True : save.uiRenamingSuffixTextbox.Text = "_s"
            ' And, not AndAlso, so both panels validate whatever the first one returns.
            Assert.True(resize.ControlSettingsValid() And save.ControlSettingsValid())
            resize.SaveSettingsToProfile(p) : save.SaveSettingsToProfile(p)
        End Using
        ' Only Resize is ticked, so the profile's other settings have no effect on the output.
        Tick(p, ProcessingOption.OptionType.Resize)

        Dim failed As New List(Of String)
        Using meter As New MeterForm
            ' The bad file sits between two good ones, which checks that one failure does not stop
            ' the files after it.
            meter.ImageFilesToProcessFullPath.AddRange({a, bad, b})
            meter.ProcessingProfile = p
            ' The partial-success dialog is the only dialog expected. Its failed list is copied
            ' before it is closed.
            Answer(Sub() meter.ShowDialog(), Reply(Of PartialProcessingSuccessForm)(Sub(f)
                                                                                       failed.AddRange(f.FailedToProcessImageFiles.Select(Function(x) x.ImageFilePath))
                                                                                       f.Close()
                                                                                   End Sub))
            ' Value1 counts all three files, the failed one included.
            Assert.Equal(3, meter.uiRadProgressBar.Value1)
        End Using
        Assert.Equal({bad}, failed.ToArray())

        For Each src As String In {a, b}
            ' Each output goes into "small" under the source folder as prefix + base name + suffix
            ' + ".png". For example, a.png becomes small/p_a_s.png and b.jpg becomes
            ' small/p_b_s.png, so the JPEG source must also come out as PNG.
            Using img As Image = Image.FromFile(Path.Combine(_dir, "small", "p_" & Path.GetFileNameWithoutExtension(src) & "_s.png"))
                Assert.Equal(New Size(40, 30), img.Size)
                Assert.Equal(Imaging.ImageFormat.Png.Guid, img.RawFormat.Guid)
            End Using
            ' The helper's computed output path must name the file that was actually written.
            Assert.True(File.Exists(ImageProcessorHelper.DetermineProcessedImageFileOutputPath(p, New RennoRix.ImageFile(src))))
        Next
    End Sub

    ' Crop, resize, rotate, two borders (the first's colour from the fill and colour dialogs), text
    ' (font from the font dialog; a cancelled fill dialog changes nothing) and an overlay, each set
    ' in its panel, reach the processed image.
    <Fact>
    Public Sub EachPanelsSettingsAndDialogPicksReachTheProcessedImage()
        ' mark is a 4 by 4 red image used as the overlay. It is small enough to land on a known
        ' pixel.
        Dim src As String = MakeImage("w.png", 100, 80, Color.White), mark As String = MakeImage("mark.png", 4, 4, Color.Red)
        Dim crop As New CroppingOptionsControl, resize As New ResizingOptionsControl, rotate As New RotateAndFlipOptionsControl
        Dim border As New BorderOptionsControl, text As New TextOptionsControl, overlay As New ImageOverlayOptionsControl
        ' The panels are held through IImageSettingControl so one loop can initialise, validate
        ' and save all six.
        Dim panels As IImageSettingControl() = {crop, resize, rotate, border, text, overlay}
        Dim p As New Profile
        Helper.LoadMirConfiguration()
        Using host As New Form
            host.Controls.AddRange(panels.Cast(Of Control).ToArray())
            ' All six panels are put in one shown form before InitializeControl runs.
            host.Show()
            For Each panel In panels : panel.InitializeControl() : Next
            ' A 60 by 40 area at (10, 10) lies wholly inside the 100 by 80 source.
            crop.uiAreaXCoordinateTextbox.Text = "10" : crop.uiAreaYCoordinateTextbox.Text = "10"
            crop.uiAreaWidthTextbox.Text = "60" : crop.uiAreaHeightTextbox.Text = "40"
            resize.uiResizingMethodPercentageRadiobutton.ToggleState = ToggleState.On
            resize.uiSizePercentageTextbox.Text = "50"
            rotate.uiRotationNinetyRadiobutton.ToggleState = ToggleState.On
            border.uiBorderOptionsTwoBordersRadiobutton.ToggleState = ToggleState.On
            ' The first border is 5 pixels on each side and the second is 2, which adds 14 to each
            ' dimension.
            For Each box In {border.uiSizeTopTextbox, border.uiSizeBottomTextbox, border.uiSizeLeftTextbox, border.uiSizeRightTextbox} : box.Text = "5" : Next
            For Each box In {border.uiSizeTopTextbox2, border.uiSizeBottomTextbox2, border.uiSizeLeftTextbox2, border.uiSizeRightTextbox2} : box.Text = "2" : Next
            ' The steps follow the nesting. The fill dialog's colour-one button opens the picker
            ' on top of it, the picker answers with Lime and closes, and then the fill dialog is
            ' on top again for OK.
            Answer(Sub() border.uiBorderColorChooseColorButton.PerformClick(),
                   Reply(Of FillSelectionForm)(Sub(f) f.uiColourOnePickColourButton.PerformClick()),
                   PickColour(Color.Lime),
                   Reply(Of FillSelectionForm)(Sub(f) f.uiOkButton.PerformClick()))
            text.uiTextToAddToImageTextbox.Text = "IIII"
            text.uiTextPositionMethodXAndYRadiobutton.ToggleState = ToggleState.On
            text.uiTextPositionXAndYXCoordinateTextbox.Text = "7" : text.uiTextPositionXAndYYCoordinateTextbox.Text = "7"
            Answer(Sub() text.uiTextFontChooseFontButton.PerformClick(),
                   Reply(Of FontForm)(Sub(f)
                                         ' The font is picked by its listed name, so DejaVu Sans
                                         ' must be installed where the test runs.
                                         f.uiFontNameRadListControl.SelectedIndex = f.uiFontNameRadListControl.Items.IndexOf(f.uiFontNameRadListControl.Items.First(Function(i) i.Text = "DejaVu Sans"))
                                         ' The assertion below that FontStyleBold is set shows
                                         ' that index 1 gives bold.
                                         f.uiFontStyleComboBox.SelectedIndex = 1
                                         f.uiFontSizeRadSpinEditor.Value = 20
                                         f.uiOkButton.PerformClick()
                                     End Sub))
            Answer(Sub() text.uiTextFontChooseFontColourButton.PerformClick(),
                   Reply(Of FillSelectionForm)(Sub(f)
                                                  ' Hatched is chosen and then cancelled, so the text
                                                  ' fill must still be Solid afterwards.
                                                  f.uiFillStyleHatchedRadiobutton.ToggleState = ToggleState.On
                                                  f.uiCancelButton.PerformClick()
                                              End Sub))
            overlay.uiSelectOverlayImageFileTextbox.Text = mark
            overlay.uiOverlayTransparencyAlphaChannelRadiobutton.ToggleState = ToggleState.On
            overlay.uiOverlayPositionMethodXAndYRadiobutton.ToggleState = ToggleState.On
            overlay.uiOverlayPositionXAndYXCoordinateTextbox.Text = "28" : overlay.uiOverlayPositionXAndYYCoordinateTextbox.Text = "1"
            ' Overall transparency 0 leaves the red overlay fully red at the pixel checked below.
            overlay.uiOverlayOverallTransparencyPercentageRadSpinEditor.Value = 0
            For Each panel In panels
                ' The panel's type name is the assertion message, so a failure names the panel
                ' that rejected its settings.
                Assert.True(panel.ControlSettingsValid(), panel.GetType().Name)
                panel.SaveSettingsToProfile(p)
            Next
        End Using
        Assert.Equal("DejaVu Sans", p.Text.TextFontSetting.FontName)
        Assert.True(p.Text.TextFontSetting.FontStyleBold)
        Assert.Equal(RennoRix.Fill.FillStyle.Solid, p.Text.TextFontFill.Style)
        ' The steps are ticked in this order, which is the order the expected size and pixels
        ' below are traced through.
        Tick(p, ProcessingOption.OptionType.Crop, ProcessingOption.OptionType.Resize, ProcessingOption.OptionType.RotateFlip,
             ProcessingOption.OptionType.Border, ProcessingOption.OptionType.Text, ProcessingOption.OptionType.OverlayImage)

        Using helper As New ImageProcessorHelper
            helper.ProcessImage(src, p, False)
            Dim img As Bitmap = DirectCast(helper.ProcessedImage, Bitmap)
            ' 60x40 crop, halved to 30x20, turned to 20x30, plus 5 and 2 on each side.
            Assert.Equal(New Size(34, 44), img.Size)
            ' The 2-pixel second border is outermost, so (0, 0) takes its colour, black here. (3,
            ' 3) falls inside the 5-pixel first border, which was picked as Lime.
            Assert.Equal(Color.Black.ToArgb(), img.GetPixel(0, 0).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), img.GetPixel(3, 3).ToArgb())
            ' The overlay is applied last at (28, 1) and covers x 28 to 31 and y 1 to 4, so (29,
            ' 2) is red even though it lies on the border.
            Assert.Equal(Color.Red.ToArgb(), img.GetPixel(29, 2).ToArgb())
            ' x 8 to 25 and y 8 to 35 lie inside the 7-pixel frame. There the picture is otherwise
            ' white, so any pixel with red below 128 shows the text was drawn.
            Assert.Contains(Enumerable.Range(8, 18).SelectMany(Function(x) Enumerable.Range(8, 28).Select(Function(y) img.GetPixel(x, y).R)), Function(r) r < 128)
        End Using
    End Sub

    ' The visual crop window opened on a scaled-down image and closed with OK, without a drag,
    ' gives back the area it was given.
    <Fact>
    Public Sub VisualCropWithoutADragKeepsTheTypedArea()
        ' A 4000 by 2000 image is scaled down for display. The rectangle must still come back in
        ' image pixels, not display pixels.
        Using image As New Bitmap(4000, 2000), form As New CropAreaSelectionForm
            form.CropRectangle = New Rectangle(100, 200, 500, 300)
            form.ImageToCrop = image
            form.Show()
            ' DoEvents lets the form's show handling fill its fields before they are read.
            Application.DoEvents()
            Assert.Equal("500", form.uiAreaWidthTextbox.Text)
            Assert.Equal(New Rectangle(100, 200, 500, 300), form.CropRectangle)
        End Using
    End Sub

End Class
