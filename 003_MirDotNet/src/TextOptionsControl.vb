' A settings panel for text drawn onto an image: the text itself, its font and fill, its placement
' (absolute X and Y coordinates, or a nine-point anchor with offsets), its orientation, alignment
' and transparency. LoadSettingsFromProfile copies a profile's TextProfile into the widgets, and
' SaveSettingsToProfile copies them back. The font and fill are held in two fields rather than in
' widgets, because they are edited in separate dialogs. Nearly every edit raises SettingsChanged,
' and the radio-button handlers enable or disable the numeric boxes that the chosen mode uses.
' ControlSettingsValid answers from the error text on uiErrorProvider, the same provider every
' Helper.ValidateNumericTextBox call here receives, so validation has to have run on the boxes
' before the answer means anything.
Imports rg = MirDotNet.My.Resources
Imports System.ComponentModel
Imports Telerik.WinControls

Friend Class TextOptionsControl
    Implements IImageSettingControl

    ''' <summary>
    ''' Raised after any edit that would change what gets saved: dialog choices, radio selections,
    ''' text and numeric box edits, and the transparency value. It carries only empty EventArgs, so
    ''' a listener learns that something changed but not what.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

    ''' <summary>
    ''' Current fill for the text, edited only through FillSelectionForm or replaced by
    ''' LoadSettingsFromProfile. It starts as a new default fill, is shown in the preview control,
    ''' and is the object SaveSettingsToProfile hands to the profile.
    ''' </summary>
    Private _textFontFill As New RennoRix.Fill

    ''' <summary>
    ''' Current font setting, managed the same way as the fill: FontForm or LoadSettingsFromProfile
    ''' replace it, the preview shows it, and SaveSettingsToProfile writes it out.
    ''' </summary>
    Private _textFontSetting As New RennoRix.TextFont

    Private Sub TextOptionsControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Opens the fill dialog seeded with the current fill. Only a confirmed choice replaces the
    ''' field, updates the preview and raises SettingsChanged; a cancel leaves everything as it was
    ''' and raises nothing.
    ''' </summary>
    Private Sub uiTextFontChooseFontColourButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextFontChooseFontColourButton.Click
        Dim selectionFillForm As New FillSelectionForm
        selectionFillForm.SelectedFill = _textFontFill
        selectionFillForm.ShowDialog(Me)

        ' Cancellation is read from the dialog's own HasCanceled property; the DialogResult that
        ' ShowDialog returns is not used.
        If selectionFillForm.HasCanceled = False Then

            'User has selected a setting, so update the control
            _textFontFill = selectionFillForm.SelectedFill
            uiTextFontFillPreviewControl.SelectedFill = _textFontFill
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here,
        ' after SelectedFill has already been read.
        selectionFillForm.Dispose()
        selectionFillForm = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as the fill button, for the font: the dialog starts from _textFontSetting, and
    ''' only a confirmed choice is kept, previewed and announced.
    ''' </summary>
    Private Sub uiTextFontChooseFontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextFontChooseFontButton.Click
        Dim selectionFontForm As New FontForm
        selectionFontForm.SelectedFont = _textFontSetting
        selectionFontForm.ShowDialog(Me)

        If selectionFontForm.HasCanceled = False Then
            'User has selected a setting, so update the control
            _textFontSetting = selectionFontForm.SelectedFont
            uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
            RaiseEvent SettingsChanged(Me, New EventArgs)
        End If
        selectionFontForm.Dispose()
        selectionFontForm = Nothing
    End Sub

    ''' <summary>
    ''' Switches between the two positioning methods by enabling the box group that method uses and
    ''' disabling the other, so only the active method's values can be edited.
    ''' </summary>
    Private Sub uiTextPositionMethodRadiobuttons_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiTextPositionMethodFixedPostionWithOffsetRadiobutton.ToggleStateChanged, uiTextPositionMethodXAndYRadiobutton.ToggleStateChanged


        Dim clickedButton As Telerik.WinControls.UI.RadRadioButton = sender
        ' Radio buttons report a change both when they turn off and when they turn on. This exit
        ' ignores the off half, so each switch is handled, and SettingsChanged raised, once, for
        ' the newly selected button.
        If clickedButton.ToggleState <> Enumerations.ToggleState.On Then Exit Sub
        ' Dispatch is by the control's Name string, so a button renamed in the designer silently
        ' falls out of this Select Case.
        Select Case clickedButton.Name
            Case "uiTextPositionMethodXAndYRadiobutton"
                uiTextPositionXAndYGroupbox.Enabled = True
                uiTextPositionXAndYXCoordinateTextbox.Enabled = True
                uiTextPositionXAndYYCoordinateTextbox.Enabled = True
                uiTextPositionFixedOffsetGroupbox.Enabled = False
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
            Case "uiTextPositionMethodFixedPostionWithOffsetRadiobutton"
                uiTextPositionXAndYGroupbox.Enabled = False
                uiTextPositionXAndYXCoordinateTextbox.Enabled = False
                uiTextPositionXAndYYCoordinateTextbox.Enabled = False
                uiTextPositionFixedOffsetGroupbox.Enabled = True
                ' Re-enabling the offset group does not simply turn both offset boxes on; the
                ' current anchor decides. X stays off for any middle-column anchor (top, middle or
                ' bottom middle), and Y stays off for any middle-row anchor. For example,
                ' MiddleRight gives X on and Y off, and MiddleMiddle gives both off. These rules
                ' must stay in step with uiTextPositionFixedOffsetRadioButtons_ToggleStateChanged.
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = uiTextPositionFixedOffsetTopMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso uiTextPositionFixedOffsetMiddleMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso uiTextPositionFixedOffsetBottomMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = uiTextPositionFixedOffsetMiddleLeftRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso uiTextPositionFixedOffsetMiddleMiddleRadioButton.ToggleState <> Enumerations.ToggleState.On AndAlso uiTextPositionFixedOffsetMiddleRightRadioButton.ToggleState <> Enumerations.ToggleState.On
        End Select
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Lets through only characters that Char.IsNumber accepts, plus control characters. Minus
    ''' signs, decimal separators and letters cannot be typed, while backspace and shortcuts such as
    ''' paste still work. That is why box text can still hold other characters and is parsed with
    ''' TryParse on save.
    ''' </summary>
    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiTextPositionFixedOffsetYOffsetTextbox.KeyPress, uiTextPositionFixedOffsetXOffsetTextbox.KeyPress, uiTextPositionXAndYYCoordinateTextbox.KeyPress, uiTextPositionXAndYXCoordinateTextbox.KeyPress, uiTextOrientationRotateAngleTextBox.KeyPress
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The same five boxes are revalidated on Validating, TextChanged and EnabledChanged, always
    ''' against uiErrorProvider, so the error text ControlSettingsValid reads follows each of these
    ''' events.
    ''' </summary>
    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles uiTextPositionFixedOffsetYOffsetTextbox.Validating, uiTextPositionFixedOffsetXOffsetTextbox.Validating, uiTextPositionXAndYYCoordinateTextbox.Validating, uiTextPositionXAndYXCoordinateTextbox.Validating, uiTextOrientationRotateAngleTextBox.Validating
        Helper.ValidateNumericTextBox(sender, uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Besides revalidating, this raises SettingsChanged, so every keystroke, and every Text
    ''' assignment in LoadSettingsFromProfile that changes the text, produces an event.
    ''' </summary>
    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiTextPositionFixedOffsetYOffsetTextbox.TextChanged, uiTextPositionFixedOffsetXOffsetTextbox.TextChanged, uiTextPositionXAndYYCoordinateTextbox.TextChanged, uiTextPositionXAndYXCoordinateTextbox.TextChanged, uiTextOrientationRotateAngleTextBox.TextChanged
        Helper.ValidateNumericTextBox(sender, uiErrorProvider, False)
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Revalidates when a radio handler switches a box on or off, so the error state follows the
    ''' box's new Enabled value. It raises no SettingsChanged because the radio handlers that flip
    ''' Enabled raise it themselves.
    ''' </summary>
    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiTextPositionFixedOffsetYOffsetTextbox.EnabledChanged, uiTextPositionFixedOffsetXOffsetTextbox.EnabledChanged, uiTextPositionXAndYYCoordinateTextbox.EnabledChanged, uiTextPositionXAndYXCoordinateTextbox.EnabledChanged, uiTextOrientationRotateAngleTextBox.EnabledChanged
        Helper.ValidateNumericTextBox(sender, uiErrorProvider, False)
    End Sub

    ''' <summary>
    ''' Keeps the preview's text in step with the box on every keystroke before announcing the
    ''' change.
    ''' </summary>
    Private Sub uiTextToAddToImageTextbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextToAddToImageTextbox.TextChanged
        uiTextFontFillPreviewControl.SelectedText = uiTextToAddToImageTextbox.Text
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Nine anchor buttons forming a three-by-three grid. The X offset is enabled unless the anchor
    ''' is in the middle column, and the Y offset unless it is in the middle row. The four corners
    ''' keep both offsets, and MiddleMiddle keeps neither.
    ''' </summary>
    Private Sub uiTextPositionFixedOffsetRadioButtons_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiTextPositionFixedOffsetTopRightRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetTopMiddleRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetTopLeftRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetMiddleRightRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetMiddleMiddleRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetMiddleLeftRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetBottomRightRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetBottomMiddleRadioButton.ToggleStateChanged, uiTextPositionFixedOffsetBottomLeftRadioButton.ToggleStateChanged
        Dim clickedButton As Telerik.WinControls.UI.RadRadioButton = sender
        If clickedButton.ToggleState <> Enumerations.ToggleState.On Then Exit Sub
        ' As in the method handler, cases match Name strings, so they must track the designer
        ' names exactly.
        Select Case clickedButton.Name
            Case "uiTextPositionFixedOffsetTopLeftRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            Case "uiTextPositionFixedOffsetTopMiddleRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            Case "uiTextPositionFixedOffsetTopRightRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            Case "uiTextPositionFixedOffsetMiddleLeftRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
            Case "uiTextPositionFixedOffsetMiddleMiddleRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
            Case "uiTextPositionFixedOffsetMiddleRightRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = False
            Case "uiTextPositionFixedOffsetBottomLeftRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            Case "uiTextPositionFixedOffsetBottomMiddleRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = False
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
            Case "uiTextPositionFixedOffsetBottomRightRadioButton"
                uiTextPositionFixedOffsetXOffsetTextbox.Enabled = True
                uiTextPositionFixedOffsetYOffsetTextbox.Enabled = True
        End Select
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Only the free-rotation choice enables the angle box; horizontal and vertical disable it. The
    ''' angle text stays in the box while disabled, so switching back to rotate shows the earlier
    ''' angle, and SaveSettingsToProfile saves that text whichever orientation is chosen.
    ''' </summary>
    Private Sub uiTextOrientationRadiobuttons_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiTextOrientationHorizontalRadiobutton.ToggleStateChanged, uiTextOrientationVerticalRadiobutton.ToggleStateChanged, uiTextOrientationRotateRadiobutton.ToggleStateChanged
        Dim clickedButton As Telerik.WinControls.UI.RadRadioButton = sender
        If clickedButton.ToggleState <> Enumerations.ToggleState.On Then Exit Sub

        Select Case clickedButton.Name

            Case "uiTextOrientationHorizontalRadiobutton"
                uiTextOrientationRotateAngleTextBox.Enabled = False
            Case "uiTextOrientationVerticalRadiobutton"
                uiTextOrientationRotateAngleTextBox.Enabled = False
            Case "uiTextOrientationRotateRadiobutton"
                uiTextOrientationRotateAngleTextBox.Enabled = True
        End Select
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Alignment enables no other widgets. This handler filters out the off toggle and raises
    ''' SettingsChanged; the chosen alignment is read from the three buttons in
    ''' SaveSettingsToProfile.
    ''' </summary>
    Private Sub uiTextAlignmentRadiobuttons_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiTextAlignmentLeftRadiobutton.ToggleStateChanged, uiTextAlignmentCenterRadiobutton.ToggleStateChanged, uiTextAlignmentRightRadiobutton.ToggleStateChanged
        Dim clickedButton As Telerik.WinControls.UI.RadRadioButton = sender
        If clickedButton.ToggleState <> Enumerations.ToggleState.On Then Exit Sub
        Select Case clickedButton.Name

            Case "uiTextAlignmentLeftRadiobutton"

            Case "uiTextAlignmentCenterRadiobutton"

            Case "uiTextAlignmentRightRadiobutton"

        End Select
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' The transparency value is not cached; it is read from the spin editor when saving, so this
    ''' only announces the change.
    ''' </summary>
    Private Sub uiTextTransparencyRadSpinEditor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTextTransparencyRadSpinEditor.ValueChanged
        RaiseEvent SettingsChanged(Me, New EventArgs)
    End Sub

#Region "Public Api Members"

    ''' <summary>
    ''' Prepares the control for use. It hooks the group boxes in uiFlowLayoutPanel into the
    ''' auto-grow resize helper, applies the resource captions, and seeds the preview with the
    ''' current fill, font and text, so the preview shows the defaults before any profile is loaded.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl

        'First Add all radGroupBoxes to the flowlayoutpanel to the autopanelresize helper
        Dim autoPanelResizeHelper As New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper
        autoPanelResizeHelper.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)
        ResourceControl()

        uiTextFontFillPreviewControl.SelectedFill = _textFontFill
        uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
        uiTextFontFillPreviewControl.SelectedText = uiTextToAddToImageTextbox.Text
    End Sub

    ''' <summary>
    ''' Copies each caption from the resource class onto its group box, button, label or radio
    ''' button. Text box contents, toggle states and values are untouched, so calling it again
    ''' changes only captions.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        uiTextToAddToImageGroupbox.Text = rg.Resource.TextOptionsControl_uiTextToAddToImageGroupbox
        uiTextFontSelectionGroupbox.Text = rg.Resource.TextOptionsControl_uiTextFontSelectionGroupbox
        uiTextFontChooseFontButton.Text = rg.Resource.TextOptionsControl_uiTextFontChooseFontButton
        uiTextFontChooseFontColourButton.Text = rg.Resource.TextOptionsControl_uiTextFontChooseFontColourButton
        uiTextPositionMethodGroupbox.Text = rg.Resource.TextOptionsControl_uiTextPositionMethodGroupbox

        uiTextPositionMethodXAndYRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextPositionMethodXAndYRadiobutton
        uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextPositionMethodFixedPostionWithOffsetRadiobutton

        uiTextPositionXAndYGroupbox.Text = rg.Resource.TextOptionsControl_uiTextPositionXAndYGroupbox
        uiTextPositionXAndYXCoordinateLabel.Text = rg.Resource.TextOptionsControl_uiTextPositionXAndYXCoordinateLabel
        uiTextPositionXAndYYCoordinateLabel.Text = rg.Resource.TextOptionsControl_uiTextPositionXAndYYCoordinateLabel

        uiTextPositionFixedOffsetGroupbox.Text = rg.Resource.TextOptionsControl_uiTextPositionFixedOffsetGroupbox
        uiTextPositionFixedOffsetXOffsetLabel.Text = rg.Resource.TextOptionsControl_uiTextPositionFixedOffsetXOffsetLabel
        uiTextPositionFixedOffsetYOffsetLabel.Text = rg.Resource.TextOptionsControl_uiTextPositionFixedOffsetYOffsetLabel

        uiTextOrientationGroupbox.Text = rg.Resource.TextOptionsControl_uiTextOrientationGroupbox
        uiTextOrientationHorizontalRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextOrientationHorizontalRadiobutton
        uiTextOrientationVerticalRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextOrientationVerticalRadiobutton
        uiTextOrientationRotateRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextOrientationRotateRadiobutton

        uiTextAlignmentGroupbox.Text = rg.Resource.TextOptionsControl_uiTextAlignmentGroupbox
        uiTextAlignmentLeftRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextAlignmentLeftRadiobutton
        uiTextAlignmentCenterRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextAlignmentCenterRadiobutton
        uiTextAlignmentRightRadiobutton.Text = rg.Resource.TextOptionsControl_uiTextAlignmentRightRadiobutton

        uiTextTransparencyGroupbox.Text = rg.Resource.TextOptionsControl_uiTextTransparencyGroupbox

    End Sub

    ''' <summary>
    ''' Pushes a profile's text settings into the fields and widgets. Setting each Text and
    ''' ToggleState fires the same handlers as a user edit, so a load raises a burst of
    ''' SettingsChanged events and lets the radio handlers set which boxes are enabled. A null
    ''' profile throws ArgumentNullException; the profile's Text part is used without a check.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile

        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")

        Dim textProfile As ProfileSettings.TextProfile = theProfile.Text

        ' Text to add to image
        uiTextToAddToImageTextbox.Text = textProfile.TextText

        ' Text font fill
        _textFontFill = textProfile.TextFontFill
        ' Replacing the fields does not notify the preview, so it is updated here directly. Its
        ' text is set as well, which covers a box that already held the same text, where
        ' TextChanged does not fire.
        _textFontSetting = textProfile.TextFontSetting
        uiTextFontFillPreviewControl.SelectedFill = _textFontFill
        uiTextFontFillPreviewControl.SelectedFont = _textFontSetting
        uiTextFontFillPreviewControl.SelectedText = textProfile.TextText

        ' Text Positioning
        Select Case textProfile.TextPositioning
            ' A stored method matching neither case leaves the method radio buttons as they were.
            Case ProcessingControlEnum.TextPositioningMethod.PositionWithOffset
                uiTextPositionMethodFixedPostionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On
            Case ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
                uiTextPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On
        End Select

        ' A negative coordinate is shown as an empty box, and SaveSettingsToProfile turns an empty
        ' box back into -1, so the value round-trips: -1 loads as "" and saves as -1, while 25
        ' loads as "25" and saves as 25.
        If textProfile.TextPositionX >= 0 Then
            uiTextPositionXAndYXCoordinateTextbox.Text = textProfile.TextPositionX.ToString(System.Globalization.CultureInfo.CurrentCulture)
        Else
            uiTextPositionXAndYXCoordinateTextbox.Text = ""
        End If

        If textProfile.TextPositionY >= 0 Then
            uiTextPositionXAndYYCoordinateTextbox.Text = textProfile.TextPositionY.ToString(System.Globalization.CultureInfo.CurrentCulture)
        Else
            uiTextPositionXAndYYCoordinateTextbox.Text = ""
        End If

        ' Turning one anchor on turns the previously selected one off and runs the anchor handler,
        ' which sets the offset boxes' Enabled state. If the stored anchor is already selected, no
        ' event fires and the boxes keep their current state.
        Select Case textProfile.TextPosition
            Case RennoRix.ImageProcessor.Position.BottomLeft
                uiTextPositionFixedOffsetBottomLeftRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.BottomMiddle
                uiTextPositionFixedOffsetBottomMiddleRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.BottomRight
                uiTextPositionFixedOffsetBottomRightRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.MiddleLeft
                uiTextPositionFixedOffsetMiddleLeftRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.MiddleMiddle
                uiTextPositionFixedOffsetMiddleMiddleRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.MiddleRight
                uiTextPositionFixedOffsetMiddleRightRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.TopLeft
                uiTextPositionFixedOffsetTopLeftRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.TopMiddle
                uiTextPositionFixedOffsetTopMiddleRadioButton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Position.TopRight
                uiTextPositionFixedOffsetTopRightRadioButton.ToggleState = Enumerations.ToggleState.On
        End Select

        ' Offsets follow the same rule as the coordinates: negative values load as empty text and
        ' save back as -1.
        If textProfile.TextPositionOffsetX >= 0 Then
            uiTextPositionFixedOffsetXOffsetTextbox.Text = textProfile.TextPositionOffsetX.ToString(System.Globalization.CultureInfo.CurrentCulture)
        Else
            uiTextPositionFixedOffsetXOffsetTextbox.Text = ""
        End If

        If textProfile.TextPositionOffsetY >= 0 Then
            uiTextPositionFixedOffsetYOffsetTextbox.Text = textProfile.TextPositionOffsetY.ToString(System.Globalization.CultureInfo.CurrentCulture)
        Else
            uiTextPositionFixedOffsetYOffsetTextbox.Text = ""
        End If

        'TextOrientation
        uiTextOrientationRotateAngleTextBox.Text = textProfile.TextOrientationFreeAngle.ToString(System.Globalization.CultureInfo.CurrentCulture)

        ' Unlike the coordinates, the free angle is written to its box whatever its sign. Each
        ' orientation case also sets the angle box's Enabled state directly, which covers a button
        ' that was already on and so fires no toggle event.
        Select Case textProfile.TextOrientation
            Case RennoRix.ImageProcessor.Orientation.Horizontal
                uiTextOrientationHorizontalRadiobutton.ToggleState = Enumerations.ToggleState.On
                uiTextOrientationRotateAngleTextBox.Enabled = False
            Case RennoRix.ImageProcessor.Orientation.Vertical
                uiTextOrientationVerticalRadiobutton.ToggleState = Enumerations.ToggleState.On
                uiTextOrientationRotateAngleTextBox.Enabled = False
            Case RennoRix.ImageProcessor.Orientation.FreeAngle
                uiTextOrientationRotateRadiobutton.ToggleState = Enumerations.ToggleState.On
                uiTextOrientationRotateAngleTextBox.Enabled = True
        End Select

        'TextAlignment
        Select Case textProfile.TextAlignment
            Case RennoRix.ImageProcessor.Alignment.Left
                uiTextAlignmentLeftRadiobutton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Alignment.Center
                uiTextAlignmentCenterRadiobutton.ToggleState = Enumerations.ToggleState.On
            Case RennoRix.ImageProcessor.Alignment.Right
                uiTextAlignmentRightRadiobutton.ToggleState = Enumerations.ToggleState.On
        End Select

        'TextTransparency
        uiTextTransparencyRadSpinEditor.Value = textProfile.TextFontTransparencyPercentage
        textProfile = Nothing

        ' Runs validation over all five numeric boxes explicitly. A box whose loaded text equals
        ' what it already held raises no TextChanged and would otherwise keep its old error state
        ' for ControlSettingsValid.
        ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' The reverse of LoadSettingsFromProfile: widget and field state is written into the profile's
    ''' TextProfile. Each radio group is saved through a chain of independent If statements, so if
    ''' no button in a group is on, the profile keeps its previous value for that setting.
    ''' </summary>
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then Throw New ArgumentNullException("theProfile")
        Dim textProfile As ProfileSettings.TextProfile = theProfile.Text

        textProfile.TextText = uiTextToAddToImageTextbox.Text
        textProfile.TextFontFill = _textFontFill
        textProfile.TextFontSetting = _textFontSetting

        If uiTextPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPositioning = ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
        If uiTextPositionMethodFixedPostionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPositioning = ProcessingControlEnum.TextPositioningMethod.PositionWithOffset

        If uiTextPositionXAndYXCoordinateTextbox.Text <> "" Then
            ' Text that is not a whole number, such as pasted text, leaves the profile's value. An
            ' empty box is saved as -1 instead of being converted.
            Dim positionX As Integer
            If Integer.TryParse(uiTextPositionXAndYXCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, positionX) Then textProfile.TextPositionX = positionX
        Else
            textProfile.TextPositionX = -1
        End If

        ' The Y coordinate follows the same rules as X: an empty box saves -1, and text that fails
        ' to parse leaves the stored value unchanged.
        If uiTextPositionXAndYYCoordinateTextbox.Text <> "" Then
            Dim positionY As Integer
            If Integer.TryParse(uiTextPositionXAndYYCoordinateTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, positionY) Then textProfile.TextPositionY = positionY
        Else
            textProfile.TextPositionY = -1
        End If

        If uiTextPositionFixedOffsetBottomLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.BottomLeft
        If uiTextPositionFixedOffsetBottomMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.BottomMiddle
        If uiTextPositionFixedOffsetBottomRightRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.BottomRight
        If uiTextPositionFixedOffsetMiddleLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.MiddleLeft
        If uiTextPositionFixedOffsetMiddleMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.MiddleMiddle
        If uiTextPositionFixedOffsetMiddleRightRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.MiddleRight
        If uiTextPositionFixedOffsetTopLeftRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.TopLeft
        If uiTextPositionFixedOffsetTopMiddleRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.TopMiddle
        If uiTextPositionFixedOffsetTopRightRadioButton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextPosition = RennoRix.ImageProcessor.Position.TopRight

        ' Offsets are saved even when their box is disabled or the X and Y method is active, so
        ' the profile keeps the values of both positioning methods.
        If uiTextPositionFixedOffsetXOffsetTextbox.Text <> "" Then
            Dim offsetX As Integer
            If Integer.TryParse(uiTextPositionFixedOffsetXOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, offsetX) Then textProfile.TextPositionOffsetX = offsetX
        Else
            textProfile.TextPositionOffsetX = -1
        End If

        If uiTextPositionFixedOffsetYOffsetTextbox.Text <> "" Then
            Dim offsetY As Integer
            If Integer.TryParse(uiTextPositionFixedOffsetYOffsetTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, offsetY) Then textProfile.TextPositionOffsetY = offsetY
        Else
            textProfile.TextPositionOffsetY = -1
        End If


        If uiTextOrientationHorizontalRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextOrientation = RennoRix.ImageProcessor.Orientation.Horizontal
        If uiTextOrientationVerticalRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextOrientation = RennoRix.ImageProcessor.Orientation.Vertical
        If uiTextOrientationRotateRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextOrientation = RennoRix.ImageProcessor.Orientation.FreeAngle

        ' The free angle saves 0, not -1, for an empty box, and it is saved whatever orientation
        ' is selected.
        If uiTextOrientationRotateAngleTextBox.Text <> "" Then
            Dim freeAngle As Integer
            If Integer.TryParse(uiTextOrientationRotateAngleTextBox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, freeAngle) Then textProfile.TextOrientationFreeAngle = freeAngle
        Else
            textProfile.TextOrientationFreeAngle = 0
        End If

        If uiTextAlignmentLeftRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextAlignment = RennoRix.ImageProcessor.Alignment.Left
        If uiTextAlignmentCenterRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextAlignment = RennoRix.ImageProcessor.Alignment.Center
        If uiTextAlignmentRightRadiobutton.ToggleState = Enumerations.ToggleState.On Then textProfile.TextAlignment = RennoRix.ImageProcessor.Alignment.Right

        ' CInt rounds a fractional spin value to the nearest integer, with ties going to the even
        ' number: 12.5 becomes 12 and 13.5 becomes 14.
        textProfile.TextFontTransparencyPercentage = CInt(uiTextTransparencyRadSpinEditor.Value)
        textProfile = Nothing

    End Sub

    ''' <summary>
    ''' Reports whether the current entries can be saved, judged only from the error text
    ''' uiErrorProvider holds for each box. Only the two boxes of the selected positioning method
    ''' are checked, so an error in the other method's boxes does not make the result False.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        'Return the enabled state of the control so that if the control is not enabled, the conrol will validate as true.
        If Me.Enabled = False Then Return True

        ' When neither positioning method is on, no coordinate or offset box is checked at all.
        If uiTextPositionMethodXAndYRadiobutton.ToggleState = Enumerations.ToggleState.On Then
            If uiErrorProvider.GetError(uiTextPositionXAndYXCoordinateTextbox) <> "" Then Return False
            If uiErrorProvider.GetError(uiTextPositionXAndYYCoordinateTextbox) <> "" Then Return False
        ElseIf uiTextPositionMethodFixedPostionWithOffsetRadiobutton.ToggleState = Enumerations.ToggleState.On Then
            If uiErrorProvider.GetError(uiTextPositionFixedOffsetXOffsetTextbox) <> "" Then Return False
            If uiErrorProvider.GetError(uiTextPositionFixedOffsetYOffsetTextbox) <> "" Then Return False
        End If

        ' The angle box is checked even when it is disabled for horizontal or vertical text, so an
        ' error recorded there still makes the result False.
        If uiErrorProvider.GetError(uiTextOrientationRotateAngleTextBox) <> "" Then Return False
        Return True
    End Function

#End Region

#Region "Private Helper Functions"

    ''' <summary>
    ''' Validates all the child controls of this control.
    ''' </summary>
    Private Sub ValidateAllChildControls()
        ' Uses the same calls and the same provider as the per-box event handlers, so after a load
        ' the error state matches the newly loaded text in every box.
        Helper.ValidateNumericTextBox(uiTextPositionXAndYXCoordinateTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiTextPositionXAndYYCoordinateTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiTextPositionFixedOffsetXOffsetTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiTextPositionFixedOffsetYOffsetTextbox, uiErrorProvider, False)
        Helper.ValidateNumericTextBox(uiTextOrientationRotateAngleTextBox, uiErrorProvider, False)
    End Sub

#End Region

End Class
