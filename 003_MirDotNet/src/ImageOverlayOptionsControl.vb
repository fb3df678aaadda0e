' Edits the image-overlay part of a profile: which file to overlay, how its transparency is taken,
' where it is placed, its overall transparency and whether the overlay is reversed.
' LoadSettingsFromProfile copies a ProfileSettings.ImageOverlayProfile into the controls, and
' SaveSettingsToProfile copies the controls back. Between those calls the controls themselves hold
' the state: the colour label's BackColor is the chosen transparency colour, and the error
' provider's messages are what ControlSettingsValid reads. The radio-button handlers switch the
' coordinate and offset boxes on and off, and the numeric and file boxes are validated on every
' change. Almost every edit raises SettingsChanged so the host can react, and this includes the
' edits made while a profile is being loaded.
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports MirDotNet.TelerikHelper.RadGroupBoxHelper
Imports RennoRix
Imports System.IO

''' <summary>
''' Implements IImageSettingControl, so a host can initialise, localise, load, save and check this
''' panel through that interface and listen for SettingsChanged.
''' </summary>
Friend Class ImageOverlayOptionsControl
    Implements IImageSettingControl
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#Region "Event Handlers"
    Private Sub ImageOverlayOptionsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub uiTextPositionMethodRadiobuttons_ToggleStateChanged(ByVal sender As System.Object, _
                                           ByVal args As StateChangedEventArgs) Handles uiOverlayPositionMethodXAndYRadiobutton.ToggleStateChanged, _
                                                                                        uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.ToggleStateChanged

        ' Both position-method radios share this handler; each switch raises it once for the radio
        ' turning On and once for the one turning Off, and only the On call does any work.
        Dim theRadio As RadRadioButton = CType(sender, RadRadioButton)
        If theRadio.ToggleState = Enumerations.ToggleState.On Then
            Select Case theRadio.Name
                Case "uiOverlayPositionMethodXAndYRadiobutton"
                    ' In X/Y mode the coordinate group and its two boxes are enabled and the whole
                    ' fixed-offset group is disabled, so only one set of numbers can be edited at
                    ' a time.
                    Me.uiOverlayPositionXAndYGroupbox.Enabled = True
                    Me.uiOverlayPositionXAndYXCoordinateTextbox.Enabled = True
                    Me.uiOverlayPositionXAndYYCoordinateTextbox.Enabled = True

                    Me.uiOverlayPositionFixedOffsetGroupbox.Enabled = False
                    Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False

                Case "uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton"
                    Me.uiOverlayPositionXAndYGroupbox.Enabled = False
                    Me.uiOverlayPositionXAndYXCoordinateTextbox.Enabled = False
                    Me.uiOverlayPositionXAndYYCoordinateTextbox.Enabled = False

                    ' Switching to fixed-offset mode cannot simply enable both offset boxes,
                    ' because the grid position chosen earlier may make one of them meaningless;
                    ' the two expressions below recompute that from the grid radios.
                    Me.uiOverlayPositionFixedOffsetGroupbox.Enabled = True
                    ' The X offset is enabled unless a middle-column cell (TopMiddle, MiddleMiddle
                    ' or BottomMiddle) is selected. This must match the per-cell rules in
                    ' uiOverlayPositionFixedOffsetRadioButtons_ToggleStateChanged, or the boxes
                    ' will depend on which radio was clicked last.
                    Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = _
                        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso _
                        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso _
                        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On
                    ' The Y offset is enabled unless a middle-row cell (MiddleLeft, MiddleMiddle
                    ' or MiddleRight) is selected. For example, with MiddleRight set, only the X
                    ' offset stays editable.
                    Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = _
                        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso _
                        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso _
                        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.ToggleState <> Enumerations.ToggleState.On

            End Select
            ' SettingsChanged is raised only for the radio that turned On, so the host gets one
            ' notification per switch and not two.
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

    Private Sub uiOverlayTransparencyRadiobuttons_ToggleStateChanged(ByVal sender As System.Object, _
                                          ByVal args As StateChangedEventArgs) Handles uiOverlayTransparencyAreasMatchingColorRadiobutton.ToggleStateChanged, _
                                                                                       uiOverlayTransparencyAlphaChannelRadiobutton.ToggleStateChanged
        ' The colour button is disabled on every toggle event, including the one for the radio
        ' turning Off; only the On event of the matching-colour radio turns it back on.
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False

        Dim theRadio As RadRadioButton = CType(sender, RadRadioButton)
        If theRadio.ToggleState = Enumerations.ToggleState.On Then
            Select Case theRadio.Name
                Case "uiOverlayTransparencyAreasMatchingColorRadiobutton"
                    Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = True

                Case "uiOverlayTransparencyAlphaChannelRadiobutton"
                    Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False

            End Select
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, _
                                         ByVal e As KeyPressEventArgs) Handles uiOverlayPositionXAndYXCoordinateTextbox.KeyPress, _
                                                                               uiOverlayPositionXAndYYCoordinateTextbox.KeyPress, _
                                                                               uiOverlayPositionFixedOffsetXOffsetTextbox.KeyPress, _
                                                                               uiOverlayPositionFixedOffsetYOffsetTextbox.KeyPress
        ' Only characters that Char.IsNumber accepts, plus control keys such as Backspace, get
        ' through. A typed minus sign or decimal separator is dropped, so a negative or fractional
        ' value cannot be keyed in. Char.IsNumber also accepts non-ASCII numerals such as '½';
        ' SaveSettingsToProfile then fails to parse them.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub NumberTextboxes_Validating(ByVal sender As Object, _
                                           ByVal e As CancelEventArgs) Handles uiOverlayPositionXAndYXCoordinateTextbox.Validating, _
                                                                               uiOverlayPositionXAndYYCoordinateTextbox.Validating, _
                                                                               uiOverlayPositionFixedOffsetXOffsetTextbox.Validating, _
                                                                               uiOverlayPositionFixedOffsetYOffsetTextbox.Validating
        ' Validating leaves e.Cancel untouched, so focus may leave a box that still has an error;
        ' the problem is shown only through uiErrorProvider and is reported by
        ' ControlSettingsValid.
        Helper.ValidateNumericTextBox(CType(sender, RadTextBox), uiErrorProvider, False)
    End Sub

    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, _
                                            ByVal e As EventArgs) Handles uiOverlayPositionXAndYXCoordinateTextbox.TextChanged, _
                                                                          uiOverlayPositionXAndYYCoordinateTextbox.TextChanged, _
                                                                          uiOverlayPositionFixedOffsetXOffsetTextbox.TextChanged, _
                                                                          uiOverlayPositionFixedOffsetYOffsetTextbox.TextChanged
        ' Runs on every keystroke and also when LoadSettingsFromProfile assigns Text, so the error
        ' marker is updated before listeners are told about the change.
        Helper.ValidateNumericTextBox(CType(sender, RadTextBox), uiErrorProvider, False)
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, _
                                               ByVal e As EventArgs) Handles uiOverlayPositionXAndYXCoordinateTextbox.EnabledChanged, _
                                                                             uiOverlayPositionXAndYYCoordinateTextbox.EnabledChanged, _
                                                                             uiOverlayPositionFixedOffsetXOffsetTextbox.EnabledChanged, _
                                                                             uiOverlayPositionFixedOffsetYOffsetTextbox.EnabledChanged
        ' Re-checks the box whenever a position or grid radio handler enables or disables it, so
        ' its error marker follows the new state.
        Helper.ValidateNumericTextBox(CType(sender, RadTextBox), uiErrorProvider, False)
    End Sub

    Private Sub uiSelectOverlayImageFileTextbox_EnabledChanged(ByVal sender As Object, _
                                                               ByVal e As EventArgs) Handles uiSelectOverlayImageFileTextbox.EnabledChanged
        ' Re-checks the file box when its enabled state changes. ValidateImageOverlayFileTextBox
        ' looks at this control's Enabled, not the text box's.
        ValidateImageOverlayFileTextBox(CType(sender, RadTextBox), uiErrorProvider)
    End Sub

    Private Sub uiSelectOverlayImageFileTextbox_TextChanged(ByVal sender As Object, _
                                                            ByVal e As System.EventArgs) Handles uiSelectOverlayImageFileTextbox.TextChanged
        ' Validation runs before SettingsChanged, so a listener that calls ControlSettingsValid
        ' sees the error state for the new text.
        ValidateImageOverlayFileTextBox(CType(sender, RadTextBox), uiErrorProvider)
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    Private Sub uiSelectOverlayImageFileTextbox_Validating(ByVal sender As System.Object, _
                                                           ByVal e As System.ComponentModel.CancelEventArgs) Handles uiSelectOverlayImageFileTextbox.Validating
        ValidateImageOverlayFileTextBox(CType(sender, RadTextBox), uiErrorProvider)
    End Sub

    Private Sub uiSelectOverlayImageFileBrowseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSelectOverlayImageFileBrowseButton.Click
        Dim theOpenFileDialog As New OpenFileDialog
        ' CheckFileExists and CheckPathExists make the dialog itself refuse names that don't
        ' exist, so a path accepted here normally passes the File.Exists check in
        ' ValidateImageOverlayFileTextBox.
        theOpenFileDialog.CheckFileExists = True
        theOpenFileDialog.CheckPathExists = True
        theOpenFileDialog.Multiselect = False
        theOpenFileDialog.Title = My.Resources.Resource.ImageOverlayOptionsControl_OpenDialogAddOverlayImage
        ' The filter list is built from SupportedImageFormat, and the dialog starts in the folder
        ' last used for adding images.
        theOpenFileDialog.Filter = SupportedImageFormat.GetImageFormats().CreateSupportedImageFormatOpenFilter(True)
        theOpenFileDialog.InitialDirectory = Helper.LastFolderForAddImages

        If theOpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Assigning Text raises uiSelectOverlayImageFileTextbox_TextChanged, which validates
            ' the path and raises SettingsChanged; the explicit raise below makes a second one, so
            ' listeners must tolerate repeated notifications.
            Me.uiSelectOverlayImageFileTextbox.Text = theOpenFileDialog.FileName
            ' The chosen file's folder is stored back in Helper.LastFolderForAddImages, so the
            ' next browse starts there. This only happens when the dialog returns OK.
            Helper.LastFolderForAddImages = Path.GetDirectoryName(theOpenFileDialog.FileName)
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
        ' The dialog is disposed on both the OK and the cancel path once its FileName has been
        ' read.
        theOpenFileDialog.Dispose()
        theOpenFileDialog = Nothing
    End Sub

    Private Sub uiOverlayTransparencyAreasMatchingColorChooseColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayTransparencyAreasMatchingColorChooseColorButton.Click
        Dim theColourPicker As New ColourPickerForm
        ' The label's BackColor is the only store for the transparency colour: the picker starts
        ' from it, and SaveSettingsToProfile reads it back into ImageOverlayTransparencyColor.
        theColourPicker.SelectedColour = uiOverlayTransparencyAreasMatchingColorLabel.BackColor
        If theColourPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor = theColourPicker.SelectedColour
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        ' The picker form is disposed whether or not a colour was accepted.
        theColourPicker.Dispose()
        theColourPicker = Nothing
    End Sub

    Private Sub uiOverlayPositionFixedOffsetRadioButtons_ToggleStateChanged(ByVal sender As System.Object, _
                                                                            ByVal args As StateChangedEventArgs) Handles uiOverlayPositionFixedOffsetTopLeftRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetBottomRightRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetBottomMiddleRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetBottomLeftRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetMiddleRightRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetMiddleLeftRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetTopRightRadioButton.ToggleStateChanged, _
                                                                                                                         uiOverlayPositionFixedOffsetTopMiddleRadioButton.ToggleStateChanged

        ' The nine radios form a 3×3 placement grid. A corner cell keeps both offsets editable, a
        ' middle-column cell disables the X offset, a middle-row cell disables the Y offset, and
        ' the centre cell disables both. This handler does not check which positioning method is
        ' active, so it sets the boxes in X/Y mode too.
        Dim theRadio As RadRadioButton = CType(sender, RadRadioButton)
        If theRadio.ToggleState = Enumerations.ToggleState.On Then
            Select Case theRadio.Name
                Case "uiOverlayPositionFixedOffsetTopLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

                Case "uiOverlayPositionFixedOffsetTopMiddleRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

                Case "uiOverlayPositionFixedOffsetTopRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

                Case "uiOverlayPositionFixedOffsetMiddleLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False

                Case "uiOverlayPositionFixedOffsetMiddleMiddleRadioButton"
                    ' MiddleMiddle centres the overlay on both axes, so neither offset box is
                    ' used.
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False

                Case "uiOverlayPositionFixedOffsetMiddleRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = False

                Case "uiOverlayPositionFixedOffsetBottomLeftRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

                Case "uiOverlayPositionFixedOffsetBottomMiddleRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = False
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

                Case "uiOverlayPositionFixedOffsetBottomRightRadioButton"
                    uiOverlayPositionFixedOffsetXOffsetTextbox.Enabled = True
                    uiOverlayPositionFixedOffsetYOffsetTextbox.Enabled = True

            End Select
            ' As with the other radio groups, only the radio turning On raises SettingsChanged.
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' The handler's name mentions overall transparency, but it is wired to
    ''' uiOverlayMiscellaneousSettingGroupbox. It resizes that group to its content whenever the
    ''' caption changes, for example when ResourceControl assigns the localised text.
    ''' </summary>
    Private Sub uiOverlayOverallTransparencyGroupbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayMiscellaneousSettingGroupbox.TextChanged
        Dim theSettings As New RadGroupBoxGeneralHelper
        theSettings.AutoGrowResizeRadGroupBoxByContent(Me.uiOverlayMiscellaneousSettingGroupbox)
    End Sub

    Private Sub uiOverlayOverallTransparencyPercentageRadSpinEditor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOverlayOverallTransparencyPercentageRadSpinEditor.ValueChanged
        ' The spin editor and the reverse checkbox have no validation of their own; they only
        ' notify the host.
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    Private Sub uiOverlayReverseOverlayCheckbox_ToggleStateChanged(ByVal sender As System.Object, _
                                                                  ByVal args As StateChangedEventArgs) Handles uiOverlayReverseOverlayCheckbox.ToggleStateChanged
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub
#End Region

#Region "Image Setting Control Implementation"

    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        Dim theSaver As New RadGroupBoxGeneralHelper
        ' Every RadGroupBox inside uiFlowLayoutPanel is attached for auto-grow before
        ' ResourceControl runs, so the localised captions set next are assigned to boxes that are
        ' already attached.
        theSaver.AttachAllRadGroupBoxesForAutoGrowResize(Me.uiFlowLayoutPanel)

        ResourceControl()
    End Sub

    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        ' Every caption comes from My.Resources.Resource, so changing the UI language only needs
        ' another call to this method.
        Me.uiSelectOverlayImageFileGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiSelectOverlayImageFileGroupbox
        Me.uiSelectOverlayImageFileBrowseButton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiSelectOverlayImageFileBrowseButton

        Me.uiOverlayTransparencyGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyGroupbox
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAlphaChannelRadiobutton
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorRadiobutton
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorChooseColorButton

        Me.uiOverlayPositionMethodGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodGroupbox
        Me.uiOverlayPositionMethodXAndYRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodXAndYRadiobutton
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton

        Me.uiOverlayPositionXAndYGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYGroupbox
        Me.uiOverlayPositionXAndYXCoordinateLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYXCoordinateLabel
        Me.uiOverlayPositionXAndYYCoordinateLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionXAndYYCoordinateLabel

        Me.uiOverlayPositionFixedOffsetGroupbox.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetGroupbox
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetXOffsetLabel
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Text = My.Resources.Resource.ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetYOffsetLabel

        Me.uiOverlayMiscellaneousSettingGroupbox.Text = My.Resources.Resource.zm4ImageOverlayOptionsControl_uiOverlayMiscellaneousSettingGroupbox
        Me.uiOverlayOverallTransparencyRadLabel.Text = My.Resources.Resource.zm4ImageOverlayOptionsControl_uiOverlayOverallTransparencyGroupbox
        Me.uiOverlayReverseOverlayCheckbox.Text = My.Resources.Resource.zm4ImageOverlayOptionsControl_uiOverlayReverseOverlayCheckbox
    End Sub

    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) _
        Implements MirDotNet.IImageSettingControl.LoadSettingsFromProfile

        ' A missing profile is rejected at once instead of failing later on
        ' theProfile.ImageOverlay.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        Dim theImageOverlayProfile As ProfileSettings.ImageOverlayProfile = theProfile.ImageOverlay
        With theImageOverlayProfile

            ' Neither Select Case here has a Case Else. A value not listed leaves the radios as
            ' they were, and the controls keep whatever the previous profile put there.
            Select Case .ImageOverlayTransparency
                Case ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
                    ' Setting ToggleState to On runs the ToggleStateChanged handlers, which enable
                    ' or disable the dependent controls and raise SettingsChanged, so loading a
                    ' profile fires several notifications.
                    Me.uiOverlayTransparencyAlphaChannelRadiobutton.ToggleState = Enumerations.ToggleState.On
                Case ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
                    Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.ToggleState = Enumerations.ToggleState.On
            End Select
            Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor = theImageOverlayProfile.ImageOverlayTransparencyColor

            ' The method radio is set before the grid radio. Its handler therefore computes the
            ' offset-box states from the grid selection of the previous profile, and the grid
            ' radio's own handler then corrects them below.
            Select Case .ImageOverlayPositioning
                Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                    Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On

                Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                    Me.uiOverlayPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On
            End Select


            ' A negative coordinate means "not set" and is shown as an empty box.
            ' SaveSettingsToProfile turns an empty box back into -1, so -1 round-trips as empty
            ' text.
            If .ImageOverlayPositionX >= 0 Then
                ' ToString with CurrentCulture gives plain digits for a non-negative Integer,
                ' which SaveSettingsToProfile can parse again with InvariantCulture.
                Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = _
                    .ImageOverlayPositionX.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = ""
            End If

            If .ImageOverlayPositionY >= 0 Then
                Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = _
                    .ImageOverlayPositionY.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = ""
            End If

            ' Exactly one grid radio is switched On here; its handler then sets the offset boxes
            ' for that cell.
            Select Case .ImageOverlayPosition
                Case ImageProcessor.Position.BottomLeft
                    Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.BottomMiddle
                    Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.BottomRight
                    Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.MiddleLeft
                    Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.MiddleMiddle
                    Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.MiddleRight
                    Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.TopLeft
                    Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.TopMiddle
                    Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.ToggleState = Enumerations.ToggleState.On

                Case ImageProcessor.Position.TopRight
                    Me.uiOverlayPositionFixedOffsetTopRightRadioButton.ToggleState = Enumerations.ToggleState.On
            End Select

            If .ImageOverlayPositionOffsetX >= 0 Then
                Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = _
                    .ImageOverlayPositionOffsetX.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = ""
            End If

            If .ImageOverlayPositionOffsetY >= 0 Then
                Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = _
                    .ImageOverlayPositionOffsetY.ToString(System.Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = ""
            End If

            ' Assigning the file name runs the file-box TextChanged handler, which checks that the
            ' file exists and raises SettingsChanged.
            Me.uiSelectOverlayImageFileTextbox.Text = .ImageOverlayFileName
            Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Value = .ImageOverlayOverallTransparencyPercentage
            Me.uiOverlayReverseOverlayCheckbox.Checked = .ImageOverlayReverseOverlay

        End With
        theImageOverlayProfile = Nothing

        ' Assigning Text raises TextChanged only when the text actually changes, so after loading
        ' every box is validated explicitly. This keeps the error provider, and so
        ' ControlSettingsValid, in step with the loaded values.
        ValidateAllChildControls()
    End Sub

    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) _
        Implements MirDotNet.IImageSettingControl.SaveSettingsToProfile

        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        Dim theImageOverlayProfile As ProfileSettings.ImageOverlayProfile = theProfile.ImageOverlay
        With theImageOverlayProfile
            ' One scratch variable is shared by all four parses below. It is only assigned to the
            ' profile when TryParse succeeds.
            Dim theParsedValue As Integer
            ' The two transparency radios are checked one after the other. If neither is On, the
            ' profile keeps its previous ImageOverlayTransparency.
            If Me.uiOverlayTransparencyAlphaChannelRadiobutton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayTransparency = ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
            End If

            If Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayTransparency = ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
            End If
            ' The colour is saved in both transparency modes, so it is kept while the
            ' alpha-channel mode is selected.
            .ImageOverlayTransparencyColor = Me.uiOverlayTransparencyAreasMatchingColorLabel.BackColor

            If Me.uiOverlayPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPositioning = ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
            End If

            If Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPositioning = ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
            End If

            ' An empty box is stored as -1, the "not set" value that LoadSettingsFromProfile shows
            ' as empty again. Text that fails to parse is not stored at all, so the profile keeps
            ' its old value. For example, "12" stores 12, "" stores -1, and "½" leaves the field
            ' unchanged.
            If Me.uiOverlayPositionXAndYXCoordinateTextbox.Text <> "" Then
                ' NumberStyles.Integer with InvariantCulture accepts ASCII digits with optional
                ' surrounding white space and a leading sign; other numerals make TryParse return
                ' False.
                If Integer.TryParse(Me.uiOverlayPositionXAndYXCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ImageOverlayPositionX = theParsedValue
            Else
                .ImageOverlayPositionX = -1
            End If

            If Me.uiOverlayPositionXAndYYCoordinateTextbox.Text <> "" Then
                If Integer.TryParse(Me.uiOverlayPositionXAndYYCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ImageOverlayPositionY = theParsedValue
            Else
                .ImageOverlayPositionY = -1
            End If


            ' The nine grid checks assume at most one radio is On; if more were On, the last
            ' matching check here (the top row) would win.
            If Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.BottomLeft
            End If
            If Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.BottomMiddle
            End If
            If Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.BottomRight
            End If

            If Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.MiddleLeft
            End If
            If Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.MiddleMiddle
            End If
            If Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.MiddleRight
            End If


            If Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.TopLeft
            End If
            If Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.TopMiddle
            End If
            If Me.uiOverlayPositionFixedOffsetTopRightRadioButton.ToggleState = Enumerations.ToggleState.On Then
                .ImageOverlayPosition = ImageProcessor.Position.TopRight
            End If

            ' The offsets follow the same empty-to--1 rule as the coordinates. They are saved even
            ' when the active method or grid cell makes one of them unused.
            If Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text <> "" Then
                If Integer.TryParse(Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ImageOverlayPositionOffsetX = theParsedValue
            Else
                .ImageOverlayPositionOffsetX = -1
            End If

            If Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text <> "" Then
                If Integer.TryParse(Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ImageOverlayPositionOffsetY = theParsedValue
            Else
                .ImageOverlayPositionOffsetY = -1
            End If

            ' The file name is saved as typed, even if validation flagged it; callers must use
            ' ControlSettingsValid to tell whether the value is usable.
            .ImageOverlayFileName = Me.uiSelectOverlayImageFileTextbox.Text
            ' Convert.ToInt32 rounds a fractional spin value half to even, so 12.5 is stored as 12
            ' and 13.5 as 14.
            .ImageOverlayOverallTransparencyPercentage = Convert.ToInt32(Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Value)
            .ImageOverlayReverseOverlay = Me.uiOverlayReverseOverlayCheckbox.Checked
        End With
        theImageOverlayProfile = Nothing

    End Sub

    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' A disabled panel always counts as valid, and ValidateImageOverlayFileTextBox also clears
        ' the file error while the panel is disabled.
        If Me.Enabled = False Then Return True

        ' Only the boxes of the active positioning method are checked, so an error left in the
        ' inactive group does not block saving. If neither method radio is On, no numeric box is
        ' checked.
        If Me.uiOverlayPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On Then
            ' Validity is read from the error provider rather than recomputed, so it is only as
            ' current as the last validation run. The event handlers and ValidateAllChildControls
            ' keep it up to date.
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionXAndYXCoordinateTextbox) <> "" Then Return False
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionXAndYYCoordinateTextbox) <> "" Then Return False

        ElseIf Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On Then
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionFixedOffsetXOffsetTextbox) <> "" Then Return False
            If Me.uiErrorProvider.GetError(Me.uiOverlayPositionFixedOffsetYOffsetTextbox) <> "" Then Return False

        End If

        ' The overlay file must pass in every positioning mode.
        If Me.uiErrorProvider.GetError(Me.uiSelectOverlayImageFileTextbox) <> "" Then Return False

        Return True
    End Function

#End Region

#Region "ValidationHelperMethods"
    ''' <summary>
    ''' Internal helper method, applies validation the specified RadTextbox
    ''' </summary>
    Private Sub ValidateImageOverlayFileTextBox(ByVal theTextBox As RadTextBox, _
                                                ByVal theErrorProvider As ErrorProvider)
        ' Either argument may be Nothing; the method then returns without touching any error
        ' state.
        If theTextBox Is Nothing Then Exit Sub
        If theErrorProvider Is Nothing Then Exit Sub

        ' While the panel is disabled, any file error is cleared so no marker is shown.
        If Not Me.Enabled Then
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub
        End If

        ' Text that is empty or only white space gets the "select a file" message; any other text
        ' is passed untrimmed to File.Exists.
        If theTextBox.Text.Trim = "" Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_SelectImageOverlayFile)

        ElseIf Not IO.File.Exists(theTextBox.Text) Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_FileDoesNotExist)

        Else
            theErrorProvider.SetError(theTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs the same checks as the individual event handlers for the four numeric boxes and the
    ''' file box, in one pass; LoadSettingsFromProfile relies on it after filling the controls.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionXAndYXCoordinateTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionXAndYYCoordinateTextbox, Me.uiErrorProvider, False)

        Helper.ValidateNumericTextBox(Me.uiOverlayPositionFixedOffsetXOffsetTextbox, Me.uiErrorProvider, False)
        Helper.ValidateNumericTextBox(Me.uiOverlayPositionFixedOffsetYOffsetTextbox, Me.uiErrorProvider, False)

        Me.ValidateImageOverlayFileTextBox(Me.uiSelectOverlayImageFileTextbox, Me.uiErrorProvider)
    End Sub
#End Region

#Region "Events to Notify Outside Class"
    ''' <summary>
    ''' Raised from almost every edit handler, including those triggered by LoadSettingsFromProfile,
    ''' and sometimes more than once for one user action.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged
#End Region
End Class
