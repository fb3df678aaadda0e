' Shows the support dialog: on load it sets captions from localised resources, applies theme
' colours, then fills in the run-time version and fixed contact details. Clicking either logo or
' the web link opens a web address, clicking the email link opens a prefilled mailto message, and
' OK closes the form. Every launch goes through StartExternalProcessByFileName from the Helper
' module.
Imports MirDotNet.Helper

Class SupportForm

    ''' <summary>
    ''' Captions and theme are applied before the contact text. The version string is read from the
    ''' running assembly, so it always matches the build.
    ''' </summary>
    Private Sub SupportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ResourceForm()
        TweakTheme()

        ' Load all the info
        uiVersionNumberLabel.Text = My.Application.Info.Version.ToString()
        ' Joining the lines with vbCrLf makes the label show one address line per row.
        uiAddressLabel.Text = "Example Software Ltd" + vbCrLf + _
        "1 Sample Street" + vbCrLf + _
        "Sample Park" + vbCrLf + _
        "Sample Lane" + vbCrLf + _
        "Sampletown" + vbCrLf + _
        "AB1 2CD" + vbCrLf + _
        "United Kingdom"
        uiWebSiteLinklabel.Text = "http://www.product.example"
        uiSupportEmailLinklabel.Text = "support@vendor.example"

    End Sub

    Private Sub uiOkButton_Click(sender As Object, e As EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

    Private Sub uiMultipleImageResizerLogoPicturebox_Click(sender As Object, e As EventArgs) Handles uiMultipleImageResizerLogoPicturebox.Click
        StartExternalProcessByFileName("http://www.product.example", True, False, "")
    End Sub

    Private Sub uiSupportEmailLinklabel_Click(sender As Object, e As EventArgs) Handles uiSupportEmailLinklabel.Click

        Dim returnStringvalue As String = ""

        ' Start appending it together
        returnStringvalue = "mailto:support@vendor.example"

        ' Add start of parameters
        returnStringvalue += "?"

        ' Append the subject
        returnStringvalue = returnStringvalue + "subject=Support Request - Multiple Image Resizer .NET " + My.Application.Info.Version.ToString()

        ' Unlike the web launches, the third argument is True here, and the bare address is passed
        ' as the fourth.
        StartExternalProcessByFileName(returnStringvalue, True, True, "support@vendor.example")

    End Sub

    Private Sub uiWebSiteLinklabel_Click(sender As Object, e As EventArgs) Handles uiWebSiteLinklabel.Click
        StartExternalProcessByFileName("http://www.product.example", True, False, "")
    End Sub

    Private Sub uiDevelopedByPicturebox_Click(sender As Object, e As EventArgs) Handles uiDevelopedByPicturebox.Click
        StartExternalProcessByFileName("http://www.vendor.example", True, False, "")
    End Sub


    ''' <summary>
    ''' The web link label reuses the logo's tooltip text because both open the same site.
    ''' </summary>
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.SupportForm_Text
        uiSupportInformationLabel.Text = My.Resources.Resource.SupportForm_uiSupportInformationLabel
        uiEmailLabel.Text = My.Resources.Resource.SupportForm_uiEmailLabel
        uiWebLabel.Text = My.Resources.Resource.SupportForm_uiWebLabel
        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiVersionLabel.Text = My.Resources.Resource.AboutForm_uiVersionLabel
        uiToolTip.SetToolTip(uiDevelopedByPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitIxvalio)
        uiToolTip.SetToolTip(uiMultipleImageResizerLogoPicturebox, My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer)
        uiToolTip.SetToolTip(uiWebSiteLinklabel, My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer)
        uiToolTip.SetToolTip(uiSupportEmailLinklabel, My.Resources.Resource.SupportForm_ClickHereToEmailTechnicalSupport)
    End Sub

    ''' <summary>
    ''' Ultimately tweaks a few colours etc.
    ''' </summary>
    Private Sub TweakTheme()
        ' Only the Black theme changes anything. It turns both link labels white, and every other
        ' theme keeps the designer colours.
        Select Case ConfigurationSettings.SelectedTheme
            Case MirTheme.Black
                uiSupportEmailLinklabel.ForeColor = Color.White
                uiWebSiteLinklabel.ForeColor = Color.White
        End Select
    End Sub
End Class
