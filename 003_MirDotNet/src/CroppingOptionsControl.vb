''' <summary>
''' Edits a crop rectangle through four digit-only text boxes (X, Y, width and height) and raises
''' SettingsChanged whenever their text changes or a visually chosen area is applied. Each box is
''' checked through Helper.ValidateNumericTextBox against the shared uiErrorProvider, and
''' ControlSettingsValid later reads that provider's error text instead of parsing again. A
''' profile's crop values fill the boxes in LoadSettingsFromProfile and are written back in
''' SaveSettingsToProfile, with -1 standing for an empty box both ways. The visual button opens
''' CropAreaSelectionForm on the processed selected image and copies the rectangle it returns into
''' the boxes.
''' </summary>
Friend Class CroppingOptionsControl
    Implements IImageSettingControl

#Region "IImageSettingControl"
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    Public Property SelectedImageFile As RennoRix.ImageFile
#End Region

#Region "EventHandlers"

    ''' <summary>
    ''' Exists only for the purposes of selecting this control in the Visual Studio Designer
    ''' Seeing as this control does not have a focus event, upon loading a profile, the focus
    ''' changes do not fire thus preventing the control from being selected on the program start
    ''' as intended per client written requirements.
    ''' 
    ''' Therefore, I needed a controlled custom event that is fired regardless of what happens.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BorderOptionsControl_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles uiAreaHeightTextbox.KeyPress, uiAreaWidthTextbox.KeyPress, uiAreaXCoordinateTextbox.KeyPress, uiAreaYCoordinateTextbox.KeyPress
        ' Rejects any key that is neither numeric nor a control character, so Backspace and
        ' clipboard shortcuts still get through while letters and signs are swallowed.
        If ((Char.IsNumber(e.KeyChar) = False) _
        AndAlso (Char.IsControl(e.KeyChar) = False)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Validating, TextChanged and EnabledChanged all run the same check; the last argument is
    ''' False for the coordinate boxes and True for the width and height boxes.
    ''' </summary>
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiAreaHeightTextbox.Validating, uiAreaWidthTextbox.Validating, uiAreaXCoordinateTextbox.Validating, uiAreaYCoordinateTextbox.Validating
        Dim theRadTextBox As Telerik.WinControls.UI.RadTextBox

        theRadTextBox = sender
        Select Case theRadTextBox.Name
            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, False)

            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, True)

        End Select

    End Sub

    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiAreaHeightTextbox.TextChanged, uiAreaWidthTextbox.TextChanged, uiAreaXCoordinateTextbox.TextChanged, uiAreaYCoordinateTextbox.TextChanged
        Dim theRadTextBox As Telerik.WinControls.UI.RadTextBox

        theRadTextBox = sender
        Select Case theRadTextBox.Name
            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, False)

            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, True)

        End Select

        ' Raised after every edit, including each one made in code, so listeners see the new text
        ' and the error state together; EnabledChanged does not raise it.
        RaiseEvent SettingsChanged(Me, New EventArgs)

    End Sub

    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiAreaHeightTextbox.EnabledChanged, uiAreaWidthTextbox.EnabledChanged, uiAreaXCoordinateTextbox.EnabledChanged, uiAreaYCoordinateTextbox.EnabledChanged
        Dim theRadTextBox As Telerik.WinControls.UI.RadTextBox

        theRadTextBox = sender
        Select Case theRadTextBox.Name
            Case "uiAreaXCoordinateTextbox", "uiAreaYCoordinateTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, False)

            Case "uiAreaWidthTextbox", "uiAreaHeightTextbox"
                Helper.ValidateNumericTextBox(theRadTextBox, uiErrorProvider, True)

        End Select

    End Sub

    Private Sub uiVisuallySetCropAreaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiVisuallySetCropAreaButton.Click
        Dim theCropAreaSelectionForm As CropAreaSelectionForm
        Dim theImageProcessor As RennoRix.ImageProcessor
        Dim theCropRectangle As Rectangle

        ' _selectedImageFile is the backing field VB generates for the auto-implemented
        ' SelectedImageFile property, so it is Nothing until a caller sets that property.
        If _selectedImageFile Is Nothing Then
            MessageBox.Show(Me, My.Resources.Resource.BorderOptionsControl_VisualCroppingSelectImageFile_Message, My.Resources.Resource.BorderOptionsControl_VisualCroppingSelectImageFile_Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Only boxes free of validation errors seed the dialog; for example, X=10, Y=20, width 300
        ' and height 200 give Rectangle(10, 20, 300, 200), while any error gives an empty 0,0,0,0
        ' rectangle.
        If ControlSettingsValid() = True Then
            theCropRectangle = New Rectangle(Convert.ToInt32(uiAreaXCoordinateTextbox.Text, System.Globalization.CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaYCoordinateTextbox.Text, System.Globalization.CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaWidthTextbox.Text, System.Globalization.CultureInfo.InvariantCulture), Convert.ToInt32(uiAreaHeightTextbox.Text, System.Globalization.CultureInfo.InvariantCulture))
        Else
            theCropRectangle = New Rectangle(0, 0, 0, 0)
        End If

        ' The image shown for selection is the processed output of the selected file, not the raw
        ' file.
        theImageProcessor = New RennoRix.ImageProcessor()
        theImageProcessor.Load(_selectedImageFile)

        theCropAreaSelectionForm = New CropAreaSelectionForm()
        theCropAreaSelectionForm.CropRectangle = theCropRectangle
        theCropAreaSelectionForm.ImageToCrop = theImageProcessor.ProcessImage

        ' Cancelling leaves the boxes untouched; on OK each assignment below fires TextChanged
        ' when its text differs, so SettingsChanged may be raised several times before the final
        ' call.
        If theCropAreaSelectionForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.uiAreaHeightTextbox.Text = theCropAreaSelectionForm.CropRectangle.Height.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Me.uiAreaWidthTextbox.Text = theCropAreaSelectionForm.CropRectangle.Width.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Me.uiAreaXCoordinateTextbox.Text = theCropAreaSelectionForm.CropRectangle.X.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Me.uiAreaYCoordinateTextbox.Text = theCropAreaSelectionForm.CropRectangle.Y.ToString(System.Globalization.CultureInfo.CurrentCulture)

            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        ' Both the form and the processor are disposed whether or not the dialog was accepted.
        theCropAreaSelectionForm.Dispose()
        theCropAreaSelectionForm = Nothing

        theImageProcessor.Dispose()

    End Sub

#End Region

#Region "Operations"

    ''' <summary>
    ''' Sets the group boxes inside uiFlowLayoutPanel to grow and resize, then loads the localized
    ''' captions.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl

        Dim theRadGroupBoxHelper As New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper()
        theRadGroupBoxHelper.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)

        ResourceControl()
    End Sub

    ''' <summary>
    ''' Fills every label, the group box and the button from resource strings; because it is part of
    ''' the interface, callers can run it again to refresh the captions.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl

        uiCropAreaGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiCropAreaGroupbox
        uiAreaXCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaXCoordinateLabel
        uiAreaYCoordinateLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaYCoordinateLabel
        uiAreaWidthLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaWidthLabel
        uiAreaHeightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiAreaHeightLabel

        uiVisuallySetCropAreaButton.Text = My.Resources.Resource.BorderOptionsControl_uiVisuallySetCropAreaButton
    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException when no profile is given, before any box is changed.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile

        Dim theSizingProfile As ProfileSettings.CropProfile

        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile
            theSizingProfile = .Crop

            ' A negative stored value means "not set" and shows as an empty box; for example,
            ' CropHeight -1 yields "", and saving an empty box writes -1 again.
            If theSizingProfile.CropHeight >= 0 Then
                Me.uiAreaHeightTextbox.Text = theSizingProfile.CropHeight.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiAreaHeightTextbox.Text = ""
            End If

            If theSizingProfile.CropWidth >= 0 Then
                Me.uiAreaWidthTextbox.Text = theSizingProfile.CropWidth.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiAreaWidthTextbox.Text = ""
            End If

            If theSizingProfile.CropXCoordinate >= 0 Then
                Me.uiAreaXCoordinateTextbox.Text = theSizingProfile.CropXCoordinate.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiAreaXCoordinateTextbox.Text = ""
            End If

            If theSizingProfile.CropYCoordinate >= 0 Then
                Me.uiAreaYCoordinateTextbox.Text = theSizingProfile.CropYCoordinate.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiAreaYCoordinateTextbox.Text = ""
            End If

        End With

        ' Checks all four boxes explicitly, because TextChanged does not fire for a box whose text
        ' already matches the loaded value, which would leave its error state stale.
        ValidateAllChildControls()

    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException when no profile is given; the values are assigned onto the
    ''' object taken from the profile's Crop.
    ''' </summary>
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile

        Dim theSizingProfile As ProfileSettings.CropProfile 'Shorthand

        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        With theProfile
            theSizingProfile = .Crop

            Dim theParsedValue As Integer
            If uiAreaHeightTextbox.Text <> "" Then
                ' Keys are limited to digits and MaxLength is 4, so typed values stay within 0 to
                ' 9999 and fit in Int32. Pasted text that is not a number leaves the profile's value.
                If Integer.TryParse(uiAreaHeightTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then theSizingProfile.CropHeight = theParsedValue
            Else
                ' An empty box is stored as -1, the marker LoadSettingsFromProfile turns back into
                ' an empty box.
                theSizingProfile.CropHeight = -1
            End If

            If uiAreaWidthTextbox.Text <> "" Then
                ' Width, X and Y follow the same rule as height: empty means -1, unparseable text
                ' leaves the stored value alone.
                If Integer.TryParse(uiAreaWidthTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then theSizingProfile.CropWidth = theParsedValue
            Else
                theSizingProfile.CropWidth = -1
            End If

            If uiAreaXCoordinateTextbox.Text <> "" Then
                If Integer.TryParse(uiAreaXCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then theSizingProfile.CropXCoordinate = theParsedValue
            Else
                theSizingProfile.CropXCoordinate = -1
            End If

            If uiAreaYCoordinateTextbox.Text <> "" Then
                If Integer.TryParse(uiAreaYCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then theSizingProfile.CropYCoordinate = theParsedValue
            Else
                theSizingProfile.CropYCoordinate = -1
            End If

        End With

    End Sub

    ''' <summary>
    ''' A disabled control always reports valid, so its errors cannot block the caller; when
    ''' enabled, any box with error text makes it invalid.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        If Me.Enabled = False Then
            Return True
        End If

        ' Relies on the error text set during validation, so the result is only as current as the
        ' last validation run on each box.
        If uiErrorProvider.GetError(uiAreaHeightTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(uiAreaWidthTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(uiAreaXCoordinateTextbox) <> "" Then
            Return False
        End If
        If uiErrorProvider.GetError(uiAreaYCoordinateTextbox) <> "" Then
            Return False
        End If

        Return True
    End Function

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Uses the same flags as the event handlers: True for width and height, False for the two
    ''' coordinates.
    ''' </summary>
    Private Sub ValidateAllChildControls()

        Helper.ValidateNumericTextBox(uiAreaHeightTextbox, uiErrorProvider, True)
        Helper.ValidateNumericTextBox(uiAreaWidthTextbox, uiErrorProvider, True)
        Helper.ValidateNumericTextBox(uiAreaXCoordinateTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiAreaYCoordinateTextbox, uiErrorProvider, False)

    End Sub

#End Region

End Class
