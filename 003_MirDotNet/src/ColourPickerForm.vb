' Wraps a colour picker control in a dialog that returns one chosen colour. A caller sets
' SelectedColour before showing the form, and the Shown handler loads that value into the picker,
' applies resource strings and sets up help. OK copies the picker's colour back into
' SelectedColour and closes with DialogResult.OK, while Cancel closes with DialogResult.Cancel.
' The constructor sizes and places the picker's child buttons by their index in its Controls
' collection, and ResourceForm relies on the same indices.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Layouts
Friend Class ColourPickerForm
    Inherits RadForm

#Region "Constructor"

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Controls.Add(uiColorPicker)
        ' The form starts at the picker's minimum size, and the docked picker then fills it.
        Me.ClientSize = uiColorPicker.MinimumSize

        Me.uiColorPicker.Dock = DockStyle.Fill

        'Set sizing of colour picker controls
        Dim SizeOfbuttons As New Size(130, 28)
        ' Children 7 and 5 are the buttons that ResourceForm labels OK and Cancel, and both get
        ' the same 130 by 28 size before they are placed.
        DirectCast(uiColorPicker.Controls(7), RadButton).Size = SizeOfbuttons
        DirectCast(uiColorPicker.Controls(5), RadButton).Size = SizeOfbuttons

        ' Cancel is pinned 13 pixels from the picker's right edge, and OK sits 13 pixels left of
        ' Cancel on the same row; with a 400-pixel-wide picker, Cancel lands at X 257 and OK at X
        ' 114.
        DirectCast(uiColorPicker.Controls(5), RadButton).Location = New Point(uiColorPicker.Width - DirectCast(uiColorPicker.Controls(5), RadButton).Width - 13, DirectCast(uiColorPicker.Controls(5), RadButton).Location.Y)
        DirectCast(uiColorPicker.Controls(7), RadButton).Location = New Point(DirectCast(uiColorPicker.Controls(5), RadButton).Location.X - DirectCast(uiColorPicker.Controls(7), RadButton).Width - 13, DirectCast(uiColorPicker.Controls(5), RadButton).Location.Y)

        Dim uiaddColourButton As RadButton = DirectCast(uiColorPicker.Controls(3), RadButton)
        ' Fixing the current size as the minimum lets AutoSize widen the add-colour button for
        ' longer localised text without ever shrinking it below its designed size.
        uiaddColourButton.MinimumSize = uiaddColourButton.Size
        uiaddColourButton.AutoSize = True

    End Sub

#End Region

#Region "Instance Declarations"

    Private WithEvents uiColorPicker As New ColourPickerControl
    ''' <summary>
    ''' Black is the default when a caller never sets SelectedColour.
    ''' </summary>
    Private _selectedColour As Color = Color.Black

#End Region

#Region "Properties"

    Public Property SelectedColour() As Color
        Get
            Return _selectedColour
        End Get
        Set(ByVal value As Color)
            _selectedColour = value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub ColourPickerForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        ' Populate saved settings
        Me.uiColorPicker.ShowSystemColors = False
        ' Setting OldColor to the same value lets the picker show the starting colour beside the
        ' new one; a SelectedColour assigned after the form is shown is not picked up by the
        ' picker.
        Me.uiColorPicker.SelectedColor = _selectedColour
        Me.uiColorPicker.OldColor = _selectedColour

        ' Resource form
        Me.ResourceForm()

        'Configure help
        ConfigureHelp()

    End Sub

    ''' <summary>
    ''' Cancel does not touch _selectedColour, so callers reading SelectedColour get back the value
    ''' they passed in.
    ''' </summary>
    Private Sub uiColorPicker_CancelButtonClicked(ByVal sender As Object, ByVal args As ColorChangedEventArgs) Handles uiColorPicker.CancelButtonClicked
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub uiColorPicker_OkButtonClicked(ByVal sender As Object, ByVal args As ColorChangedEventArgs) Handles uiColorPicker.OkButtonClicked
        Me._selectedColour = uiColorPicker.SelectedColor
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region "Private Methods"
    Private Sub ResourceForm()

        Me.Text = My.Resources.Resource.zm4ColourPickerForm_Text
        uiColorPicker.AddNewColorButtonText = My.Resources.Resource.zm4ColourPickerForm_uiAddCustomColourButton
        uiColorPicker.BasicTabHeading = My.Resources.Resource.zm4ColourPickerForm_uiBasicColourTab
        uiColorPicker.OldColorLabelHeading = My.Resources.Resource.zm4ColourPickerForm_uiOriginalSelectedColourLabel
        uiColorPicker.ProfessionalTabHeading = My.Resources.Resource.zm4ColourPickerForm_uiProfessionalColourTab
        uiColorPicker.SelectedColorLabelHeading = My.Resources.Resource.zm4ColourPickerForm_uiNewSelectedColourLabel
        uiColorPicker.SystemTabHeading = My.Resources.Resource.zm4ColourPickerForm_uiSystemColourTab
        uiColorPicker.WebTabHeading = My.Resources.Resource.zm4ColourPickerForm_uiWebColourTab

        Dim uiOkayButton As RadButton = DirectCast(uiColorPicker.Controls(7), RadButton)
        Dim uiCancelButton As RadButton = DirectCast(uiColorPicker.Controls(5), RadButton)

        uiOkayButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel

    End Sub

    Private Sub ConfigureHelp()

        ' Set help provider namespace
        uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath

        ' Full program help please
        uiHelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
        uiHelpProvider.SetHelpKeyword(Me, "frmcolourpicker.html")

    End Sub

#End Region

End Class
