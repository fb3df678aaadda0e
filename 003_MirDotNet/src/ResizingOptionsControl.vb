' Binds a profile's resizing settings to a Telerik options panel: eight radio buttons choose the
' resize method, four numeric boxes hold width, height, percentage and dimension, and a preview
' shows the background fill. LoadSettingsFromProfile pushes the profile into the controls. Setting
' a radio button or box text there fires the toggle and text handlers, which enable only the boxes
' the chosen method uses, revalidate them and raise SettingsChanged. SaveSettingsToProfile reads
' the controls back into the same profile section. The _backgroundFill field holds the fill used
' by load, save, the fill dialog and the preview. ControlSettingsValid only reads the error texts
' left on uiErrorProvider, so it reflects the latest validation pass.
Imports RennoRix
Imports MirDotNet.ProfileSettings
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' Resizing Options Setting User Control
''' </summary>
''' <remarks></remarks>
Friend Class ResizingOptionsControl

	Implements IImageSettingControl

#Region "Privates"

	''' <summary>
	''' Starts as a new Fill so the preview has something to show before any profile is loaded. Load
	''' replaces it with the profile's fill, and a confirmed fill dialog replaces it with the
	''' dialog's choice.
	''' </summary>
	Private _backgroundFill As New Fill

#End Region

#Region "IImageSettingControl"

	''' <summary>
	''' Initialize the control's controls properties
	''' </summary>
	''' <remarks></remarks>
	Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl

		' The helper receives the flow layout panel so it can act on the group boxes inside it.
		' This runs before the captions are set.
		Dim _flowLayout As New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper()
		_flowLayout.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)

		'resource
		ResourceControl()

		'init
		uiResizingBackgroundColorFillPreviewControl.SelectedFill = _backgroundFill

	End Sub

	''' <summary>
	''' Resource the controls' captions
	''' </summary>
	''' <remarks></remarks>
	Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl

		uiResizingMethodGroupbox.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodGroupbox
		uiResizingMethodHeightWidthRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodHeightWidthRadiobutton
		uiResizingMethodPercentageRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodPercentageRadiobutton
		uiResizingMethodScaleHeightRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleHeightRadiobutton
		uiResizingMethodScaleWidthRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleWidthRadiobutton
		uiResizingMethodMaximumSizeRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodMaximumSizeRadiobutton
		uiResizingMethodWithinDimensionsRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodWithinDimensionsRadiobutton
		uiResizingMethodScaleByLargestDimensionRadiobutton.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingMethodScaleByLargestDimensionRadiobutton

		uiResizingSizeGroupbox.Text = My.Resources.Resource.ResizingOptionsControl_uiResizingSizeGroupbox
		uiSizeWidthLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeWidthLabel
		uiSizeHeightLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeHeightLabel
		uiSizePercentageLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizePercentageLabel
		uiSizeDimensionLabel.Text = My.Resources.Resource.ResizingOptionsControl_uiSizeDimensionLabel

		uiResizingBackgroundColorGroupbox.Text = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingBackgroundColorGroupbox
		uiResizingBackgroundColorChooseColorButton.Text = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingBackgroundColorChooseColorButton
		uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Text = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton

	End Sub

	''' <summary>
	''' Load user settings from profile
	''' </summary>
	''' <param name="theProfile">The profile</param>
	''' <remarks></remarks>
	Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile

		'arguments
		If (theProfile Is Nothing) Then
			Throw New ArgumentNullException("theProfile")
		End If

		'main
		With theProfile.Resizing
			' Turning a button On fires uiResizingMethodRadiobuttons_ToggleStateChanged, so the
			' right boxes are enabled as a side effect of loading. A method value not listed here
			' leaves every button as it was.
			Select Case .ResizeMethod
				Case ProcessingControlEnum.ResizingMethod.HeightAndWidth
					uiResizingMethodHeightWidthRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.MaximumSize
					uiResizingMethodMaximumSizeRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.Percentage
					uiResizingMethodPercentageRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.ScaleByLargestDimension
					uiResizingMethodScaleByLargestDimensionRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.ScaleHeight
					uiResizingMethodScaleHeightRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.ScaleWidth
					uiResizingMethodScaleWidthRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.WithinDimensions
					uiResizingMethodWithinDimensionsRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
				Case ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground
					uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
			End Select

			' Negative values mean "not set" and show as an empty box. For example, a
			' ResizeDimension of -1 gives "" and 250 gives "250". Each Text assignment fires
			' NumberTextboxes_TextChanged, which validates the box and raises SettingsChanged.
			If (.ResizeDimension >= 0) Then
				uiSizeDimensionTextbox.Text = .ResizeDimension.ToString(Globalization.CultureInfo.CurrentCulture)
			Else
				uiSizeDimensionTextbox.Text = ("")
			End If

			If (.ResizeHeight >= 0) Then
				uiSizeHeightTextbox.Text = .ResizeHeight.ToString(Globalization.CultureInfo.CurrentCulture)
			Else
				uiSizeHeightTextbox.Text = ("")
			End If

			If (.ResizePercentage >= 0) Then
				uiSizePercentageTextbox.Text = .ResizePercentage.ToString(Globalization.CultureInfo.CurrentCulture)
			Else
				uiSizePercentageTextbox.Text = ("")
			End If

			If (.ResizeWidth >= 0) Then
				uiSizeWidthTextbox.Text = .ResizeWidth.ToString(Globalization.CultureInfo.CurrentCulture)
			Else
				uiSizeWidthTextbox.Text = ("")
			End If

			' The field and the preview are both pointed at the profile's fill. Save writes the
			' field back.
			_backgroundFill = .ResizeBackgroundFill
			uiResizingBackgroundColorFillPreviewControl.SelectedFill = _backgroundFill

		End With

		' Rechecks all four boxes after loading. The third argument here is False, while the event
		' handlers pass True.
		ValidateAllChildControls()

	End Sub

	''' <summary>
	''' Save user settings into profile
	''' </summary>
	''' <param name="theProfile">The profile</param>
	''' <remarks></remarks>
	Public Sub SaveSettingsToProfile(ByVal theProfile As Profile) Implements IImageSettingControl.SaveSettingsToProfile

		'arguments
		If (theProfile Is Nothing) Then
			Throw New ArgumentNullException("theProfile")
		End If

		'main
		With theProfile.Resizing
			' Each button is tested in turn, so if more than one were On, the last match in this
			' order would win. If none is On, ResizeMethod keeps its previous value.
			If (uiResizingMethodHeightWidthRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.HeightAndWidth
			End If

			If (uiResizingMethodPercentageRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.Percentage
			End If
			If (uiResizingMethodScaleHeightRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.ScaleHeight
			End If
			If (uiResizingMethodScaleWidthRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.ScaleWidth
			End If
			If (uiResizingMethodMaximumSizeRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.MaximumSize
			End If
			If (uiResizingMethodWithinDimensionsRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.WithinDimensions
			End If
			If (uiResizingMethodScaleByLargestDimensionRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.ScaleByLargestDimension
			End If
			If (uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
				.ResizeMethod = ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground
			End If

			' An empty box is stored as -1, the marker that the load turns back into an empty
			' box. The MaxLength of 4 keeps typed values at 9999 or less, and 999 for the
			' percentage box. Text that is not a whole number, such as pasted text, leaves the
			' profile's value.
			Dim theParsedValue As Integer
			' For example, "640" stores 640 and an empty box stores -1. Parsing uses
			' InvariantCulture, while loading formats with CurrentCulture.
			If (uiSizeDimensionTextbox.Text <> "") Then
				If Integer.TryParse(uiSizeDimensionTextbox.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ResizeDimension = theParsedValue
			Else
				.ResizeDimension = -1
			End If

			If (uiSizeHeightTextbox.Text <> "") Then
				If Integer.TryParse(uiSizeHeightTextbox.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ResizeHeight = theParsedValue
			Else
				.ResizeHeight = -1
			End If

			If (uiSizePercentageTextbox.Text <> "") Then
				If Integer.TryParse(uiSizePercentageTextbox.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ResizePercentage = theParsedValue
			Else
				.ResizePercentage = -1
			End If

			If (uiSizeWidthTextbox.Text <> "") Then
				If Integer.TryParse(uiSizeWidthTextbox.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, theParsedValue) Then .ResizeWidth = theParsedValue
			Else
				.ResizeWidth = -1
			End If

			' Saves whatever fill the field holds: the one loaded from the profile, or the last
			' fill confirmed in the dialog.
			.ResizeBackgroundFill = _backgroundFill

		End With

	End Sub

	''' <summary>
	''' Checks if the control settings are valid for profile saving
	''' </summary>
	''' <returns>True if valid, else returns false</returns>
	''' <remarks></remarks>
	Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid

		' A disabled control never blocks saving, whatever errors its boxes still show.
		If (Me.Enabled = False) Then Return True

		' Any non-empty error text on a size box makes the whole control invalid. This includes
		' boxes that are currently disabled, because their error text stays until they are
		' revalidated.
		If uiErrorProvider.GetError(uiSizeDimensionTextbox) <> "" Then
			Return False
		End If

		If uiErrorProvider.GetError(uiSizeHeightTextbox) <> "" Then
			Return False
		End If

		If uiErrorProvider.GetError(uiSizePercentageTextbox) <> "" Then
			Return False
		End If

		If uiErrorProvider.GetError(uiSizeWidthTextbox) <> "" Then
			Return False
		End If

		Return True

	End Function


	''' <summary>
	''' Used after loading so that the error provider matches the newly loaded values, even for
	''' boxes whose text did not change.
	''' </summary>
	Private Sub ValidateAllChildControls()
		Helper.ValidateNumericTextBox(uiSizeDimensionTextbox, uiErrorProvider, False)
		Helper.ValidateNumericTextBox(uiSizeHeightTextbox, uiErrorProvider, False)
		Helper.ValidateNumericTextBox(uiSizePercentageTextbox, uiErrorProvider, False)
		Helper.ValidateNumericTextBox(uiSizeWidthTextbox, uiErrorProvider, False)
	End Sub

#End Region

#Region "Control Events"

	Private Sub ResizingOptionsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		'do nothing

	End Sub

	''' <summary>
	''' Runs for both directions of a toggle. Switching methods fires it once for the button turning
	''' Off and once for the button turning On.
	''' </summary>
	Private Sub uiResizingMethodRadiobuttons_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiResizingMethodPercentageRadiobutton.ToggleStateChanged, uiResizingMethodHeightWidthRadiobutton.ToggleStateChanged, uiResizingMethodScaleByLargestDimensionRadiobutton.ToggleStateChanged, uiResizingMethodWithinDimensionsRadiobutton.ToggleStateChanged, uiResizingMethodMaximumSizeRadiobutton.ToggleStateChanged, uiResizingMethodScaleWidthRadiobutton.ToggleStateChanged, uiResizingMethodScaleHeightRadiobutton.ToggleStateChanged, uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.ToggleStateChanged

		' Everything is disabled first so that only the boxes of the newly selected method end up
		' enabled. When a button turns Off, all eight size controls stay disabled.
		uiSizeWidthLabel.Enabled = False
		uiSizeWidthTextbox.Enabled = False
		uiSizeHeightLabel.Enabled = False
		uiSizeHeightTextbox.Enabled = False
		uiSizePercentageLabel.Enabled = False
		uiSizePercentageTextbox.Enabled = False
		uiSizeDimensionLabel.Enabled = False
		uiSizeDimensionTextbox.Enabled = False

		' The cast relies on the Handles list, which names only the eight method radio buttons.
		Dim _activeRadioButton As Telerik.WinControls.UI.RadRadioButton = CType(sender, Telerik.WinControls.UI.RadRadioButton)

		' Only the button turning On changes the background group and raises SettingsChanged.
		If _activeRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

			' The background colour group applies only to the add-background method, so it is
			' disabled here and re-enabled below for that one button.
			uiResizingBackgroundColorGroupbox.Enabled = False

			' Matches on control names rather than references, so every case depends on each
			' button having a distinct Name.
			Select Case _activeRadioButton.Name
				' These four methods all need both a width and a height, for example 800 by 600.
				Case uiResizingMethodHeightWidthRadiobutton.Name, uiResizingMethodMaximumSizeRadiobutton.Name, uiResizingMethodWithinDimensionsRadiobutton.Name, uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Name
					uiSizeWidthLabel.Enabled = True
					uiSizeWidthTextbox.Enabled = True
					uiSizeHeightLabel.Enabled = True
					uiSizeHeightTextbox.Enabled = True

					If _activeRadioButton.Name = uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Name Then
						uiResizingBackgroundColorGroupbox.Enabled = True
					End If

				' Percentage uses only the percentage box. The width and height boxes stay
				' disabled.
				Case uiResizingMethodPercentageRadiobutton.Name
					uiSizePercentageLabel.Enabled = True
					uiSizePercentageTextbox.Enabled = True

				' Scale by largest dimension uses only the single dimension box.
				Case uiResizingMethodScaleByLargestDimensionRadiobutton.Name
					uiSizeDimensionLabel.Enabled = True
					uiSizeDimensionTextbox.Enabled = True

				Case uiResizingMethodScaleHeightRadiobutton.Name
					uiSizeHeightLabel.Enabled = True
					uiSizeHeightTextbox.Enabled = True

				Case uiResizingMethodScaleWidthRadiobutton.Name
					uiSizeWidthLabel.Enabled = True
					uiSizeWidthTextbox.Enabled = True

				' Any other sender name falls back to enabling both width and height.
				Case Else
					uiSizeWidthLabel.Enabled = True
					uiSizeWidthTextbox.Enabled = True
					uiSizeHeightLabel.Enabled = True
					uiSizeHeightTextbox.Enabled = True

			End Select

			' Raised once for each newly selected method.
			RaiseEvent SettingsChanged(Me, New EventArgs())

		End If

	End Sub

	''' <summary>
	''' The dialog is modal. A cancelled dialog leaves the field, the preview and the settings
	''' untouched, and the form is disposed in both cases.
	''' </summary>
	Private Sub uiResizingBackgroundColorChooseColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiResizingBackgroundColorChooseColorButton.Click

		Dim _frm As New FillSelectionForm
		' The dialog opens showing the current fill.
		_frm.SelectedFill = _backgroundFill

		_frm.ShowDialog(Me)
		If Not _frm.HasCanceled Then

			_backgroundFill = _frm.SelectedFill
			uiResizingBackgroundColorFillPreviewControl.SelectedFill = _backgroundFill

			RaiseEvent SettingsChanged(Me, New EventArgs())

		End If

		_frm.Dispose()
		_frm = Nothing

	End Sub

	Private Sub uiResizingBackgroundColorFillPreviewControl_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiResizingBackgroundColorFillPreviewControl.DoubleClick

		' The click handler ignores sender and e, so passing Nothing for both is enough to reuse
		' it.
		uiResizingBackgroundColorChooseColorButton_Click(Nothing, Nothing)

	End Sub

	Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiSizeDimensionTextbox.KeyPress, uiSizePercentageTextbox.KeyPress, uiSizeWidthTextbox.KeyPress, uiSizeHeightTextbox.KeyPress

		' Digits and control keys such as Backspace pass through, and every other typed character
		' is dropped. Char.IsNumber also accepts non-ASCII numerals such as '½', which the integer
		' parse on save then rejects.
		If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
			e.Handled = True
		End If
	End Sub

	Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiSizeDimensionTextbox.Validating, uiSizePercentageTextbox.Validating, uiSizeWidthTextbox.Validating, uiSizeHeightTextbox.Validating

		' Runs when focus leaves the box, so its error state is refreshed even if the text did not
		' change.
		MirDotNet.Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, True)

	End Sub

	Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizeDimensionTextbox.TextChanged, uiSizePercentageTextbox.TextChanged, uiSizeWidthTextbox.TextChanged, uiSizeHeightTextbox.TextChanged

		' Every edit, including text set programmatically during load, revalidates the box and
		' raises SettingsChanged.
		MirDotNet.Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, True)
		RaiseEvent SettingsChanged(Me, New EventArgs())

	End Sub

	Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiSizeDimensionTextbox.EnabledChanged, uiSizePercentageTextbox.EnabledChanged, uiSizeWidthTextbox.EnabledChanged, uiSizeHeightTextbox.EnabledChanged

		' Enabling or disabling a box when the method changes triggers another validation pass for
		' that box.
		MirDotNet.Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), uiErrorProvider, True)

	End Sub

#End Region

#Region "Events"

	''' <summary>
	''' Event thrown when user changes settings
	''' </summary>
	''' <remarks></remarks>
	Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region

End Class
