Imports RennoRix
Imports MirDotNet.ProfileSettings

Partial Friend Class BorderOptionsControl
    Implements IImageSettingControl

    ''' <summary>
    ''' Raised when a size text changes, when a fill is accepted in the dialog, and when the border
    ''' option is switched on.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    ''' <summary>
    ''' Both fills start as new instances. The previews and the fill dialog therefore have a Fill
    ''' before any profile is loaded.
    ''' </summary>
    Private _borderFill As New Fill
    Private _borderTwoFill As New Fill

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub BorderOptionsControl_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub

#Region "TextBox Validation"

    ''' <summary>
    ''' Restricts key press events to numbers or control characters
    ''' e.g. backspace
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event Args</param>
    ''' <remarks></remarks>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiSizeTopTextbox.KeyPress, uiSizeRightTextbox.KeyPress, uiSizeLeftTextbox.KeyPress, uiSizeBottomTextbox.KeyPress, uiSizeTopTextbox2.KeyPress, uiSizeRightTextbox2.KeyPress, uiSizeLeftTextbox2.KeyPress, uiSizeBottomTextbox2.KeyPress
        ' Char.IsNumber accepts any Unicode number character, not only 0 to 9. Pasted text never
        ' passes through KeyPress, so the TextChanged and Validating handlers check the content
        ' again.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the validating events for the numeric textboxes. The validation checks that the textbox is empty or has a number in.
    ''' If the textbox is empty or has a number in the error provider is cleared. If it has something else in the error provider
    ''' is populated.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Adapted from ResizeOptionControl.vb</remarks>
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiSizeTopTextbox.Validating, uiSizeRightTextbox.Validating, uiSizeLeftTextbox.Validating, uiSizeBottomTextbox.Validating, uiSizeTopTextbox2.Validating, uiSizeRightTextbox2.Validating, uiSizeLeftTextbox2.Validating, uiSizeBottomTextbox2.Validating
        Helper.ValidateNumericTextBox(DirectCast(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Handles the text changed event for the numeric textboxes. The validation checks that the textbox is empty or has a number in.
    ''' If the textbox is empty or has a number in the error provider is cleared. If it has something else in the error provider
    ''' is populated.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizeTopTextbox.TextChanged, uiSizeRightTextbox.TextChanged, uiSizeLeftTextbox.TextChanged, uiSizeBottomTextbox.TextChanged, uiSizeTopTextbox2.TextChanged, uiSizeRightTextbox2.TextChanged, uiSizeLeftTextbox2.TextChanged, uiSizeBottomTextbox2.TextChanged
        Helper.ValidateNumericTextBox(DirectCast(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, False)
        ' Setting Text in code also raises TextChanged when the value differs.
        ' LoadSettingsFromProfile can therefore raise SettingsChanged up to eight times.
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Used to handle the enable/disable method, as some property and method arguments change with enabled/disabled state
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizeTopTextbox.EnabledChanged, uiSizeRightTextbox.EnabledChanged, uiSizeLeftTextbox.EnabledChanged, uiSizeBottomTextbox.EnabledChanged, uiSizeTopTextbox2.EnabledChanged, uiSizeRightTextbox2.EnabledChanged, uiSizeLeftTextbox2.EnabledChanged, uiSizeBottomTextbox2.EnabledChanged
        ' Toggling uiBorderTwoGroupbox.Enabled changes the effective state of its child text
        ' boxes, so their error state is recomputed here too.
        Helper.ValidateNumericTextBox(DirectCast(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, False)
    End Sub

#End Region

    Private Sub uiBorderColourChooseColourButton_Click(sender As System.Object, e As System.EventArgs) Handles uiBorderColorChooseColorButton.Click
        ' Load and show new instance of fill selection form
        Dim newfillselectionform As New FillSelectionForm
        ' _borderFill is replaced only when the dialog is not cancelled. On cancel the preview and
        ' the saved fill keep their previous value.
        newfillselectionform.SelectedFill = _borderFill
        ' Cast as form then use showdialog - has to be shown as a dialogue, showing as container doesn't work correctly as it has to minimise and maximise with the container form as a parent
        newfillselectionform.ShowDialog(Me)

        ' Check cancelled property
        If newfillselectionform.HasCanceled = False Then
            ' Set Variable
            _borderFill = newfillselectionform.SelectedFill
            ' Update Preview
            uiBorderColorFillPreviewControl.SelectedFill = _borderFill
            'raise setting changed event
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
        ' disposed here.
        newfillselectionform.Dispose()
        newfillselectionform = Nothing
    End Sub

    Private Sub uiBorderColorFillPreviewControl_DoubleClick(sender As Object, e As System.EventArgs) Handles uiBorderColorFillPreviewControl.DoubleClick
        ' The click handler uses neither argument, so Nothing is passed for both.
        uiBorderColourChooseColourButton_Click(Nothing, Nothing)
    End Sub

    Private Sub uiBorderColourChooseColourButton2_Click(sender As System.Object, e As System.EventArgs) Handles uiBorderColorChooseColorButton2.Click
        ' Load and show new instance of fill selection form
        Dim newfillselectionform As New FillSelectionForm
        ' _borderTwoFill is replaced only when the dialog is not cancelled. On cancel the preview
        ' and the saved fill keep their previous value.
        newfillselectionform.SelectedFill = _borderTwoFill
        ' Cast as form then use showdialog - has to be shown as a dialogue, showing as container doesn't work correctly as it has to minimise and maximise with the container form as a parent
        newfillselectionform.ShowDialog(Me)

        ' Check cancelled property
        If newfillselectionform.HasCanceled = False Then
            ' Set Variable
            _borderTwoFill = newfillselectionform.SelectedFill
            ' Update Preview
            uiBorderColorFillPreviewControl2.SelectedFill = _borderTwoFill
            'raise setting changed event
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        newfillselectionform.Dispose()
        newfillselectionform = Nothing
    End Sub

    Private Sub uiBorderColorFillPreviewControl2_DoubleClick(sender As Object, e As System.EventArgs) Handles uiBorderColorFillPreviewControl2.DoubleClick
        ' The click handler uses neither argument, so Nothing is passed for both.
        uiBorderColourChooseColourButton2_Click(Nothing, Nothing)
    End Sub

    Private Sub uiResizingMethodRadiobuttons_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiBorderOptionsOneBorderRadiobutton.ToggleStateChanged, uiBorderOptionsTwoBordersRadiobutton.ToggleStateChanged
        Dim thisradiobutton As Telerik.WinControls.UI.RadRadioButton = DirectCast(sender, Telerik.WinControls.UI.RadRadioButton)

        ' Switching options turns one button off and the other on. Acting only on the On state
        ' raises SettingsChanged once per switch instead of twice.
        If thisradiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            ' Matching is by control name with no Case Else. Renaming either radio button in the
            ' designer silently stops Border Two from being enabled or disabled.
            Select Case thisradiobutton.Name
                Case "uiBorderOptionsOneBorderRadiobutton"
                    ' Border Two is disabled exactly while One Border is selected.
                    ' ControlSettingsValid relies on this to skip Border Two errors.
                    uiBorderTwoGroupbox.Enabled = False
                Case "uiBorderOptionsTwoBordersRadiobutton"
                    uiBorderTwoGroupbox.Enabled = True
            End Select

            'raise setting changed event
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
    End Sub

#Region "Interface Methods"

    ''' <summary>
    ''' Shows the starting fills in both previews, replacing the designer's Nothing.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' Initialize as interface so that we always use the correct methods
        ' Set groupboxes to auto grow
        Dim groupboximplementer As TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper = New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper
        groupboximplementer.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)

        ' Load Resources
        ResourceControl()

        ' Clear default fill in preview box
        uiBorderColorFillPreviewControl.SelectedFill = _borderFill

        ' Clear default fill in preview box
        uiBorderColorFillPreviewControl2.SelectedFill = _borderTwoFill
    End Sub

    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
#Region "Set Text Values to Language Resources"
        ' Note: The group box control will not resize correctly if text is larger than initial text
        uiBorderOneGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiBorderSizeGroupbox
        ' Both borders use the same label resources, so their side labels always read alike.
        uiSizeTopLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeTopLabel
        uiSizeBottomLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeBottomLabel
        uiSizeLeftLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeLeftLabel
        uiSizeRightLabel.Text = My.Resources.Resource.BorderOptionsControl_uiSizeRightLabel
        uiBorderColorChooseColorButton.Text = My.Resources.Resource.BorderOptionsControl_uiBorderColorChooseColorButton

        ' uiBorderTwoGroupbox.Text is set again further down from a different resource, and that
        ' later value is the one shown.
        uiBorderTwoGroupbox.Text = My.Resources.Resource.BorderOptionsControl_uiBorderSizeGroupbox
        uiSizeTopLabel2.Text = My.Resources.Resource.BorderOptionsControl_uiSizeTopLabel
        uiSizeBottomLabel2.Text = My.Resources.Resource.BorderOptionsControl_uiSizeBottomLabel
        uiSizeLeftLabel2.Text = My.Resources.Resource.BorderOptionsControl_uiSizeLeftLabel
        uiSizeRightLabel2.Text = My.Resources.Resource.BorderOptionsControl_uiSizeRightLabel
        uiBorderColorChooseColorButton2.Text = My.Resources.Resource.BorderOptionsControl_uiBorderColorChooseColorButton

        uiBorderOptionsGroupbox.Text = My.Resources.Resource.zm4BorderOptionsControl_uiBorderOptionsGroupbox
        uiBorderOptionsOneBorderRadiobutton.Text = My.Resources.Resource.zm4BorderOptionsControl_uiBorderOptionsOneBorderRadiobutton
        uiBorderOptionsTwoBordersRadiobutton.Text = My.Resources.Resource.zm4BorderOptionsControl_uiBorderOptionsTwoBordersRadiobutton
        uiBorderOneGroupbox.Text = My.Resources.Resource.zm4BorderOptionsControl_uiBorderOneGroupbox
        uiBorderTwoGroupbox.Text = My.Resources.Resource.zm4BorderOptionsControl_uiBorderTwoGroupbox
#End Region
    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException for a missing profile. A blank size box stands for -1.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If


        With theProfile.Border
            ' A value other than One or Two leaves both radio buttons as they were. Setting one to
            ' On turns the other off and runs the toggle handler, which sets Border Two's enabled
            ' state.
            Select Case .BorderTypeOption
                Case ProcessingControlEnum.BorderOption.One
                    uiBorderOptionsOneBorderRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Case ProcessingControlEnum.BorderOption.Two
                    uiBorderOptionsTwoBordersRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            End Select

            ' -1 is used to represent a side without a border, but setting to blank in the textbox, so compare here
            uiSizeBottomTextbox.Text = If(.BorderOneBottom >= 0, .BorderOneBottom.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            ' Any negative value, not only -1, shows as blank and is saved back as -1. For
            ' example, -5 loads as "" and saves as -1.
            uiSizeLeftTextbox.Text = If(.BorderOneLeft >= 0, .BorderOneLeft.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            uiSizeRightTextbox.Text = If(.BorderOneRight >= 0, .BorderOneRight.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            ' Non-negative integers format with no separators, so the text reads back unchanged
            ' under InvariantCulture on save.
            uiSizeTopTextbox.Text = If(.BorderOneTop >= 0, .BorderOneTop.ToString(System.Globalization.CultureInfo.CurrentCulture), "")


            _borderFill = .BorderOneFill
            uiBorderColorFillPreviewControl.SelectedFill = _borderFill

            ' -1 is used to represent a side without a border, but setting to blank in the textbox, so compare here
            uiSizeBottomTextbox2.Text = If(.BorderTwoBottom >= 0, .BorderTwoBottom.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            uiSizeLeftTextbox2.Text = If(.BorderTwoLeft >= 0, .BorderTwoLeft.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            uiSizeRightTextbox2.Text = If(.BorderTwoRight >= 0, .BorderTwoRight.ToString(System.Globalization.CultureInfo.CurrentCulture), "")
            uiSizeTopTextbox2.Text = If(.BorderTwoTop >= 0, .BorderTwoTop.ToString(System.Globalization.CultureInfo.CurrentCulture), "")

            _borderTwoFill = .BorderTwoFill
            uiBorderColorFillPreviewControl2.SelectedFill = _borderTwoFill

        End With

        ' TextChanged fires only for boxes whose text actually changed. Re-checking all eight
        ' boxes refreshes error marks left over from earlier input.
        ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' Throws ArgumentNullException for a missing profile. Each empty size box is stored as -1.
    ''' </summary>
    Public Sub SaveSettingsToProfile(theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        'Save setup
        With theProfile.Border

            ' If neither radio button is On, BorderTypeOption keeps whatever value the profile
            ' already had.
            If uiBorderOptionsOneBorderRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .BorderTypeOption = ProcessingControlEnum.BorderOption.One
            End If

            If uiBorderOptionsTwoBordersRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .BorderTypeOption = ProcessingControlEnum.BorderOption.Two
            End If

            Dim theParsedValue As Integer
            If uiSizeBottomTextbox.Text <> "" Then
                ' Text that is not an integer, such as pasted text, leaves the profile's value. Only an
                ' empty box is turned into -1. MaxLength of 3 limits typed entries to at most 999.
                If Integer.TryParse(uiSizeBottomTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderOneBottom = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderOneBottom = -1
            End If
            If uiSizeLeftTextbox.Text <> "" Then
                If Integer.TryParse(uiSizeLeftTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderOneLeft = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderOneLeft = -1
            End If
            If uiSizeRightTextbox.Text <> "" Then
                If Integer.TryParse(uiSizeRightTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderOneRight = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderOneRight = -1
            End If
            If uiSizeTopTextbox.Text <> "" Then
                If Integer.TryParse(uiSizeTopTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderOneTop = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderOneTop = -1
            End If

            .BorderOneFill = _borderFill

            ' Border Two sizes and fill are written whatever the border option. A profile keeps
            ' them while One Border is selected, and text that is not an integer leaves the
            ' profile's value, as for Border One.
            If uiSizeBottomTextbox2.Text <> "" Then
                If Integer.TryParse(uiSizeBottomTextbox2.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderTwoBottom = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderTwoBottom = -1
            End If
            If uiSizeLeftTextbox2.Text <> "" Then
                If Integer.TryParse(uiSizeLeftTextbox2.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderTwoLeft = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderTwoLeft = -1
            End If
            If uiSizeRightTextbox2.Text <> "" Then
                If Integer.TryParse(uiSizeRightTextbox2.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderTwoRight = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderTwoRight = -1
            End If
            If uiSizeTopTextbox2.Text <> "" Then
                If Integer.TryParse(uiSizeTopTextbox2.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .BorderTwoTop = theParsedValue
            Else
                ' -1 is used to represent a side without a border, but setting to blank in the textbox, so set here
                .BorderTwoTop = -1
            End If

            .BorderTwoFill = _borderTwoFill
        End With


    End Sub

    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' Validity comes only from the error provider's current messages, so it depends on the
        ' Validating and TextChanged handlers having run.
        If Not Me.Enabled Then
            ' If control is not enabled, then any settings cannot be entered or changed, so they must be correct
            Return True
        Else
            If uiErrorProvider.GetError(uiSizeBottomTextbox) <> "" Then Return False
            If uiErrorProvider.GetError(uiSizeLeftTextbox) <> "" Then Return False
            If uiErrorProvider.GetError(uiSizeRightTextbox) <> "" Then Return False
            If uiErrorProvider.GetError(uiSizeTopTextbox) <> "" Then Return False

            ' Border Two errors do not block saving while One Border is selected.
            If uiBorderTwoGroupbox.Enabled Then
                If uiErrorProvider.GetError(uiSizeBottomTextbox2) <> "" Then Return False
                If uiErrorProvider.GetError(uiSizeLeftTextbox2) <> "" Then Return False
                If uiErrorProvider.GetError(uiSizeRightTextbox2) <> "" Then Return False
                If uiErrorProvider.GetError(uiSizeTopTextbox2) <> "" Then Return False
            End If

            Return True
        End If
    End Function


#End Region

    ''' <summary>
    ''' Re-applies the numeric check to all eight size boxes regardless of their current enabled
    ''' state.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        Helper.ValidateNumericTextBox(uiSizeBottomTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeLeftTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeRightTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeTopTextbox, uiErrorProvider, False)

        Helper.ValidateNumericTextBox(uiSizeBottomTextbox2, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeLeftTextbox2, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeRightTextbox2, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiSizeTopTextbox2, uiErrorProvider, False)
    End Sub

End Class
