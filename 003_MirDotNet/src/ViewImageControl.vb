' Shows a preview of one image file inside a stack of full-size panels, of which the Display
' helpers leave exactly one visible: no selection, loading or processing, options changed, error,
' or the image itself. InitializeControl fixes the display style and creates either a
' profile-driven processor helper for the processed preview or a plain processor for the
' unprocessed one, so it must run before UpdateControl. UpdateControl stops any running preview
' thread and starts DoImageProcessingPreview on a new thread, which sends every UI change back
' through Invoke. OptionsChanged stops the thread without restarting it, and the two refresh links
' raise RequestUpdate so the host can start a new preview.
Imports System.Threading
Imports System.ComponentModel
Imports RennoRix
Imports MirDotNet.ProfileSettings
Imports Telerik.WinControls.UI

Friend Class ViewImageControl
    Inherits UserControl
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Chosen once in InitializeControl; it decides which processor object exists and whether the
    ''' busy label reads as processing or loading.
    ''' </summary>
    Public Enum DisplayStyleType
        ProcessedImage
        UnProcessedImage
    End Enum

    ''' <summary>
    ''' Raised only by the two refresh links; after an error or an options change the control does
    ''' not reprocess on its own, so the host handles this by calling UpdateControl.
    ''' </summary>
    Public Event RequestUpdate As EventHandler(Of EventArgs)

    Private _displayStyle As DisplayStyleType
    ''' <summary>
    ''' Only one of this field and the helper below is created, matching the display style; the
    ''' other stays Nothing.
    ''' </summary>
    Private _processor As ImageProcessor
    Private _processorHelper As ImageProcessorHelper

    Private _theImageFile As ImageFile


    Private _theProfile As Profile
    Private _settingControlsValid As ImageSettingControlsValid
    ''' <summary>
    ''' The current preview worker, kept so a later UpdateControl or OptionsChanged can abort it and
    ''' wait for it to end before the control changes state.
    ''' </summary>
    Private _processingThread As Thread

#Region "Public Properties"
    Public Property TheImageFile As ImageFile
        Get
            Return _theImageFile
        End Get
        Set(ByVal value As ImageFile)
            _theImageFile = value
        End Set
    End Property

    Public Property TheProfile As Profile
        Get
            Return _theProfile
        End Get
        Set(ByVal value As Profile)
            _theProfile = value
        End Set
    End Property

    ''' <summary>
    ''' Used before a processed preview of a selected file: SettingsValid gates processing and
    ''' ErrorOnTabsString fills the settings error message, so it must be set before that path runs.
    ''' </summary>
    Public Property SettingControlsValid As ImageSettingControlsValid
        Get
            Return _settingControlsValid
        End Get
        Set(ByVal value As ImageSettingControlsValid)
            _settingControlsValid = value
        End Set
    End Property
#End Region

#Region "Public Methods"
    Public Sub InitializeControl(ByVal displayStyle As DisplayStyleType)
        _displayStyle = displayStyle

        Select Case displayStyle
            Case DisplayStyleType.ProcessedImage
                _processorHelper = New ImageProcessorHelper
            Case DisplayStyleType.UnProcessedImage
                _processor = New ImageProcessor
        End Select

        ' Each panel is pinned to the top-left corner at the control's full size and anchored on
        ' every side, so the panels overlap exactly and the visible one keeps filling the control
        ' as it resizes.
        Me.FixLocationAndAnchorPanel(uiErrorPanel)
        Me.FixLocationAndAnchorPanel(uiProcessingPanel)
        Me.FixLocationAndAnchorPanel(uiOptionsChangedPanel)
        Me.FixLocationAndAnchorPanel(uiNoSelectedImagePanel)
        Me.FixLocationAndAnchorPanel(uiImagePanel)
        ' Until a file is set and a preview runs, the control starts on the no-selection panel.
        Me.DisplayNoSelectionPanel()

        Me.ResourceControl()
    End Sub

    Public Sub ResourceControl()
        uiErrorClickToRefreshLinkLabel.Text = My.Resources.Resource.ViewImageControl_uiErrorClickToRefreshLinkLabel
        uiOptionsChangedClickToRefreshLinkLabel.Text = My.Resources.Resource.ViewImageControl_uiOptionsChangedClickToRefreshLinkLabel
        uiOptionsChangedLabel.Text = My.Resources.Resource.ViewImageControl_uiOptionsChangedLabel
        uiNoSelectedImageLabel.Text = My.Resources.Resource.ViewImageControl_uiNoSelectedImageLabel

        ' The busy panel is shared by both styles; only its wording differs.
        Select Case _displayStyle
            Case DisplayStyleType.ProcessedImage
                uiProcessingLabel.Text = My.Resources.Resource.ViewImageControl_uiProcessingLabel
            Case DisplayStyleType.UnProcessedImage
                uiProcessingLabel.Text = My.Resources.Resource.ViewImageControl_uiLoadingLabel
        End Select
    End Sub

    Public Sub UpdateControl()
        ' Any earlier preview thread is asked to stop before a new one starts. As in
        ' OptionsChanged, this waits for the old thread to end.
        If _processingThread IsNot Nothing Then
            _processingThread.Abort()
            _processingThread.Join()
        End If
        ' Runs after any old thread has ended and before the new one loads an image.
        Helper.ForceOptimizedFullGarbageCollection()

        _processingThread = New Thread(AddressOf DoImageProcessingPreview)
        ' Under Mono a new thread runs the flowed context's culture callbacks as it starts, and an
        ' Abort that lands there ends the whole process, so no context flows to the preview thread.
        Using ExecutionContext.SuppressFlow()
            _processingThread.Start()
        End Using
    End Sub

    Public Sub DoImageProcessingPreview()
        Try
            Select Case _displayStyle
                Case DisplayStyleType.ProcessedImage
                    ' Shown first, through Invoke since this runs on the worker thread, so the
                    ' busy panel stays up while processing takes place.
                    Me.DisplayProcessingPanel()

                    If _theImageFile Is Nothing Then
                        Me.DisplayNoSelectionPanel()
                    Else
                        ' Invalid settings end the preview on the error panel with the settings
                        ' message; nothing is processed.
                        If Not _settingControlsValid.SettingsValid() Then
                            Me.UpdateErrorPanelMessageErrorSettings()
                            Me.DisplayErrorPanel()
                        Else
                            _theProfile.Processing.ProcessingOptions.Sort()

                            Try
                                ' Only ImageProcessorException is handled here; any other
                                ' exception falls to the outer Catch, which shows the same
                                ' processing error.
                                _processorHelper.ProcessImage(_theImageFile.FullPath, _theProfile, False)
                                Me.SetPreviewImage(_processorHelper.ProcessedImage)
                                Me.DisplayImagePanel()
                            Catch ex As ImageProcessorException
                                Me.UpdateErrorPanelMessageErrorProcessing()
                                Me.DisplayErrorPanel()
                            End Try
                        End If
                    End If

                Case DisplayStyleType.UnProcessedImage
                    Me.DisplayProcessingPanel()

                    If _theImageFile Is Nothing Then
                        Me.DisplayNoSelectionPanel()
                    Else
                        Try
                            ' Reads the file through the property, which returns the same field
                            ' tested above.
                            _processor.Load(TheImageFile)
                            Me.SetPreviewImage(_processor.ProcessImage)
                            Me.DisplayImagePanel()
                        Catch ex As ImageProcessorException
                            Me.UpdateErrorPanelMessageErrorProcessing()
                            Me.DisplayErrorPanel()
                        End Try
                    End If
            End Select
        Catch ex As Exception
            ' Every other exception ends the preview on the error panel. A ThreadAbortException
            ' from Abort is caught here too, shows nothing, and the runtime raises it again
            ' at the end of this block.
            If Not TypeOf ex Is ThreadAbortException Then
                ' The inner Try swallows any failure of the UI update itself, so nothing more is
                ' thrown out of the worker thread.
                Try
                    Me.UpdateErrorPanelMessageErrorProcessing()
                    Me.DisplayErrorPanel()
                Catch
                End Try
            End If
            ' Runs on every exception path, the abort included, before the abort is raised again.
            Helper.ForceOptimizedFullGarbageCollection()
        End Try
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Called from the worker thread, it calls itself again on the UI thread through Invoke, which
    ''' waits until the image has been assigned.
    ''' </summary>
    Private Sub SetPreviewImage(ByVal theImage As Image)
        If Me.uiImagePictureBox.InvokeRequired Then
            Me.Invoke(New Action(Of Image)(AddressOf SetPreviewImage), theImage)
        Else
            Me.uiImagePictureBox.Image = theImage
        End If
    End Sub

    Private Delegate Sub UpdateErrorPanel()
    ''' <summary>
    ''' The settings message is the fixed resource text, two line breaks, then the tab error text
    ''' from SettingControlsValid.
    ''' </summary>
    Private Sub UpdateErrorPanelMessageErrorSettings()
        If Me.uiErrorLabel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf UpdateErrorPanelMessageErrorSettings)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiErrorLabel.Text = My.Resources.Resource.ViewImageControl_UnableToPreviewErrorInSettings_Message & vbCrLf & vbCrLf & _settingControlsValid.ErrorOnTabsString
        End If
    End Sub

    Private Sub UpdateErrorPanelMessageErrorProcessing()
        If Me.uiErrorLabel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf UpdateErrorPanelMessageErrorProcessing)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiErrorLabel.Text = My.Resources.Resource.ViewImageControl_ErrorProcessingImage_Message
        End If
    End Sub

    Private Delegate Sub ShowImagePanel()
    ''' <summary>
    ''' Each Display helper follows the same pattern: hop to the UI thread if needed, then make one
    ''' panel visible and hide the other four.
    ''' </summary>
    Private Sub DisplayImagePanel()
        If Me.uiImagePanel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf DisplayImagePanel)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiImagePanel.Visible = True
            Me.uiErrorPanel.Visible = False
            Me.uiNoSelectedImagePanel.Visible = False
            Me.uiProcessingPanel.Visible = False
            Me.uiOptionsChangedPanel.Visible = False

        End If
    End Sub

    Private Delegate Sub ShowOptionsChangedPanel()
    Private Sub DisplayOptionsChangedPanel()
        If Me.uiImagePanel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf DisplayOptionsChangedPanel)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiImagePanel.Visible = False
            Me.uiErrorPanel.Visible = False
            Me.uiNoSelectedImagePanel.Visible = False
            Me.uiProcessingPanel.Visible = False
            Me.uiOptionsChangedPanel.Visible = True

        End If
    End Sub

    Private Delegate Sub ShowErrorPanel()
    Private Sub DisplayErrorPanel()
        If Me.uiErrorPanel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf DisplayErrorPanel)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiImagePanel.Visible = False
            Me.uiErrorPanel.Visible = True
            Me.uiNoSelectedImagePanel.Visible = False
            Me.uiProcessingPanel.Visible = False
            Me.uiOptionsChangedPanel.Visible = False

        End If
    End Sub

    Private Delegate Sub ShowNoImageSelectedPanel()
    Private Sub DisplayNoSelectionPanel()
        ' Any of the panels gives the same InvokeRequired answer, since all of them belong to this
        ' control's thread.
        If Me.uiErrorPanel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf DisplayNoSelectionPanel)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiImagePanel.Visible = False
            Me.uiErrorPanel.Visible = False
            Me.uiNoSelectedImagePanel.Visible = True
            Me.uiProcessingPanel.Visible = False
            Me.uiOptionsChangedPanel.Visible = False

        End If
    End Sub

    Private Delegate Sub ShowProcessingPanel()
    Private Sub DisplayProcessingPanel()
        If Me.uiErrorPanel.InvokeRequired Then
            Dim d As New ShowImagePanel(AddressOf DisplayProcessingPanel)
            Me.Invoke(d, New Object() {})
        Else
            Me.uiImagePanel.Visible = False
            Me.uiErrorPanel.Visible = False
            Me.uiNoSelectedImagePanel.Visible = False
            Me.uiProcessingPanel.Visible = True
            Me.uiOptionsChangedPanel.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Stops the preview without starting a new one; with a file selected it shows the panel whose
    ''' link asks the host to refresh, otherwise the no-selection panel.
    ''' </summary>
    Public Sub OptionsChanged()
        If _processingThread IsNot Nothing Then
            _processingThread.Abort()
            _processingThread.Join()
        End If

        If _theImageFile Is Nothing Then
            Me.DisplayNoSelectionPanel()
        Else
            Me.DisplayOptionsChangedPanel()
        End If
    End Sub

    ''' <summary>
    ''' After the panel is sized to the control in designer units, it is corrected for the current
    ''' DPI scaling.
    ''' </summary>
    Private Sub FixLocationAndAnchorPanel(ByVal thePanel As RadPanel)
        thePanel.Location = New Point(0, 0)
        thePanel.Size = Me.Size
        thePanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(thePanel, CurrentAutoScaleDimensions, True, True)
    End Sub

#End Region
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Both refresh links do the same thing: ask the host for a new preview through RequestUpdate.
    ''' </summary>
    Private Sub uiOptionsChangedClickToRefreshLinkLabel_Click(sender As Object, e As EventArgs) Handles uiOptionsChangedClickToRefreshLinkLabel.Click
        RaiseEvent RequestUpdate(Me, New EventArgs)
    End Sub

    Private Sub uiErrorClickToRefreshLinkLabel_Click(sender As Object, e As EventArgs) Handles uiErrorClickToRefreshLinkLabel.Click
        RaiseEvent RequestUpdate(Me, New EventArgs)
    End Sub
#End Region

End Class
