''' <summary>
''' Lets the user pick one rotation and one flip for image processing, and moves that choice between
''' the radio buttons on the form and a profile's RotateFlip settings. InitializeControl sets up
''' auto-grow resizing for the group boxes in uiFlowLayoutPanel, then loads the localized labels
''' through ResourceControl. LoadSettingsFromProfile turns the profile's FlipMethod and RotateMethod
''' into a checked button in each group. SaveSettingsToProfile reads the buttons back into the same
''' two fields. Every toggle raises SettingsChanged so the host can react to the new selection.
''' </summary>
Friend Class RotateAndFlipOptionsControl

    Implements IImageSettingControl

    Private Sub RotateAndFlipOptionsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Events"

    ''' <summary>
    ''' Raised with no payload, so a listener learns only that something changed. It has to call
    ''' SaveSettingsToProfile to find out what the new selection is.
    ''' </summary>
    Public Event SettingsChanged As System.EventHandler(Of System.EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region

#Region "Handlers"

    ''' <summary>
    ''' Every rotate and flip button is wired here. Each toggle, on or off, raises SettingsChanged, so
    ''' any change of selection in either group signals a change.
    ''' </summary>
    Private Sub RotateAndFlipRadiobutton_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiFlipNoneRadiobutton.ToggleStateChanged, uiRotationNoneRadiobutton.ToggleStateChanged, uiFlipHorizontalRadiobutton.ToggleStateChanged, uiFlipVerticalRadiobutton.ToggleStateChanged, uiFlipHorizontalVerticalRadiobutton.ToggleStateChanged, uiRotationNinetyRadiobutton.ToggleStateChanged, uiRotationOneEightyRadiobutton.ToggleStateChanged, uiRotationTwoSeventyRadiobutton.ToggleStateChanged
        RaiseEvent SettingsChanged(Me, New System.EventArgs())
    End Sub

#End Region

#Region "Methods"

    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' The helper works on uiFlowLayoutPanel, so this covers only group boxes placed inside
        ' that panel.
        Dim autoGrowHelper As New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper()
        autoGrowHelper.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)
        ' Labels are set here at initialization, so a host does not have to call ResourceControl
        ' separately.
        ResourceControl()
    End Sub

    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        '
        'DO NOT PUT SETTINGS CODE HERE.  EXCEPT FOR IN THE InitializeComponent() sub
        'AND THE SetProfileControlValuesFromProfile and
        'SetProfileValuesFromControlValues SUBS.
        '
        Me.uiRotationMethodGroupbox.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationMethodGroupbox
        ' Every caption comes from My.Resources.Resource, one entry per control. A new button
        ' needs its own resource entry and a matching line here.
        Me.uiRotationNoneRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationNoneRadiobutton
        Me.uiRotationNinetyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationNinetyRadiobutton
        Me.uiRotationOneEightyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationOneEightyRadiobutton
        Me.uiRotationTwoSeventyRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiRotationTwoSeventyRadiobutton
        Me.uiFlipMethodGroupbox.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipMethodGroupbox
        Me.uiFlipNoneRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipNoneRadiobutton
        Me.uiFlipHorizontalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipHorizontalRadiobutton
        Me.uiFlipVerticalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipVerticalRadiobutton
        Me.uiFlipHorizontalVerticalRadiobutton.Text = My.Resources.Resource.RotateAndFlipOptionsControl_uiFlipHorizontalVerticalRadiobutton
    End Sub

    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile

        ' The profile is dereferenced at once through RotateFlip, so a null profile is rejected up
        ' front with the parameter's name.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        ' Only the button that matches is switched on. A state change also passes through
        ' RotateAndFlipRadiobutton_ToggleStateChanged, which raises SettingsChanged while loading.
        With theProfile.RotateFlip

            'Set Flip Method
            Select Case .FlipMethod

                Case RennoRix.ImageProcessor.Flip.Horizontal
                    Me.uiFlipHorizontalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Flip.HorizontalAndVertical
                    Me.uiFlipHorizontalVerticalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Flip.None
                    Me.uiFlipNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Flip.Vertical
                    Me.uiFlipVerticalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                ' A flip value outside the four handled cases changes no button, so the flip group
                ' keeps whatever selection it already had.
                Case Else

            End Select

            'Set Rotation Method
            Select Case .RotateMethod
                Case RennoRix.ImageProcessor.Rotation.NinetyDegrees
                    Me.uiRotationNinetyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Rotation.None
                    Me.uiRotationNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Rotation.OneEightyDegrees
                    Me.uiRotationOneEightyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                Case RennoRix.ImageProcessor.Rotation.TwoSeventyDegrees
                    Me.uiRotationTwoSeventyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

                ' Likewise, an unhandled rotation value leaves the rotation buttons as they were.
                Case Else

            End Select


        End With

    End Sub

    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile

        ' Same guard as in LoadSettingsFromProfile, for the same reason.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        ' Each group is read as a run of independent checks in which a later match overwrites an
        ' earlier one. If no button in a group is on, that field of the profile keeps its previous
        ' value.
        With theProfile.RotateFlip
            'Save Flip Method
            If Me.uiFlipHorizontalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .FlipMethod = RennoRix.ImageProcessor.Flip.Horizontal
            End If

            ' If both this button and uiFlipHorizontalRadiobutton were on, this later check wins,
            ' so FlipMethod ends as HorizontalAndVertical.
            If Me.uiFlipHorizontalVerticalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .FlipMethod = RennoRix.ImageProcessor.Flip.HorizontalAndVertical
            End If

            If Me.uiFlipNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .FlipMethod = RennoRix.ImageProcessor.Flip.None
            End If

            If Me.uiFlipVerticalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .FlipMethod = RennoRix.ImageProcessor.Flip.Vertical
            End If

            'Save Rotate Method
            If Me.uiRotationNinetyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                ' The rotation group follows the same rule. Checks run in the order Ninety, None,
                ' OneEighty, TwoSeventy, and the last button found on sets RotateMethod.
                .RotateMethod = RennoRix.ImageProcessor.Rotation.NinetyDegrees
            End If


            If Me.uiRotationNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .RotateMethod = RennoRix.ImageProcessor.Rotation.None
            End If

            If Me.uiRotationOneEightyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .RotateMethod = RennoRix.ImageProcessor.Rotation.OneEightyDegrees
            End If

            If Me.uiRotationTwoSeventyRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .RotateMethod = RennoRix.ImageProcessor.Rotation.TwoSeventyDegrees
            End If
        End With

    End Sub

    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' OrElse True makes the result True whether or not the control is enabled, so this control
        ' never reports its settings as invalid.
        Return Me.Enabled OrElse True
    End Function

#End Region

End Class
