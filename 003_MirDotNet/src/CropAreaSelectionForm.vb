' Shows an image scaled to fit above the information panel, lets the user drag a rectangle over
' it, and reports that rectangle in image pixels. When the form is shown, it localizes its text,
' scales and centres the picture box, and fills the text boxes with any preset area. A mouse
' press, drag and release update the shared start and end points, draw a dashed frame in screen
' coordinates, and refresh the text boxes. The scale that DisplayScaledCenteredImage stores in
' _percentage is what converts picture-box points back to image pixels, so it must run before any
' conversion.
Partial Friend Class CropAreaSelectionForm
    Private _isDrag As Boolean
    Private _screenStartPoint As Point
    Private _controlStartPoint As Point
    Private _controlEndPoint As Point
    Private _screenCropRectangle As Rectangle
    Private _imageToCrop As Image

    ''' <summary>
    ''' Displayed size as a percent of the real image size, divided back out of each control
    ''' coordinate during conversion; it stays zero until the image has been shown at least once.
    ''' </summary>
    Private _percentage As Double
    ' The area given before showing, in image pixels; it is the result until a drag replaces it.
    Private _givenCropRectangle As Rectangle?

    Public Sub New()
        InitializeComponent()
        AddHandler uiImagePictureBox.MouseUp, AddressOf uiImagePictureBox_MouseUp
        AddHandler uiImagePictureBox.MouseMove, AddressOf uiImagePictureBox_MouseMove
    End Sub

    Public Property CropRectangle() As Rectangle
        Get
            ' A preset area is returned unchanged until a left-button release clears it; only then
            ' is the result computed from the dragged points and _percentage.
            If _givenCropRectangle.HasValue Then Return _givenCropRectangle.Value
            Return ConvertControlStartAndEndPointsToRealCoordinatesRectangle()
        End Get
        Set(ByVal value As Rectangle)
            ' Shown writes these points into the text boxes as the starting area.
            _controlStartPoint = value.Location
            ' The setter stores image pixels in fields that otherwise hold picture-box
            ' coordinates; the getter hides this because it returns the preset itself while one is
            ' present.
            _controlEndPoint = New Point(value.Right, value.Bottom)
            _givenCropRectangle = value
        End Set
    End Property

    Public Property ImageToCrop() As Image
        Get
            Return _imageToCrop
        End Get
        Set(ByVal value As Image)
            _imageToCrop = value
        End Set
    End Property

    Private Sub CropAreaSelectionForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ResourceForm()

        uiImagePictureBox.Image = _imageToCrop

        ' This must come before any coordinate conversion, because it sets _percentage; with a
        ' zero percentage the division yields a non-finite value that Convert.ToInt32 rejects with
        ' an OverflowException.
        DisplayScaledCenteredImage()

        ' These are the preset image-pixel values written out directly without conversion; if no
        ' preset was given, all four boxes show 0.
        uiAreaHeightTextbox.Text = (_controlEndPoint.Y - _controlStartPoint.Y).ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaWidthTextbox.Text = (_controlEndPoint.X - _controlStartPoint.X).ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaXCoordinateTextbox.Text = _controlStartPoint.X.ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaYCoordinateTextbox.Text = _controlStartPoint.Y.ToString(Globalization.CultureInfo.CurrentCulture)

        ConfigureHelp()
    End Sub

    Private Sub ImageViewerForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' Resizing recomputes _percentage, so a rectangle dragged before the resize converts with
        ' the new scale afterwards.
        DisplayScaledCenteredImage()
    End Sub

    Private Sub uiCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub uiOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOkButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub uiImagePictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiImagePictureBox.MouseDown
        ' Store the button pressed
        If e.Button = Windows.Forms.MouseButtons.Left Then _isDrag = True

        ' Store screen and control coordinates
        Dim senderControl As Control = CType(sender, Control)
        ' The screen position is kept because DrawReversibleFrame draws in screen coordinates
        ' rather than in picture-box coordinates.
        _screenStartPoint = senderControl.PointToScreen(New Point(e.X, e.Y))
        _controlStartPoint = e.Location

        ' Setting the end to the start gives a zero-sized area at the press point. A press with
        ' any other button also moves both points and the text boxes, but it starts no drag and
        ' keeps any preset that the getter returns.
        _controlEndPoint = e.Location
        DisplayCropCoordinates()
    End Sub

    Private Sub uiImagePictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not _isDrag Then Exit Sub

        ' Erase the last frame, then draw the frame from the start point to the mouse, in screen
        ' coordinates.
        ControlPaint.DrawReversibleFrame(_screenCropRectangle, Me.BackColor, FrameStyle.Dashed)
        Dim screenEndPoint As Point = CType(sender, Control).PointToScreen(New Point(e.X, e.Y))
        ' The rectangle is kept so that the next move can erase this frame by drawing the same
        ' rectangle again; dragging up or left gives a negative width or height here.
        _screenCropRectangle = New Rectangle(_screenStartPoint.X, _screenStartPoint.Y, screenEndPoint.X - _screenStartPoint.X, screenEndPoint.Y - _screenStartPoint.Y)
        ControlPaint.DrawReversibleFrame(_screenCropRectangle, Me.BackColor, FrameStyle.Dashed)

        _controlEndPoint = e.Location
        DisplayCropCoordinates()
    End Sub

    Private Sub uiImagePictureBox_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not _isDrag Then Exit Sub
        _isDrag = False
        ' From now on the getter computes the result from the dragged points instead of returning
        ' the preset.
        _givenCropRectangle = Nothing

        _controlEndPoint = e.Location
        DisplayCropCoordinates()
    End Sub

    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.CropAreaSelectionForm_Text
        uiAreaXCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaXCoordinateLabel
        uiAreaYCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaYCoordinateLabel
        uiAreaWidthLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaWidthLabel
        uiAreaHeightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaHeightLabel
        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub

    Private Sub DisplayScaledCenteredImage()
        If _imageToCrop Is Nothing Then Exit Sub

        Dim imageScaleSize As Size = CalculateVisibleImagePanelSize()
        ' Example: an available area of 800×500 and an image of 1600×800 give ratios of 50 and
        ' 62.5, so the smaller one, 50, is taken.
        Dim widthRatio As Double = imageScaleSize.Width / _imageToCrop.Width * 100
        Dim heightRatio As Double = imageScaleSize.Height / _imageToCrop.Height * 100

        _percentage = Math.Min(widthRatio, heightRatio)
        ' Images that already fit are shown at full size rather than enlarged; otherwise one
        ' percent is taken off, so 50 becomes 49 and the image becomes 784×392, centred at (8,
        ' 54).
        If _percentage > 100 Then
            _percentage = 100
        Else
            _percentage -= 1
        End If

        uiImageAreaPanel.AutoScroll = False

        ' Convert.ToInt32 rounds a Double to the nearest integer and sends halves to the even
        ' neighbour, so 12.5 becomes 12.
        Dim newSize As Size = New Size(Convert.ToInt32(_imageToCrop.Width / 100 * _percentage, Globalization.CultureInfo.InvariantCulture), Convert.ToInt32(_imageToCrop.Height / 100 * _percentage, Globalization.CultureInfo.InvariantCulture))
        Dim newLocation As Point = New Point()
        newLocation.X = Convert.ToInt32(imageScaleSize.Width / 2 - newSize.Width / 2, Globalization.CultureInfo.InvariantCulture)
        newLocation.Y = Convert.ToInt32(imageScaleSize.Height / 2 - newSize.Height / 2, Globalization.CultureInfo.InvariantCulture)

        uiImagePictureBox.Visible = False
        uiImagePictureBox.Location = newLocation
        uiImagePictureBox.Size = newSize
        uiImagePictureBox.Visible = True
    End Sub

    Private Function CalculateVisibleImagePanelSize() As Size
        ' Only the area above the information panel counts, so a client area of 800×600 with a
        ' 100-pixel panel gives 800×500.
        Return New Size() With { _
                .Width = Me.ClientRectangle.Width, _
                .Height = Me.ClientRectangle.Height - uiCropInformationPanel.Height}
    End Function

    Private Sub DisplayCropCoordinates()
        Dim cropRectangle As Rectangle = ConvertControlStartAndEndPointsToRealCoordinatesRectangle()

        uiAreaHeightTextbox.Text = cropRectangle.Height.ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaWidthTextbox.Text = cropRectangle.Width.ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaXCoordinateTextbox.Text = cropRectangle.X.ToString(Globalization.CultureInfo.CurrentCulture)
        uiAreaYCoordinateTextbox.Text = cropRectangle.Y.ToString(Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function ConvertControlStartAndEndPointsToRealCoordinatesRectangle() As Rectangle
        Dim realRectangle As Rectangle = New Rectangle()
        ' Start and end are ordered on each axis, so a drag in any direction gives a non-negative
        ' width and height.
        If _controlStartPoint.X <= _controlEndPoint.X Then
            realRectangle.X = _controlStartPoint.X
            realRectangle.Width = _controlEndPoint.X - _controlStartPoint.X
        Else
            realRectangle.X = _controlEndPoint.X
            realRectangle.Width = _controlStartPoint.X - _controlEndPoint.X
        End If
        If _controlStartPoint.Y <= _controlEndPoint.Y Then
            realRectangle.Y = _controlStartPoint.Y
            realRectangle.Height = _controlEndPoint.Y - _controlStartPoint.Y
        Else
            realRectangle.Y = _controlEndPoint.Y
            realRectangle.Height = _controlStartPoint.Y - _controlEndPoint.Y
        End If

        ' A drag that leaves the picture box to the left or top is cut at zero; for example, X -10
        ' with width 40 becomes X 0 with width 30, and a box lying wholly outside has width 0.
        If realRectangle.X < 0 Then
            realRectangle.Width = Math.Max(0, realRectangle.Width + realRectangle.X)
            realRectangle.X = 0
        End If
        If realRectangle.Y < 0 Then
            realRectangle.Height = Math.Max(0, realRectangle.Height + realRectangle.Y)
            realRectangle.Y = 0
        End If

        ' Example at 49%: a control X of 98 becomes 98 / 49 × 100 = 200 image pixels. Right and
        ' bottom overshoot are not clipped, so the result can extend past the image.
        Dim cropRectangle As Rectangle = New Rectangle() With { _
            .X = Convert.ToInt32(realRectangle.X / _percentage * 100, Globalization.CultureInfo.InvariantCulture), _
            .Y = Convert.ToInt32(realRectangle.Y / _percentage * 100, Globalization.CultureInfo.InvariantCulture), _
            .Width = Convert.ToInt32(realRectangle.Width / _percentage * 100, Globalization.CultureInfo.InvariantCulture), _
            .Height = Convert.ToInt32(realRectangle.Height / _percentage * 100, Globalization.CultureInfo.InvariantCulture)}

        Return cropRectangle
    End Function

    Private Sub ConfigureHelp()
        uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath()
        uiHelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
        ' The help file opens at this topic when help is requested for this form.
        uiHelpProvider.SetHelpKeyword(Me, "frmvisualcrop.html")
    End Sub
End Class
