Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports RennoRix
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.Enumerations

''' <summary>
''' Form to select a fill to apply to a drawn object.
''' </summary>
''' <remarks>This form is used when a user wishes to assign a fill to an object
''' in drawing mode.</remarks>
Friend Class FillSelectionForm
    Inherits RadForm

#Region "Nested type: Hatch"

    '''<summary>
    ''' Holder class pairing a hatch style with its description
    ''' for use as a listbox item.
    ''' </summary>
    ''' <remarks>The key/description pairing lets the key be more specific than
    ''' the description of the hatch (since some have similar names).</remarks>
    Private Class Hatch
        ''' <summary>
        ''' Initializes a new instance of the <see cref="Hatch"/> class. 
        ''' </summary>
        ''' <param name="style">Style.</param>
        ''' <param name="description">Description.</param>
        Public Sub New(style As HatchStyle, description As String)
            ' The style is the key and the description is only display text, so two entries may
            ' share a description as long as their styles differ.
            _style = style
            _description = description
        End Sub

        ''' <summary>
        ''' Gets the style
        ''' </summary>
        ''' <value>The style.</value>
        Public ReadOnly Property Style() As HatchStyle
            Get
                Return _style
            End Get
        End Property

        ''' <summary>
        ''' Gets the description.
        ''' </summary>
        ''' <value>The description.</value>
        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property

        Private _description As String
        Private _style As HatchStyle
    End Class

#End Region

#Region "Fields"

    Private _fill As New Fill()
    ''' <summary>
    ''' This starts True, so closing the form any way other than through the OK button, such as the
    ''' title bar, counts as a cancel.
    ''' </summary>
    Private _hasCanceled As Boolean = True

#End Region

#Region "ctor"

    ''' <summary>
    ''' Initializes a new instance of the <see cref="FillSelectionForm"/> class. 
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Gets or sets the selected <see cref="Fill"/>.
    ''' </summary>
    ''' <value>
    ''' The selected fill.
    ''' </value>
    Public Property SelectedFill() As Fill
        Get
            ' This returns the same object the dialog edits, including after a cancel, so callers
            ' should check HasCanceled before using it.
            Return _fill
        End Get
        Set(value As Fill)
            ' Nothing is ignored and the current fill is kept, so _fill is never Nothing.
            If value IsNot Nothing Then
                ' The result of CreateCopy is stored instead of value itself.
                _fill = value.CreateCopy()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets a value indicating whether the user has selected the cancel option.
    ''' </summary>
    ''' <value> <c>true</c> if the user has cancelled this instance;
    ''' Otherwise, <c>false</c>.
    ''' </value>
    ''' <remarks>This property abstracts away the need for the caller to know if
    ''' the user has clicked <c>OK</c> or <c>Cancel</c>.  If <c>true</c> then
    ''' it is as simple as ignoring the form. If not, then a valid selection
    ''' has been made.</remarks>
    Public ReadOnly Property HasCanceled() As Boolean
        Get
            Return _hasCanceled
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Handles the Load event of the FillSelectionForm control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub FillSelectionForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Resource the form
        ResourceForm()

        'Tweak theme based on selection by the user
        TweakTheme()

        'Set initial fill style selected radio button
        Select Case _fill.Style
            Case Fill.FillStyle.Hatched
                uiFillStyleHatchedRadiobutton.ToggleState = ToggleState.On
                Exit Select
            Case Fill.FillStyle.LinearGradient
                uiFillStyleLinearGradientRadiobutton.ToggleState = ToggleState.On
                Exit Select
            Case Fill.FillStyle.RadialGradient
                uiFillStyleRadialGradientRadiobutton.ToggleState = ToggleState.On
                Exit Select
            Case Fill.FillStyle.Solid
                uiFillStyleSolidRadiobutton.ToggleState = ToggleState.On
        End Select

        ' This runs before the list selection handler writes HatchedStyle back, so the style being
        ' loaded is the one from the incoming fill.
        LoadHatchStyles(_fill.HatchedStyle)

        'Set the linear gradient angle control
        uiLinearGradientStyleGradientAngleNumericUpDown.Value = Convert.ToDecimal(_fill.LinearGradientAngle)

        'Set the first colour preview
        uiColourOnePreviewLabel.BackColor = _fill.ColorOne

        'Set the second colour preview
        uiColourTwoPreviewLabel.BackColor = _fill.ColorTwo

        'Set the fill preview
        uiFillPreviewControl.SelectedFill = _fill

        'Configure help
        ConfigureHelp()

        ' The correction is applied to the hatch list only. It uses the form's current scale
        ' dimensions; the designer set the design dimensions to 6 x 13 font units.
        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(uiHatchStyleListbox, Me.CurrentAutoScaleDimensions, True, True)
    End Sub

    ''' <summary>
    ''' Handles OK button click
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
    Private Sub uiOkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiOkButton.Click

        _hasCanceled = False

        ' DialogResult is not set here, so HasCanceled is how the caller tells OK apart from other
        ' ways of closing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the uiCancelButton control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiCancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiCancelButton.Click
        _hasCanceled = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles any change of fill/background from fill style control
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="args">The <see cref="StateChangedEventArgs" /> instance containing the event data.</param>
    Private Sub uiFillStyleHatchedRadiobutton_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles uiFillStyleHatchedRadiobutton.ToggleStateChanged
        ' The handler is wired only to a radio button, so the cast holds. ToggleStateChanged fires
        ' both when a button turns off and when it turns on, and only the On case acts.
        Dim fillStyle As RadRadioButton = DirectCast(sender, RadRadioButton)
        ' Hatched uses the hatch list and both colours, so only the linear gradient options are
        ' disabled.
        If fillStyle.ToggleState = ToggleState.On Then
            'Change background
            _fill.Style = Fill.FillStyle.Hatched

            'Set the preview
            uiFillPreviewControl.SelectedFill = _fill

            'Disable other groupboxes
            uiLinearGradientStyleGroupbox.Enabled = False
            uiHatchStyleGroupbox.Enabled = True
            uiColourTwoGroupbox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the ToggleStateChanged event of the uiFillStyleLinearGradientRadiobutton control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="args">The <see cref="StateChangedEventArgs" /> instance containing the event data.</param>
    Private Sub uiFillStyleLinearGradientRadiobutton_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles uiFillStyleLinearGradientRadiobutton.ToggleStateChanged
        Dim fillStyle As RadRadioButton = DirectCast(sender, RadRadioButton)
        ' A linear gradient uses both colours and the angle, so only the hatch list is disabled.
        If fillStyle.ToggleState = ToggleState.On Then

            'Change background
            _fill.Style = Fill.FillStyle.LinearGradient

            'Set the preview
            uiFillPreviewControl.SelectedFill = _fill

            'Disable other groupboxes
            uiLinearGradientStyleGroupbox.Enabled = True
            uiHatchStyleGroupbox.Enabled = False
            uiColourTwoGroupbox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the ToggleStateChanged event of the fill style Radial Gradient radiobutton
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="args">The <see cref="StateChangedEventArgs" /> instance containing the event data.</param>
    Private Sub uiFillStyleRadialGradientRadiobutton_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles uiFillStyleRadialGradientRadiobutton.ToggleStateChanged
        ' The designer hides the radial gradient button, so it is only turned on when Load finds a
        ' RadialGradient fill. Unlike the other style handlers, this one leaves the groupboxes'
        ' Enabled state as the previous style left it.
        Dim fillStyle As RadRadioButton = DirectCast(sender, RadRadioButton)
        If fillStyle.ToggleState = ToggleState.On Then
            _fill.Style = Fill.FillStyle.RadialGradient

            uiFillPreviewControl.SelectedFill = _fill
        End If
    End Sub

    '''<summary>
    ''' Handles the ToggleStateChanged event of the uiFillStyleSolidRadiobutton control.
    '''</summary>
    '''<param name="sender">The source of the event.</param>
    '''<param name="args">The <see cref="StateChangedEventArgs" /> instance containing the event data.</param>
    Private Sub uiFillStyleSolidRadiobutton_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles uiFillStyleSolidRadiobutton.ToggleStateChanged
        Dim fillStyle As RadRadioButton = DirectCast(sender, RadRadioButton)
        ' A solid fill uses only the first colour, so every other option is disabled.
        If fillStyle.ToggleState = ToggleState.On Then

            'Change background
            _fill.Style = Fill.FillStyle.Solid

            'Set the preview
            uiFillPreviewControl.SelectedFill = _fill

            'Disable other groupboxes
            uiLinearGradientStyleGroupbox.Enabled = False
            uiHatchStyleGroupbox.Enabled = False
            uiColourTwoGroupbox.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Handles the Click event of the uiColourOnePickColourButton and the uiColourTwoPickColourButton control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiColourPickColourButtons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiColourOnePickColourButton.Click, uiColourTwoPickColourButton.Click

        Dim cpf As New ColourPickerForm()

        ' The branch is chosen by the control's Name string, so renaming either pick button in the
        ' designer stops its case from matching, and the click then does nothing.
        Select Case DirectCast(sender, RadButton).Name
            Case "uiColourOnePickColourButton"
                'Pre-select the already selected colour
                cpf.SelectedColour = _fill.ColorOne

                'Set the selected colour
                If cpf.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    ' ColorOne and the preview are changed only when the picker returns OK, so a
                    ' cancelled picker leaves both as they were.
                    _fill.ColorOne = cpf.SelectedColour

                    'Set the preview
                    uiFillPreviewControl.SelectedFill = _fill

                    'Set the preview label background
                    uiColourOnePreviewLabel.BackColor = _fill.ColorOne
                End If
                Exit Select
            Case "uiColourTwoPickColourButton"
                'Pre-select the already selected colour
                cpf.SelectedColour = _fill.ColorTwo
                'Set the selected colour
                If cpf.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    ' ColorTwo and the preview are changed only when the picker returns OK, so a
                    ' cancelled picker leaves both as they were.
                    _fill.ColorTwo = cpf.SelectedColour

                    'Set the preview
                    uiFillPreviewControl.SelectedFill = _fill

                    'Set the preview label background
                    uiColourTwoPreviewLabel.BackColor = _fill.ColorTwo
                End If
                Exit Select

        End Select

        cpf.Dispose()
    End Sub

    ''' <summary>
    ''' Handles the DoubleClick event of the uiColourOnePreviewLabel control.
    '''</summary>
    ''' <param name="sender">The source of the event.</param>
    '''<param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiColourOnePreviewLabel_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles uiColourOnePreviewLabel.DoubleClick
        ' The button is passed as sender because the shared handler picks its branch from the
        ' sender's Name. The event args are not read.
        uiColourPickColourButtons_Click(uiColourOnePickColourButton, Nothing)
    End Sub

    ''' <summary>
    ''' Handles the DoubleClick event of the uiColourTwoPreviewLabel control.
    ''' </summary>
    '''<param name="sender">The source of the event.</param>
    '''<param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiColourTwoPreviewLabel_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles uiColourTwoPreviewLabel.DoubleClick
        ' The button is passed as sender because the shared handler picks its branch from the
        ' sender's Name. The event args are not read.
        uiColourPickColourButtons_Click(uiColourTwoPickColourButton, Nothing)
    End Sub

    ''' <summary>
    ''' Handles the SelectedIndexChanged event of the uiHatchStyleListbox control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiHatchStyleListbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiHatchStyleListbox.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after Items.Clear in
        ' LoadHatchStyles, so _fill is left unchanged.
        If uiHatchStyleListbox.SelectedIndex <> -1 Then
            Dim lbItem As RadListDataItem = uiHatchStyleListbox.Items(uiHatchStyleListbox.SelectedIndex)
            ' Value holds the HatchStyle boxed by LoadHatchStyles. It is read back as an Integer
            ' and cast to the enum.
            _fill.HatchedStyle = CType(CInt(lbItem.Value), HatchStyle)
            uiFillPreviewControl.SelectedFill = _fill
        End If
    End Sub

    ''' <summary>
    ''' Handles the ValueChanged event of the uiLinearGradientStyleGradientAngleNumericUpDown control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub uiLinearGradientStyleGradientAngleNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiLinearGradientStyleGradientAngleNumericUpDown.ValueChanged
        ' The spin editor works in Decimal while the fill stores the angle as Single. The designer
        ' caps the editor at 360.
        _fill.LinearGradientAngle = Convert.ToSingle(uiLinearGradientStyleGradientAngleNumericUpDown.Value)

        uiFillPreviewControl.SelectedFill = _fill
    End Sub

    Private Sub ResourceForm()
        ' Form resource
        Me.Text = My.Resources.Resource.FillSelectionForm_Text

        'Fill style groupbox
        uiFillStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleGroupbox
        ' The radial gradient label is localised as well, even though the designer hides that
        ' button.
        uiFillStyleSolidRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleSolidRadiobutton
        uiFillStyleHatchedRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleHatchedRadiobutton
        uiFillStyleLinearGradientRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleLinearGradientRadiobutton
        uiFillStyleRadialGradientRadiobutton.Text = My.Resources.Resource.FillSelectionForm_uiFillStyleRadialGradientRadiobutton

        'Hatch style groupbox
        uiHatchStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiHatchStyleGroupbox

        'Gradient style groupbox
        uiLinearGradientStyleGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiLinearGradientStyleGroupbox
        uiLinearGradientStyleGradientAngleLabel.Text = My.Resources.Resource.FillSelectionForm_uiLinearGradientStyleGradientAngleLabel

        'Colour one groupbox
        uiColourOneGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiColourOneGroupbox
        ' Both pick buttons share a single resource string.
        uiColourOnePickColourButton.Text = My.Resources.Resource.FillSelectionForm_uiColourPickColourButton

        'Colour two groupbox
        uiColourTwoGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiColourTwoGroupbox
        ' Both pick buttons share a single resource string.
        uiColourTwoPickColourButton.Text = My.Resources.Resource.FillSelectionForm_uiColourPickColourButton

        'Fill preview groupbox
        uiFillPreviewGroupbox.Text = My.Resources.Resource.FillSelectionForm_uiFillPreviewGroupbox

        'Buttons
        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub

    ''' <summary>
    ''' Tweaks the theme colour selected by the user
    ''' </summary>
    Private Sub TweakTheme()
        ' Only the Black theme changes anything. The radio buttons have transparent backgrounds,
        ' so their text is made white to stay readable; other themes keep their default colours.
        Select Case Helper.ConfigurationSettings.SelectedTheme
            Case Helper.MirTheme.Black
                Me.uiFillStyleSolidRadiobutton.ForeColor = Color.White
                Me.uiFillStyleHatchedRadiobutton.ForeColor = Color.White
                Me.uiFillStyleLinearGradientRadiobutton.ForeColor = Color.White
                Me.uiFillStyleRadialGradientRadiobutton.ForeColor = Color.White
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' Loads the hatch styles into the listbox
    ''' </summary>
    ''' <param name="selectedStyle">Style to select</param>
    Private Sub LoadHatchStyles(selectedStyle As HatchStyle)
        Dim hatches As New List(Of Hatch)()

        hatches.Add(New Hatch(HatchStyle.BackwardDiagonal, SpaceTitleCase(HatchStyle.BackwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.Cross, SpaceTitleCase(HatchStyle.Cross.ToString())))
        hatches.Add(New Hatch(HatchStyle.DarkDownwardDiagonal, SpaceTitleCase(HatchStyle.DarkDownwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DarkHorizontal, SpaceTitleCase(HatchStyle.DarkHorizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DarkUpwardDiagonal, SpaceTitleCase(HatchStyle.DarkUpwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DarkVertical, SpaceTitleCase(HatchStyle.DarkVertical.ToString())))
        hatches.Add(New Hatch(HatchStyle.DashedDownwardDiagonal, SpaceTitleCase(HatchStyle.DashedDownwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DashedHorizontal, SpaceTitleCase(HatchStyle.DashedHorizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DashedUpwardDiagonal, SpaceTitleCase(HatchStyle.DashedUpwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.DashedVertical, SpaceTitleCase(HatchStyle.DashedVertical.ToString())))
        hatches.Add(New Hatch(HatchStyle.DiagonalBrick, SpaceTitleCase(HatchStyle.DiagonalBrick.ToString())))
        hatches.Add(New Hatch(HatchStyle.DiagonalCross, SpaceTitleCase(HatchStyle.DiagonalCross.ToString())))
        hatches.Add(New Hatch(HatchStyle.Divot, SpaceTitleCase(HatchStyle.Divot.ToString())))
        hatches.Add(New Hatch(HatchStyle.DottedDiamond, SpaceTitleCase(HatchStyle.DottedDiamond.ToString())))
        hatches.Add(New Hatch(HatchStyle.DottedGrid, SpaceTitleCase(HatchStyle.DottedGrid.ToString())))
        hatches.Add(New Hatch(HatchStyle.ForwardDiagonal, SpaceTitleCase(HatchStyle.ForwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.Horizontal, SpaceTitleCase(HatchStyle.Horizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.HorizontalBrick, SpaceTitleCase(HatchStyle.HorizontalBrick.ToString())))
        hatches.Add(New Hatch(HatchStyle.LargeCheckerBoard, SpaceTitleCase(HatchStyle.LargeCheckerBoard.ToString())))
        hatches.Add(New Hatch(HatchStyle.LargeConfetti, SpaceTitleCase(HatchStyle.LargeConfetti.ToString())))
        hatches.Add(New Hatch(HatchStyle.Cross, SpaceTitleCase(HatchStyle.Cross.ToString())))
        hatches.Add(New Hatch(HatchStyle.LightDownwardDiagonal, SpaceTitleCase(HatchStyle.LightDownwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.LightHorizontal, SpaceTitleCase(HatchStyle.LightHorizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.LightUpwardDiagonal, SpaceTitleCase(HatchStyle.LightUpwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.LightVertical, SpaceTitleCase(HatchStyle.LightVertical.ToString())))
        hatches.Add(New Hatch(HatchStyle.Cross, SpaceTitleCase(HatchStyle.Cross.ToString())))
        hatches.Add(New Hatch(HatchStyle.Horizontal, SpaceTitleCase(HatchStyle.Horizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.NarrowHorizontal, SpaceTitleCase(HatchStyle.NarrowHorizontal.ToString())))
        hatches.Add(New Hatch(HatchStyle.NarrowVertical, SpaceTitleCase(HatchStyle.NarrowVertical.ToString())))
        hatches.Add(New Hatch(HatchStyle.OutlinedDiamond, SpaceTitleCase(HatchStyle.OutlinedDiamond.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent05, SpaceTitleCase(HatchStyle.Percent05.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent10, SpaceTitleCase(HatchStyle.Percent10.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent20, SpaceTitleCase(HatchStyle.Percent20.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent25, SpaceTitleCase(HatchStyle.Percent25.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent30, SpaceTitleCase(HatchStyle.Percent30.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent40, SpaceTitleCase(HatchStyle.Percent40.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent50, SpaceTitleCase(HatchStyle.Percent50.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent60, SpaceTitleCase(HatchStyle.Percent60.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent70, SpaceTitleCase(HatchStyle.Percent70.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent75, SpaceTitleCase(HatchStyle.Percent75.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent80, SpaceTitleCase(HatchStyle.Percent80.ToString())))
        hatches.Add(New Hatch(HatchStyle.Percent90, SpaceTitleCase(HatchStyle.Percent90.ToString())))
        hatches.Add(New Hatch(HatchStyle.Plaid, SpaceTitleCase(HatchStyle.Plaid.ToString())))
        hatches.Add(New Hatch(HatchStyle.Shingle, SpaceTitleCase(HatchStyle.Shingle.ToString())))
        hatches.Add(New Hatch(HatchStyle.SmallCheckerBoard, SpaceTitleCase(HatchStyle.SmallCheckerBoard.ToString())))
        hatches.Add(New Hatch(HatchStyle.SmallConfetti, SpaceTitleCase(HatchStyle.SmallConfetti.ToString())))
        hatches.Add(New Hatch(HatchStyle.SmallGrid, SpaceTitleCase(HatchStyle.SmallGrid.ToString())))
        hatches.Add(New Hatch(HatchStyle.SolidDiamond, SpaceTitleCase(HatchStyle.SolidDiamond.ToString())))
        hatches.Add(New Hatch(HatchStyle.Sphere, SpaceTitleCase(HatchStyle.Sphere.ToString())))
        hatches.Add(New Hatch(HatchStyle.Trellis, SpaceTitleCase(HatchStyle.Trellis.ToString())))
        hatches.Add(New Hatch(HatchStyle.Vertical, SpaceTitleCase(HatchStyle.Vertical.ToString())))
        hatches.Add(New Hatch(HatchStyle.Wave, SpaceTitleCase(HatchStyle.Wave.ToString())))
        hatches.Add(New Hatch(HatchStyle.Weave, SpaceTitleCase(HatchStyle.Weave.ToString())))
        hatches.Add(New Hatch(HatchStyle.WideDownwardDiagonal, SpaceTitleCase(HatchStyle.WideDownwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.WideUpwardDiagonal, SpaceTitleCase(HatchStyle.WideUpwardDiagonal.ToString())))
        hatches.Add(New Hatch(HatchStyle.ZigZag, SpaceTitleCase(HatchStyle.ZigZag.ToString())))

        'remove hatches with no descriptions
        For i As Integer = hatches.Count - 1 To 0 Step -1
            If hatches(i).Description.Trim() = "" Then
                hatches.RemoveAt(i)
            End If
        Next

        uiHatchStyleListbox.Items.Clear()
        Dim index As Integer = 0

        For i As Integer = 0 To hatches.Count - 1
            Dim hatchItem As Hatch = hatches(i)

            ' The style is stored as the item's Value and the description as its text. The
            ' SelectedIndexChanged handler reads Value back.
            uiHatchStyleListbox.Items.Add(New RadListDataItem(hatchItem.Description, hatchItem.Style))
            If hatchItem.Style = selectedStyle Then
                ' i is also the list box index, because the items are added in the same order as
                ' the filtered list.
                index = i
            End If
        Next

        ' If no entry matches selectedStyle, index stays 0 and the first entry is selected. If a
        ' style appears more than once, the last match wins. Selecting an entry runs
        ' uiHatchStyleListbox_SelectedIndexChanged, which writes that entry's style back into
        ' _fill.
        uiHatchStyleListbox.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' Puts space in front of each capital letter in the specified text.
    ''' </summary>
    ''' <param name="input">The text to convert.</param>
    ''' <returns>The converted text.</returns>
    Private Shared Function SpaceTitleCase(input As String) As String
        Dim title As New System.Text.StringBuilder()

        ' A space goes before every upper-case letter, including the first. For example,
        ' "BackwardDiagonal" becomes " Backward Diagonal" and "ZigZag" becomes " Zig Zag". Digits
        ' and lower-case letters are copied as they are, so "Percent05" becomes " Percent05".
        For idx As Integer = 0 To input.Length - 1
            If Char.IsUpper(input(idx)) Then
                title.Append(" ")
                title.Append(input(idx))
            Else
                title.Append(input(idx))
            End If
        Next

        Return title.ToString()
    End Function


    Private Sub ConfigureHelp()
        'Default setting
        uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath()
        ' With Topic navigation, F1 on the form opens the help file at the keyword page set on the
        ' next line.
        uiHelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
        uiHelpProvider.SetHelpKeyword(Me, "frmbrush.html")

    End Sub

#End Region
End Class
