' Edits the save options of a processing profile: output file type, TIFF compression, JPEG
' quality, metadata retention, resize interpolation, resolution, file renaming and the output
' folder. InitializeControl must run first, because it localizes the fixed combobox items through
' ResourceControl and fills the file type list. After that, LoadSettingsFromProfile copies a
' profile's Save settings into the controls and SaveSettingsToProfile copies them back. Radio
' button and checkbox handlers enable or disable the inputs that depend on them. The validation
' handlers record problems in uiErrorProvider, and ControlSettingsValid reads that provider to
' decide whether the values may be saved.
Option Explicit On
Option Infer Off
Option Strict On

Imports RennoRix
Imports MirDotNet.ProfileSettings
Imports MirDotNet.TelerikHelper

''' <summary>
''' One tab of the image settings dialog, driven through IImageSettingControl. Settings pass only
''' between the controls and a Profile's Save section, so the control keeps no settings state of its
''' own beyond what the controls hold.
''' </summary>
Friend Class SaveOptionsControl
    Inherits UserControl
    Implements IImageSettingControl

#Region " Properties "


#End Region

#Region " Methods "

    Private Sub SaveOptionsControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

    'The save output folder method has been selected
    Private Sub uiProcessedImageOutputRadioButtons_ToggleStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputFolderRadioButton.ToggleStateChanged, uiProcessedImageOutputSubFolderRadioButton.ToggleStateChanged
        ' ToggleStateChanged fires for the button being switched off as well as the one being
        ' switched on. The On check lets only the newly selected button change the dependent
        ' controls.
        Dim theRadioButton As Telerik.WinControls.UI.RadRadioButton = CType(sender, Telerik.WinControls.UI.RadRadioButton)
        If theRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            ' The cases match designer control names as strings, so renaming either radio button
            ' in the designer silently makes its case do nothing.
            Select Case theRadioButton.Name
                Case "uiProcessedImageOutputSubFolderRadioButton"
                    ' The folder textbox only looks disabled here, through its background colour.
                    ' It stays enabled, and the browse button is what is actually turned off.
                    Me.uiProcessedImageOutputFolderTextbox.BackColor = SystemColors.Control
                    Me.uiProcessedImageOutputFolderBrowseButton.Enabled = False
                    ' Changing Enabled on the sub folder textbox raises its EnabledChanged
                    ' handler. That revalidates it, so switching to folder mode clears any sub
                    ' folder error and switching back brings it back.
                    Me.uiProcessedImageOutputSubFolderTextbox.Enabled = True
                Case "uiProcessedImageOutputFolderRadioButton"
                    Me.uiProcessedImageOutputFolderTextbox.BackColor = Color.White
                    Me.uiProcessedImageOutputFolderBrowseButton.Enabled = True
                    Me.uiProcessedImageOutputSubFolderTextbox.Enabled = False
            End Select
        End If
    End Sub

    Private Sub uiRenamingAddPrefixCheckbox_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiRenamingAddPrefixCheckbox.ToggleStateChanged
        ' The prefix textbox is usable only while the add prefix checkbox is ticked. Its text is
        ' still saved to the profile when disabled.
        Me.uiRenamingPrefixTextbox.Enabled = Me.uiRenamingAddPrefixCheckbox.Checked
    End Sub

    Private Sub uiRenamingAddSuffixCheckbox_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uiRenamingAddSuffixCheckbox.ToggleStateChanged
        ' Mirrors the prefix handler for the suffix textbox, and the suffix text is likewise saved
        ' whatever the checkbox state.
        Me.uiRenamingSuffixTextbox.Enabled = Me.uiRenamingAddSuffixCheckbox.Checked
    End Sub

    'A resize radio button has been selected
    Private Sub uiResolutionRadioButtons_ToggleStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiResolutionManuallySetResolutionRadioButton.ToggleStateChanged, uiResolutionMaintainOriginalRadioButton.ToggleStateChanged
        Dim theRadioButton As Telerik.WinControls.UI.RadRadioButton = CType(sender, Telerik.WinControls.UI.RadRadioButton)
        ' As with the output folder buttons, only the button turning On acts, so each selection
        ' change updates the DPI controls once.
        If theRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            Select Case CStr(theRadioButton.Name)
                Case "uiResolutionMaintainOriginalRadioButton"
                    ' Disabling the DPI textbox raises its EnabledChanged handler, which
                    ' revalidates it with the textbox now disabled.
                    Me.uiResolutionDpiTextbox.Enabled = False
                    Me.uiResolutionDpiLabel.Enabled = False
                Case "uiResolutionManuallySetResolutionRadioButton"
                    Me.uiResolutionDpiTextbox.Enabled = True
                    Me.uiResolutionDpiLabel.Enabled = True
            End Select
        End If
    End Sub

    'Numeric textbox validating. For an explaination of this please see the ValidateNumericTextBox function
    Private Sub NumberTextboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uiResolutionDpiTextbox.KeyPress
        ' Keys that are not numbers are swallowed unless they are control characters. Backspace
        ' therefore still works, and so does Ctrl+V, so pasted text can still reach the box and is
        ' caught later by validation and by the TryParse in SaveSettingsToProfile.
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub NumberTextboxes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiResolutionDpiTextbox.Validating
        ' Validating on focus loss, on every text change and on enable changes keeps the error
        ' icon current while typing and when the textbox is switched on or off by the resolution
        ' radio buttons.
        Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider, True)
    End Sub

    Private Sub NumberTextboxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiResolutionDpiTextbox.TextChanged
        Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider, True)
    End Sub

    Private Sub NumberTextboxes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiResolutionDpiTextbox.EnabledChanged
        Helper.ValidateNumericTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider, True)
    End Sub

    Private Sub uiProcessedImageOutputSubFolderTextbox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputSubFolderTextbox.EnabledChanged
        ' The sub folder textbox is validated on the same three events as the DPI textbox, for the
        ' same reason: ControlSettingsValid trusts whatever error text was last set.
        ValidateOutputSubFolderTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider)
    End Sub

    Private Sub uiProcessedImageOutputSubFolderTextbox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputSubFolderTextbox.TextChanged
        ValidateOutputSubFolderTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider)
    End Sub

    Private Sub uiProcessedImageOutputSubFolderTextbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uiProcessedImageOutputSubFolderTextbox.Validating
        ValidateOutputSubFolderTextBox(CType(sender, Telerik.WinControls.UI.RadTextBox), Me.uiErrorProvider)
    End Sub

    'The output folder of processed images browse button has been clicked
    Private Sub uiProcessedImageOutputFolderBrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiProcessedImageOutputFolderBrowseButton.Click
        ' The dialog starts at the current output folder when one is entered. A cancelled dialog
        ' leaves the textbox unchanged.
        Dim theFolderBrowserDialog As New FolderBrowserDialog
        theFolderBrowserDialog.ShowNewFolderButton = True
        theFolderBrowserDialog.Description = My.Resources.Resource.SaveOptionsControl_BrowseProcessedImagesFolder
        If Me.uiProcessedImageOutputFolderTextbox.Text <> "" Then
            theFolderBrowserDialog.SelectedPath = Me.uiProcessedImageOutputFolderTextbox.Text
        End If
        If theFolderBrowserDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim theFolderName As String = theFolderBrowserDialog.SelectedPath
            ' Forces a trailing backslash. For example, "C:\Images" becomes "C:\Images\", while a
            ' drive root such as "C:\" already ends with one and is kept as is.
            If Not theFolderName.EndsWith("\") Then
                theFolderName = theFolderName & "\"
            End If
            Me.uiProcessedImageOutputFolderTextbox.Text = theFolderName
        End If
        ' The dialog is disposed whether or not the user pressed OK, since it is created fresh on
        ' every click.
        theFolderBrowserDialog.Dispose()
        theFolderBrowserDialog = Nothing
    End Sub

    'Initialize the control, only perform when dialog is open and only once
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        'attach the group boxes for auto grow resizing
        Dim theRadGroupBoxHelper As New TelerikHelper.RadGroupBoxHelper.RadGroupBoxGeneralHelper
        ' All three containers are attached before any text is set, so group boxes can grow when
        ' ResourceControl later fills in longer localized captions.
        theRadGroupBoxHelper.AttachAllRadGroupBoxesForAutoGrowResize(Me.uiFlowLayoutPanel)
        theRadGroupBoxHelper.AttachAllRadGroupBoxesForAutoGrowResize(Me.uiGroupOneRadPanel)
        theRadGroupBoxHelper.AttachAllRadGroupBoxesForAutoGrowResize(Me.uiGroupTwoRadPanel)

        'resource the control
        Me.ResourceControl()
        ' ResourceControl has already localized the designer items, so the defaults chosen here
        ' show translated text. The file type list may still be empty at this point, which is why
        ' it is selected again after being filled.
        If Me.uiProcessedImageFileTypeCombobox.Items.Count > 0 Then
            Me.uiProcessedImageFileTypeCombobox.SelectedIndex = 0
        End If
        If Me.uiTiffCompressionLevelCombobox.Items.Count > 0 Then
            Me.uiTiffCompressionLevelCombobox.SelectedIndex = 0
        End If
        If Me.uiInterpolationMethodCombobox.Items.Count > 0 Then
            Me.uiInterpolationMethodCombobox.SelectedIndex = 0
        End If
        ' Defaults the output folder to My Documents until LoadSettingsFromProfile overwrites it
        ' with the profile's folder.
        Me.uiProcessedImageOutputFolderTextbox.Text = Helper.GetSpecialFolder(Helper.SpecialFolder.MyDocuments, True)

        'fill in image file type combobox with available file types
        Dim theFormat As ImageFormat
        Dim theExtension As String
        Dim theComboboxItem As Telerik.WinControls.UI.RadListDataItem
        Dim theText As String
        ' Adds one item per extension of each format that can be saved. For example, a format with
        ' extensions ".jpg" and ".jpeg" gives two items, "description (*.jpg)" and "description
        ' (*.jpeg)". The profile stores only the selected index, so the order returned here must
        ' stay the same between sessions for saved profiles to keep their file type.
        For Each theFormat In RennoRix.SupportedImageFormat.GetImageFormats()
            If theFormat.CanSave Then
                For Each theExtension In theFormat.ValidExtensions
                    theText = theFormat.Description & " (*" & theExtension & ")"
                    theComboboxItem = New Telerik.WinControls.UI.RadListDataItem(theText)
                    Me.uiProcessedImageFileTypeCombobox.Items.Add(theComboboxItem)
                Next
            End If
        Next
        If Me.uiProcessedImageFileTypeCombobox.Items.Count > 0 Then
            Me.uiProcessedImageFileTypeCombobox.SelectedIndex = 0
        End If

        'Now correct any combo boxes that are stretched across the control (due to non-standard DPI settings)
        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(Me.uiProcessedImageFileTypeCombobox, Me.CurrentAutoScaleDimensions, True, False)
        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(Me.uiInterpolationMethodCombobox, Me.CurrentAutoScaleDimensions, True, False)
        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(Me.uiTiffCompressionLevelCombobox, Me.CurrentAutoScaleDimensions, True, False)
    End Sub

    'Resource the control
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        ' Every caption comes from the resource file, so this method can be called again to
        ' relocalize the control without touching any setting values.
        Me.uiSelectProcessedImageFileTypeGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectProcessedImageFileTypeGroupbox
        Me.uiSelectProcessedImageOutputFolderGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectProcessedImageOutputFolderGroupbox
        Me.uiProcessedImageOutputFolderBrowseButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputFolderBrowseButton
        Me.uiSelectTiffCompressionLevelGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectTiffCompressionLevelGroupbox
        Me.uiSelectJpegQualityGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectJpegQualityGroupbox
        Me.uiMiscellaneousOptionsGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiMiscellaneousOptionsGroupbox
        Me.uiRetainMetaInformationCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRetainMetaInformationCheckbox
        Me.uiSelectImageFileRenamingMethod.Text = My.Resources.Resource.SaveOptionsControl_uiSelectImageFileRenamingMethod
        Me.uiRenamingAddPrefixCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRenamingAddPrefixCheckbox
        Me.uiRenamingAddSuffixCheckbox.Text = My.Resources.Resource.SaveOptionsControl_uiRenamingAddSuffixCheckbox
        Me.uiSelectResolutionGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiSelectResolutionGroupbox
        Me.uiResolutionMaintainOriginalRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionMaintainOriginalRadioButton
        Me.uiResolutionManuallySetResolutionRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionManuallySetResolutionRadioButton
        Me.uiResolutionDpiLabel.Text = My.Resources.Resource.SaveOptionsControl_uiResolutionDpiLabel
        Me.uiResizingInterpolationMethodGroupbox.Text = My.Resources.Resource.SaveOptionsControl_uiResizingInterpolationMethodGroupbox
        Me.uiProcessedImageOutputFolderRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputFolderRadioButton
        Me.uiProcessedImageOutputSubFolderRadioButton.Text = My.Resources.Resource.SaveOptionsControl_uiProcessedImageOutputSubFolderRadioButton
        Me.uiSaveFileReplaceWarningCheckBox.Text = My.Resources.Resource.SaveOptionsControl_uiSaveFileReplaceWarningCheckBox
        Me.uiSaveRecreateFolderStructureCheckBox.Text = My.Resources.Resource.SaveOptionsControl_uiRecreateOriginalFolderStructureCheckbox
        'tiff compression combobox
        Me.uiTiffCompressionLevelCombobox.Items(0).Text = My.Resources.Resource.SaveOptionsControl_TiffCompression_LZW
        Me.uiTiffCompressionLevelCombobox.Items(1).Text = My.Resources.Resource.SaveOptionsControl_TiffCompression_None
        'interpolation combobox
        Me.uiInterpolationMethodCombobox.Items(0).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_Bicubic
        Me.uiInterpolationMethodCombobox.Items(1).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_BicubicHighQuality
        Me.uiInterpolationMethodCombobox.Items(2).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_Bilinear
        Me.uiInterpolationMethodCombobox.Items(3).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_BilinearHighQuality
        Me.uiInterpolationMethodCombobox.Items(4).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_HighQuality
        Me.uiInterpolationMethodCombobox.Items(5).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_LowQuality
        Me.uiInterpolationMethodCombobox.Items(6).Text = My.Resources.Resource.SaveOptionsControl_InterpolationMethod_NearestNeighbor

    End Sub

    'Load the settings from the profile into the dialog
    Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        ' A missing profile is rejected before any control is touched, so a failed call leaves the
        ' controls unchanged.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If
        With theProfile.Save
            ' Profile values are used directly as combobox positions, so they rely on the same
            ' item order that InitializeControl and the designer produce.
            Me.uiProcessedImageFileTypeCombobox.SelectedIndex = .SaveProcessedImageFileTypeSelectedIndex
            Me.uiTiffCompressionLevelCombobox.SelectedIndex = .SaveTiffCompressionLevel
            Me.uiJpegQualityRadSpinEditor.Value = .SaveJpegQuality
            Me.uiRetainMetaInformationCheckbox.Checked = .SaveRetainMetaInformation
            Me.uiInterpolationMethodCombobox.SelectedIndex = .SaveInterpolationMethod
            Me.uiRenamingAddPrefixCheckbox.Checked = .SaveImageFileRenamingAddPrefix
            Me.uiRenamingAddSuffixCheckbox.Checked = .SaveImageFileRenamingAddSuffix
            Me.uiRenamingPrefixTextbox.Text = .SaveImageFileRenamingPrefix
            Me.uiRenamingSuffixTextbox.Text = .SaveImageFileRenamingSuffix
            ' Setting a radio button On raises its ToggleStateChanged handler, which enables or
            ' disables the matching inputs. A value matching neither case leaves both radio
            ' buttons as they were.
            Select Case .SaveResolutionMethod
                Case ProcessingControlEnum.ResolutionMethod.MaintainOriginal
                    Me.uiResolutionMaintainOriginalRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Case ProcessingControlEnum.ResolutionMethod.ManuallySet
                    Me.uiResolutionManuallySetResolutionRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            End Select
            ' A negative resolution, which SaveSettingsToProfile writes as -1 for an empty box,
            ' shows as an empty textbox. For example, 300 shows as "300" and -1 shows as "".
            If .SaveResolution >= 0 Then
                Me.uiResolutionDpiTextbox.Text = .SaveResolution.ToString(Globalization.CultureInfo.CurrentCulture)
            Else
                Me.uiResolutionDpiTextbox.Text = ""
            End If
            ' As with the resolution method, setting the radio button runs its handler, which
            ' enables the sub folder textbox or the browse button.
            Select Case .SaveOutputFolderMethod
                Case ProcessingControlEnum.OuputFolderMethod.Folder
                    Me.uiProcessedImageOutputFolderRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Case ProcessingControlEnum.OuputFolderMethod.SubFolder
                    Me.uiProcessedImageOutputSubFolderRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            End Select
            Me.uiProcessedImageOutputFolderTextbox.Text = .SaveOutputFolder
            Me.uiProcessedImageOutputSubFolderTextbox.Text = .SaveOutputSubFolder
            Me.uiSaveFileReplaceWarningCheckBox.Checked = .SaveFileReplaceWarning
            Me.uiSaveRecreateFolderStructureCheckBox.Checked = .SaveRecreateFolderStructure
        End With

        'validate the child controls
        Me.ValidateAllChildControls()
    End Sub

    'Save the settings from the dialog into the profile
    Public Sub SaveSettingsToProfile(ByVal theProfile As Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If
        With theProfile.Save
            .SaveProcessedImageFileTypeSelectedIndex = Me.uiProcessedImageFileTypeCombobox.SelectedIndex
            ' The selected position is cast straight to the enum, so item order in the combobox
            ' must match the enum's value order.
            .SaveTiffCompressionLevel = CType(Me.uiTiffCompressionLevelCombobox.SelectedIndex, ProcessingControlEnum.TiffCompressionLevelMethod)
            .SaveJpegQuality = CInt(Me.uiJpegQualityRadSpinEditor.Value)
            .SaveRetainMetaInformation = Me.uiRetainMetaInformationCheckbox.Checked
            .SaveInterpolationMethod = CType(Me.uiInterpolationMethodCombobox.SelectedIndex, ProcessingControlEnum.InterpolationMethod)
            .SaveImageFileRenamingAddPrefix = Me.uiRenamingAddPrefixCheckbox.Checked
            .SaveImageFileRenamingAddSuffix = Me.uiRenamingAddSuffixCheckbox.Checked
            .SaveImageFileRenamingPrefix = Me.uiRenamingPrefixTextbox.Text
            .SaveImageFileRenamingSuffix = Me.uiRenamingSuffixTextbox.Text
            ' Each radio button is checked on its own. If neither is On, the profile keeps its
            ' previous resolution method; the same holds for the output folder method below.
            If Me.uiResolutionMaintainOriginalRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .SaveResolutionMethod = ProcessingControlEnum.ResolutionMethod.MaintainOriginal
            End If
            If Me.uiResolutionManuallySetResolutionRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .SaveResolutionMethod = ProcessingControlEnum.ResolutionMethod.ManuallySet
            End If
            ' An empty box is stored as -1, which LoadSettingsFromProfile turns back into an empty
            ' box. Text that is not a whole number, such as pasted text, leaves the profile's value.
            ' MaxLength is 4, so the largest value is 9999 and cannot overflow.
            If Me.uiResolutionDpiTextbox.Text <> "" Then
                Dim theResolution As Integer
                ' InvariantCulture is used when parsing, while LoadSettingsFromProfile formats the
                ' value with CurrentCulture. NumberStyles.Integer allows surrounding whitespace
                ' and a leading sign.
                If Integer.TryParse(Me.uiResolutionDpiTextbox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, theResolution) Then .SaveResolution = theResolution
            Else
                .SaveResolution = -1
            End If
            If Me.uiProcessedImageOutputFolderRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .SaveOutputFolderMethod = ProcessingControlEnum.OuputFolderMethod.Folder
            End If
            If Me.uiProcessedImageOutputSubFolderRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .SaveOutputFolderMethod = ProcessingControlEnum.OuputFolderMethod.SubFolder
            End If
            ' Both folder texts are stored whichever method is selected, so switching methods
            ' later restores the other path as it was.
            .SaveOutputFolder = Me.uiProcessedImageOutputFolderTextbox.Text
            .SaveOutputSubFolder = Me.uiProcessedImageOutputSubFolderTextbox.Text
            .SaveFileReplaceWarning = Me.uiSaveFileReplaceWarningCheckBox.Checked
            .SaveRecreateFolderStructure = Me.uiSaveRecreateFolderStructureCheckBox.Checked
        End With
    End Sub

    'Returns true is all controls are valid and settings can be saved, false otherwise
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' A non-empty error string means the last validation of that textbox failed. Only these
        ' two textboxes are checked, so any other control never blocks saving.
        If Me.uiErrorProvider.GetError(Me.uiResolutionDpiTextbox) <> "" Then
            Return False
        End If
        If Me.uiErrorProvider.GetError(Me.uiProcessedImageOutputSubFolderTextbox) <> "" Then
            Return False
        End If
        Return True
    End Function

    'Validate the output folder sub folder textbox
    Private Shared Sub ValidateOutputSubFolderTextBox(ByVal theTextBox As Telerik.WinControls.UI.RadTextBox, ByVal theErrorProvider As ErrorProvider)
        If theTextBox Is Nothing Then
            Exit Sub
        End If
        If theErrorProvider Is Nothing Then
            Exit Sub
        End If
        ' A disabled textbox never carries an error, so choosing the folder method cannot be
        ' blocked by an unused sub folder name.
        If theTextBox.Enabled = False Then
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub
        End If
        ' A name made only of spaces counts as empty, so "   " is rejected with the enter sub
        ' folder name message.
        If theTextBox.Text.Trim = "" Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterSubFolderName)
        Else
            ' Invalid file name characters include the directory separators, so a single folder
            ' level is enforced. For example, "Processed" passes, while "a\b" is rejected.
            For Each theChar As Char In System.IO.Path.GetInvalidFileNameChars()
                If theTextBox.Text.IndexOf(theChar) >= 0 Then
                    theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName)
                    ' Leaves at the first bad character, so the error message set just before it
                    ' remains in place.
                    Exit Sub
                End If
            Next
            ' Checks the invalid path characters as well, so a character found only in that list
            ' is also rejected.
            For Each theChar As Char In System.IO.Path.GetInvalidPathChars()
                If theTextBox.Text.IndexOf(theChar) >= 0 Then
                    theErrorProvider.SetError(theTextBox, My.Resources.Resource.SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName)
                    Exit Sub
                End If
            Next
            ' The error is cleared only after every character check has passed.
            theErrorProvider.SetError(theTextBox, "")
        End If
    End Sub

    'Validate all the controls on this tab
    Private Sub ValidateAllChildControls()
        ' Runs the same validations as the textbox event handlers, for use after values are set in
        ' code.
        Helper.ValidateNumericTextBox(Me.uiResolutionDpiTextbox, Me.uiErrorProvider, True)
        ValidateOutputSubFolderTextBox(Me.uiProcessedImageOutputSubFolderTextbox, Me.uiErrorProvider)
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' Declared to satisfy IImageSettingControl, so listeners can subscribe to it through the
    ''' interface.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region


End Class
