Imports System.Globalization

Friend Class ImageViewerForm
    Private _imageToView As Image
    Private _zoomPercentage As Integer = 100

    Public Property ImageToView() As Image
        Get
            Return _imageToView
        End Get
        Set(ByVal value As Image)
            _imageToView = value
        End Set
    End Property

    ''' <summary>
    ''' Load reads this to set the spin editor; after that, the spin editor keeps it current.
    ''' </summary>
    Public Property ZoomPercentage() As Integer
        Get
            Return _zoomPercentage
        End Get
        Set(ByVal value As Integer)
            _zoomPercentage = value
        End Set
    End Property

    ''' <summary>
    ''' The image must be on the picture box before the spin value is set, because that value change
    ''' can redraw.
    ''' </summary>
    Private Sub ImageViewerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Resource the form text
        ResourceForm()

        'Place the full size image within the image picture box
        Me.uiImagePictureBox.Image = _imageToView

        'Apply the zoom percentage to the zoom spin control
        uiZoomFactorRadSpinEditor.Value = CType(_zoomPercentage, Decimal)

        'Display the image to the required zoom percentage
        DisplayImageAtZoom()
    End Sub

    ''' <summary>
    ''' The fit zoom takes the smaller of the width and height ratios, minus 1, so that rounding up
    ''' cannot leave the image a pixel too large. Example: an 852 x 426 area and a 1000 x 500 image
    ''' give 85 and 85 (85.2 rounded), so 84%. Only the upper limit of 500 is applied here.
    ''' </summary>
    Private Sub uiZoomToFitScreenButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiZoomToFitScreenButton.Click
        'Determine what size the image should be for the image to fit within the bounds of the image panel
        Dim visibleImageAreaSize As Size = CalculateVisibleImagePanelSize()

        'Calculate the zoom percentage difference between the width of the visible window to the width of the original image
        Dim widthZoom As Integer = Convert.ToInt32(visibleImageAreaSize.Width / _imageToView.Width * 100, CultureInfo.InvariantCulture)

        'Calculate the zoom percentage difference between the height of the visible window to the height of the original image 
        Dim heightZoom As Integer = Convert.ToInt32(visibleImageAreaSize.Height / _imageToView.Height * 100, CultureInfo.InvariantCulture)

        'Apply whichever is the lesser zoom percentage to the width and height to ensure the image fits in the visible window
        _zoomPercentage = Math.Min(widthZoom, heightZoom) - 1

        'If the zoom percentage would be too great for the control, use the maximum value for the zoom percentage
        If _zoomPercentage > Convert.ToInt32(uiZoomFactorRadSpinEditor.Maximum) Then
            _zoomPercentage = Convert.ToInt32(uiZoomFactorRadSpinEditor.Maximum)
        End If

        ' The redraw happens in the spin editor's ValueChanged handler, not here.
        uiZoomFactorRadSpinEditor.Value = CType(_zoomPercentage, Decimal)
    End Sub

    Private Sub ImageViewerForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'When the form is resized, display the image at the current zoom percentage
        DisplayImageAtZoom()
    End Sub

    Private Sub uiZoomFactorRadSpinEditor_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiZoomFactorRadSpinEditor.ValueChanged
        'Retrieve the required zoom percentage from the zoom spin control
        _zoomPercentage = Convert.ToInt32(uiZoomFactorRadSpinEditor.Value, CultureInfo.InvariantCulture)

        'Display the image at the required zoom percentage
        DisplayImageAtZoom()
    End Sub

    Private Sub ResourceForm()
        'Resource the form text
        Me.Text = My.Resources.Resource.ImageViewerForm_Text

        uiZoomFactorDescriptionLabel.Text = My.Resources.Resource.ImageViewerForm_uiZoomFactorDescriptionLabel
        Me.uiZoomToFitScreenButton.Text = My.Resources.Resource.ImageViewerForm_uiZoomToFitScreenButton
    End Sub

    ''' <summary>
    ''' The image size is the original size / 100 * percent, rounded to whole pixels, so an 800 x
    ''' 600 image at 50% becomes 400 x 300. AutoScroll stays off while the image is measured and
    ''' placed.
    ''' </summary>
    Private Sub DisplayImageAtZoom()
        ' Resize can run before an image is supplied; with no image the layout is left unchanged.
        If _imageToView Is Nothing Then
            Return
        End If

        'Disable auto scroll so that the scroll bars won't affect the measure of the visible portion of the image panel
        uiImageAreaPanel.AutoScroll = False

        'Calculate the required size of the image to be at the required zoom percentage
        Dim requiredImageSize As Size = New Size(Convert.ToInt32(_imageToView.Width / 100 * _zoomPercentage, CultureInfo.InvariantCulture), Convert.ToInt32(_imageToView.Height / 100 * _zoomPercentage, CultureInfo.InvariantCulture))

        'Calculate the visible image panel size
        Dim visibleImageAreaSize As Size = CalculateVisibleImagePanelSize()

        'Calculate the location of the image at the required zoom percentage
        Dim imageLocation As New Point

        ' Anything wider than the visible area is pinned at 0 so scrolling can reach all of it;
        ' otherwise it is centred. Example: visible width 852 and image width 400 give X = 426 -
        ' 200 = 226.
        If requiredImageSize.Width > visibleImageAreaSize.Width Then
            'If the zoomed image is bigger than the visible area, locate it at the left edge of the panel
            imageLocation.X = 0
        Else
            'Otherwise, locate the image in the horizontal centre of the panel
            imageLocation.X = Convert.ToInt32((visibleImageAreaSize.Width / 2) - (requiredImageSize.Width / 2), CultureInfo.InvariantCulture)
        End If

        ' This follows the same rule as the horizontal placement.
        If requiredImageSize.Height > visibleImageAreaSize.Height Then
            imageLocation.Y = 0
        Else
            imageLocation.Y = Convert.ToInt32((visibleImageAreaSize.Height / 2) - (requiredImageSize.Height / 2), CultureInfo.InvariantCulture)
        End If

        'Set the visibility of the picture box containing the image to false to improve performance when increasing the image size
        uiImagePictureBox.Visible = False

        'Set the location of the picture box for the required zoom percentage
        uiImagePictureBox.Location = imageLocation

        'Set the size of the picture box to the required image size for the required zoom percentage
        uiImagePictureBox.Size = requiredImageSize

        'Set the visibility of the picture box containing the image to its original state
        uiImagePictureBox.Visible = True

        'Set auto scroll back to true
        uiImageAreaPanel.AutoScroll = True
    End Sub

    ''' <summary>
    ''' The zoom panel is docked at the top, so its height is taken off the client area: 497 - 71 =
    ''' 426 at the designer size.
    ''' </summary>
    Private Function CalculateVisibleImagePanelSize() As Size
        'Calculates the visible image panel size so that the image doesn't mask the zoom percentage control 
        'ensuring that the whole of the image can be viewed when zooming to fit the image panel size

        Return New Size With {
            .Width = Me.ClientRectangle.Width,
            .Height = Me.ClientRectangle.Height - Me.uiZoomPanel.Height}
    End Function
End Class
