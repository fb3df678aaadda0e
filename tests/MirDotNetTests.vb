Imports System.Reflection
Imports System.Windows.Forms
Imports MirDotNet

' 003_MirDotNet: the processing steps' order and ticked count, and the visual crop window.
Public Class MirDotNetTests

    <Fact>
    Public Sub ProcessingOptionsSortByTheirOrderAndCountTheTickedOnes()
        ' Steps are added out of order: order numbers 2, 0 and 1 put Crop first, Resize second and
        ' Text last once sorted, and only Text and Resize start ticked.
        Dim options As New ProcessingOptionCollection
        options.Add(New ProcessingOption("Text", ProcessingOption.OptionType.Text, 2, True))
        options.Add(New ProcessingOption("Crop", ProcessingOption.OptionType.Crop, 0, False))
        options.Add(New ProcessingOption("Resize", ProcessingOption.OptionType.Resize, 1, True))
        options.Sort()
        Assert.Equal("Crop Resize Text", String.Join(" ", options.Cast(Of ProcessingOption).Select(Function(o) o.ProcessingOptionType.ToString())))
        ' Index 1 after sorting and order number 1 must give the very same object, the Resize
        ' step.
        Assert.Same(options(1), options.GetByProcessingOptionOrder(1))
        Assert.Equal(2, options.CountProcessingOptionTicked())
        ' Unticking the object the type lookup returns drops the count from 2 to 1, so the lookup
        ' hands back the stored option itself.
        options.GetByProcessingOptionType(ProcessingOption.OptionType.Text).ProcessingOptionTicked = False
        Assert.Equal(1, options.CountProcessingOptionTicked())
    End Sub

    <Fact>
    Public Sub DraggingOnTheShownImageGivesTheCropAreaInImagePixels()
        ' A 4000 by 2000 picture is larger than the box, so each box pixel maps to several image
        ' pixels; one factor taken from the widths is used for both axes below.
        Using image As New Bitmap(4000, 2000), form As New CropAreaSelectionForm
            form.ImageToCrop = image
            form.Show()
            Application.DoEvents()
            Dim box As PictureBox = form.uiImagePictureBox
            Dim scale As Double = image.Width / box.Width
            Assert.True(scale > 1)
            ' A drag up and to the left gives the same area as one down and to the right.
            Mouse(box, "OnMouseDown", 110, 70)
            Mouse(box, "OnMouseMove", 60, 45)
            ' Ending at (10, 20) after starting at (110, 70) gives an area at box pixels 10 and
            ' 20, 100 wide and 50 high; each bound allows one image pixel either side for
            ' rounding.
            Mouse(box, "OnMouseUp", 10, 20)
            Dim crop As Rectangle = form.CropRectangle
            Assert.InRange(crop.X, Math.Floor(10 * scale) - 1, Math.Ceiling(10 * scale) + 1)
            Assert.InRange(crop.Y, Math.Floor(20 * scale) - 1, Math.Ceiling(20 * scale) + 1)
            Assert.InRange(crop.Width, Math.Floor(100 * scale) - 1, Math.Ceiling(100 * scale) + 1)
            Assert.InRange(crop.Height, Math.Floor(50 * scale) - 1, Math.Ceiling(50 * scale) + 1)
            Assert.Equal(crop.Width.ToString(), form.uiAreaWidthTextbox.Text)
            ' A drag past the left edge keeps only the part on the image.
            Mouse(box, "OnMouseDown", 110, 70)
            ' From x 110 to -40 the area is clipped to start at 0 and keeps only the 110 box
            ' pixels left of the start.
            Mouse(box, "OnMouseUp", -40, 20)
            crop = form.CropRectangle
            Assert.Equal(0, crop.X)
            Assert.InRange(crop.Width, Math.Floor(110 * scale) - 1, Math.Ceiling(110 * scale) + 1)
        End Using
    End Sub

    ''' <summary>
    ''' Calls the control's protected OnMouseDown, OnMouseMove or OnMouseUp by reflection with a
    ''' left-button event at box coordinates, so the form's own handlers run without real input.
    ''' </summary>
    Private Shared Sub Mouse(ByVal box As Control, ByVal raise As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod(raise, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

End Class
