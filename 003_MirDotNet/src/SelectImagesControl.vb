' Turns clicks on five image-list buttons into public request events, leaving the actual add,
' folder add, scan, remove and clear work to whoever subscribes. Each click handler raises its
' matching event with the control as sender and empty event arguments, and does nothing else.
' Button captions are set only by ResourceControl, which reads the resource strings and is called
' by InitializeControl. The host must therefore call InitializeControl after the control is
' created for the captions to appear, because the Load handler does nothing.
Partial Class SelectImagesControl
    Public Event RequestAddIndividualImages As EventHandler(Of EventArgs)
    Public Event RequestAddFolderOfImages As EventHandler(Of EventArgs)
    Public Event RequestScanForImages As EventHandler(Of EventArgs)
    Public Event RequestRemoveSelectedImage As EventHandler(Of EventArgs)
    Public Event RequestClearAllImages As EventHandler(Of EventArgs)

    Private Sub SelectImagesControl_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub uiAddIndividualImagesButton_Click(sender As System.Object, e As System.EventArgs) Handles uiAddIndividualImagesButton.click
        RaiseEvent RequestAddIndividualImages(Me, New EventArgs)
    End Sub

    Private Sub uiAddFolderOfImagesButton_Click(sender As System.Object, e As System.EventArgs) Handles uiAddFolderOfImagesButton.click
        RaiseEvent RequestAddFolderOfImages(Me, New EventArgs)
    End Sub

    Private Sub uiScanForImagesButton_Click(sender As System.Object, e As System.EventArgs) Handles uiScanForImagesButton.click
        RaiseEvent RequestScanForImages(Me, New EventArgs)
    End Sub

    Private Sub uiRemoveSelectedImageButton_Click(sender As System.Object, e As System.EventArgs) Handles uiRemoveSelectedImageButton.click
        RaiseEvent RequestRemoveSelectedImage(Me, New EventArgs)
    End Sub

    Private Sub uiClearAllImagesButton_Click(sender As System.Object, e As System.EventArgs) Handles uiClearAllImagesButton.click
        RaiseEvent RequestClearAllImages(Me, New EventArgs)
    End Sub

    Public Sub InitializeControl()
        ResourceControl()
    End Sub

    Public Sub ResourceControl()
        Me.uiAddIndividualImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiAddIndividualImagesButton
        Me.uiAddFolderOfImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiAddFolderOfImagesButton
        Me.uiScanForImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiScanForImagesButton
        Me.uiRemoveSelectedImageButton.Text = My.Resources.Resource.SelectImagesControl_uiRemoveSelectedImageButton
        Me.uiClearAllImagesButton.Text = My.Resources.Resource.SelectImagesControl_uiClearAllImagesButton
    End Sub
End Class
