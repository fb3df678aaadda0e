' Hosts a single Go button and a label listing the pending image-processing actions. Clicking Go
' raises RequestToProcessAllImages, so the work is done by whoever handles that event.
' InitializeControl sets up auto-grow group boxes in the flow panel and then loads the localized
' captions. The profile methods keep no settings, and validation always passes.
Imports MirDotNet.TelerikHelper.RadGroupBoxHelper

Friend Class GoControl
    Implements IImageSettingControl

    ' Used to communicate settings changes of the image being processed in/out
    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged
    ' Fired from the user clicking the GO button
    Public Event RequestToProcessAllImages As EventHandler(Of EventArgs)

#Region "Control Property Set and Gets"
    ''' <summary>
    ''' Setting an empty string, or Nothing (VB's = treats it as ""), shows the resource's
    ''' no-actions text, so the getter then returns that text rather than "".
    ''' </summary>
    Public Property Actions() As String
        Get
            Return Me.uiImageProcessingActionsLabel.Text
        End Get
        Set(ByVal value As String)
            If value = "" Then
                Me.uiImageProcessingActionsLabel.Text = My.Resources.Resource.GoControl_uiImageProcessingActionsLabel_NoActions
            Else
                Me.uiImageProcessingActionsLabel.Text = value

            End If

        End Set
    End Property
#End Region

#Region "Overloaded and Interface Events"
    Private Sub GoControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Request that all images be processed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub uiGoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGoButton.Click


        ' The control passes itself as sender and does no processing here.
        RaiseEvent RequestToProcessAllImages(Me, New EventArgs)
    End Sub
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        Dim theAttachRadGroupBoxHelper As New RadGroupBoxGeneralHelper
        ' The helper is given only uiFlowLayoutPanel, so it affects group boxes inside that panel.
        theAttachRadGroupBoxHelper.AttachAllRadGroupBoxesForAutoGrowResize(uiFlowLayoutPanel)
        ''Call the resource for this control
        ResourceControl()
    End Sub
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        Me.uiActionsGroupbox.Text = My.Resources.Resource.GoControl_uiActionsGroupbox
        Me.uiGoButton.Text = My.Resources.Resource.GoControl_uiGoButton
    End Sub

    ''' <summary>
    ''' No state is read, so the profile is left untouched.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile

    End Sub
    ''' <summary>
    ''' Nothing is written, so saving leaves the profile unchanged.
    ''' </summary>
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile

    End Sub

    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid

        ' Always reports valid.
        Return True

    End Function
#End Region


End Class
