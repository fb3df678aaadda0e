' Private helpers of the main form that move settings between the option panels, profile files,
' the docking layout and the user interface. Profiles are built by asking each option panel to
' write its part into one new Profile, which is then either saved to disk or handed to the
' processed preview together with a validity result gathered from the same panels. Window layouts
' are read from and written to XML through the RadDock, with the thread culture switched to
' invariant for the duration and restored afterwards. Language and theme changes use re-entry
' flags so that nested calls made during a change return at once. The file dialogs remember their
' last folder through Helper, with separate folders for profiles, layouts and scripting exports.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports RennoRix
Imports MirDotNet.ProfileSettings
Imports MirDotNet.TelerikHelper.RadDockHelper
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI.Localization

Partial Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Member variables and Constants"

#End Region


#Region "Private Methods"

    ''' <summary>
    ''' Save the current image processing profile
    ''' </summary>
    ''' <param name="saveAs"></param>
    ''' <remarks></remarks>
    Private Sub SaveImageProcessingProfile(saveAs As Boolean)

        ' Stays empty only until one of the branches below fills it; on a plain Save it takes
        ' Helper.CurrentProfileFileName, which SynchronizeSaveMenuTools keeps non-empty whenever
        ' the Save tool is enabled.
        Dim profileSaveFileName As String = ""
        Dim currentProfile As Profile
        ' Save As always asks for a file, while a plain Save overwrites the profile file that is
        ' currently loaded or was last saved.
        If saveAs Then
            'Display the File Dialog
            Dim saveDialog As New SaveFileDialog
            saveDialog.CheckFileExists = False
            saveDialog.CheckPathExists = True
            saveDialog.Title = My.Resources.Resource.MainForm_SaveProfileDialogTitle
            saveDialog.Filter = "Multiple Image Resizer Profile (*.mir4p)|*.mir4p"
            saveDialog.AddExtension = True
            saveDialog.InitialDirectory = Helper.LastFolderForOpenedSavedProfile

            ' Cancelling disposes the dialog and returns before any profile is built, so neither
            ' the file on disk nor the current profile name changes.
            If saveDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                saveDialog.Dispose()
                Return
            Else
                Helper.LastFolderForOpenedSavedProfile = Path.GetDirectoryName(saveDialog.FileName)
                profileSaveFileName = saveDialog.FileName
            End If

            saveDialog.Dispose()
            saveDialog = Nothing
        Else
            profileSaveFileName = Helper.CurrentProfileFileName
        End If

        ' The profile is rebuilt from the panels at save time, so it holds what is on screen now
        ' rather than what was last loaded.
        currentProfile = CreateProfileFromImageSettingControls()

        ' On failure the current profile name is left untouched, so a later plain Save still
        ' targets the previous file.
        If Profile.SaveProfile(profileSaveFileName, False, currentProfile) = False Then
            MessageBox.Show(Me, My.Resources.Resource.MainForm_FailedSaveProfile_Message,
              My.Resources.Resource.MainForm_FailedSaveProfile_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Only a successful save makes the chosen file current; the menu sync that follows
            ' then enables the plain Save tool.
            Helper.CurrentProfileFileName = profileSaveFileName

            SynchronizeSaveMenuTools()
        End If

    End Sub

    ''' <summary>
    ''' Synchronize the graphical status of the Save menu tools dependent upon whether there is a current profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SynchronizeSaveMenuTools()

        ' Save As is enabled in both branches; plain Save is enabled only when there is a current
        ' file to overwrite, so at start-up with an empty name only Save As is available.
        If Helper.CurrentProfileFileName = "" Then
            uiSaveImageProcessingProfileTool.Enabled = False
            uiSaveAsImageProcessingProfileTool.Enabled = True
        Else
            uiSaveImageProcessingProfileTool.Enabled = True
            uiSaveAsImageProcessingProfileTool.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Open a window layout
    ''' </summary>
    ''' <param name="loadDefault"></param>
    ''' <remarks></remarks>
    Private Sub OpenWindowLayout(loadDefault As Boolean)
        ' With loadDefault set, the dialog is skipped and the layout comes from the embedded
        ' resource "MirDotNet.default.mir4w" instead of a user file.
        If Not loadDefault Then
            'Display the File Dialog
            Dim openDialog As New OpenFileDialog
            Dim layoutFileName As String = ""
            openDialog.CheckFileExists = True
            openDialog.CheckPathExists = True
            openDialog.Title = My.Resources.Resource.MainForm_OpenWindowLayoutDialogTitle
            openDialog.Filter = "Multiple Image Resizer Window Layout (*.mir4w)|*.mir4w"
            openDialog.Multiselect = False
            ' Opening and saving layouts share LastFolderForOpenedSavedWindowLayout, so both
            ' dialogs start in the folder used most recently by either.
            openDialog.InitialDirectory = Helper.LastFolderForOpenedSavedWindowLayout

            If openDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                openDialog.Dispose()
                Return
            Else
                Helper.LastFolderForOpenedSavedWindowLayout = Path.GetDirectoryName(openDialog.FileName)
                layoutFileName = openDialog.FileName
            End If

            openDialog.Dispose()
            openDialog = Nothing

            'Load the layout
            Dim currentCulturalInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
            ' The culture is made invariant so that any culture-sensitive number formatting used
            ' while parsing the layout XML does not depend on the user's locale, for example a
            ' comma versus a period as decimal separator.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

            Try
                ' A load failure is reported with the exception's own message; the Finally block
                ' restores the user's culture whether or not loading succeeded.
                uiMainRadDock.LoadFromXml(layoutFileName)
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, My.Resources.Resource.MainForm_OpenWindowLayoutDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Thread.CurrentThread.CurrentCulture = currentCulturalInfo
            End Try

        Else

            'Load default layout
            Dim currentCulturalInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

            ' The default layout is read from a manifest resource stream embedded in the assembly,
            ' under the same invariant culture as a user layout.
            uiMainRadDock.LoadFromXml(Me.GetType().Assembly.GetManifestResourceStream("MirDotNet.default.mir4w"))
            Thread.CurrentThread.CurrentCulture = currentCulturalInfo
        End If

        ' Loading a layout can change which windows are hidden or auto-hidden, so every View menu
        ' check is recomputed from the new dock states.
        SynchronizeMenuItemChecksForDockingControls(uiViewSelectImagesTool, uiMainRadDockSelectImagesToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewProcessingOptionsTool, uiMainRadDockProcessingOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewResizingOptionsTool, uiMainRadDockResizingOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewRotateAndFlipOptionsTool, uiMainRadDockRotateOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewBorderOptionsTool, uiMainRadDockBorderOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewCroppingOptionsTool, uiMainRadDockCroppingOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewTextOptionsTool, uiMainRadDockTextOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewSaveOptionsTool, uiMainRadDockSaveOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewGoTool, uiMainRadDockGoToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewImageOverlayOptionsTool, uiMainRadDockImageOverlayOptionsToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewUnprocessedImageTool, uiMainRadDockUnProcessedImagePreviewToolWindow)
        SynchronizeMenuItemChecksForDockingControls(uiViewProcessedImageTool, uiMainRadDockProcessedImagePreviewToolWindow)

        ' The tab selection sits in an empty Try so that a layout in which the tab strip cannot
        ' take index 0 does not abort the rest of the method; any failure is silently ignored.
        Try
            'Make sure that the first tab is selected on the tabstrip4
            ToolTabStrip4.SelectedIndex = 0
        Catch
        End Try

        ' Runs after the layout and menu checks are rebuilt so the form's localized text is
        ' applied to the freshly loaded docking windows.
        ResourceForm()

    End Sub

    ''' <summary>
    ''' Synchronize the check state of the supplied menu item with the supplied docking window's visibility
    ''' </summary>
    ''' <param name="menuItem"></param>
    ''' <param name="dockingToolWindow"></param>
    ''' <remarks></remarks>
    Private Sub SynchronizeMenuItemChecksForDockingControls(menuItem As RadMenuItem, dockingToolWindow As ToolWindow)

        ' AutoHide and Hidden count as hidden. Docked, floating and tabbed windows all show a
        ' checked menu item.
        If dockingToolWindow.DockState = DockState.AutoHide OrElse dockingToolWindow.DockState = DockState.Hidden Then
            menuItem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Else
            menuItem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        End If

    End Sub

    ''' <summary>
    ''' Save the current ui layout
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveWindowLayout()

        ' Counterpart of the user-file branch of OpenWindowLayout, reporting errors in a message
        ' box rather than through a return value.
        Dim layoutFileName As String = ""
        Dim saveDialog As New SaveFileDialog
        saveDialog.CheckFileExists = False
        saveDialog.CheckPathExists = True
        saveDialog.Title = My.Resources.Resource.MainForm_SaveWindowLayoutDialogTitle
        saveDialog.Filter = "Multiple Image Resizer Window Layout (*.mir4w)|*.mir4w"
        saveDialog.AddExtension = True
        saveDialog.InitialDirectory = Helper.LastFolderForOpenedSavedWindowLayout

        ' Cancelling returns before the culture is touched or any file is written.
        If saveDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            saveDialog.Dispose()
            Return
        Else
            Helper.LastFolderForOpenedSavedWindowLayout = Path.GetDirectoryName(saveDialog.FileName)
            layoutFileName = saveDialog.FileName
        End If

        saveDialog.Dispose()
        saveDialog = Nothing

        'Save the layout
        Dim currentCulturalInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' Saving uses the same invariant culture as loading, so a layout written under one locale
        ' reads back the same under another.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Try
            ' The Finally below restores the culture even when writing throws and the error is
            ' shown.
            uiMainRadDock.SaveToXml(layoutFileName)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, My.Resources.Resource.MainForm_SaveWindowLayoutDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Thread.CurrentThread.CurrentCulture = currentCulturalInfo
        End Try

    End Sub

    ''' <summary>
    ''' Determine whether the image processing settings are valid
    ''' </summary>
    ''' <param name="showInvalidSettingsErrorMessage">If set to true will display an error message if the controls are not valid and else will just return if settings are valid</param>
    ''' <param name="suppressSaveTabError">Ignore the Save tab settings check</param>
    ''' <returns>ImageSettingControlsValid object</returns>
    ''' <remarks></remarks>
    Private Function ImageSettingControlsSettingsValid(showInvalidSettingsErrorMessage As Boolean, suppressSaveTabError As Boolean) As ImageSettingControlsValid

        ' The result is constructed with True and each check below can only clear a flag, so a
        ' panel that is never reported invalid stays valid.
        Dim validImageProcessingSettings As New ImageSettingControlsValid(True)


        ' Each failing panel appends its localized display name followed by a line break, so the
        ' message lists every invalid panel on its own line in this fixed order.
        If Not uiProcessingOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.ProcessingSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl & vbCrLf
        End If

        If Not uiResizingOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.ResizingSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl & vbCrLf
        End If

        If Not uiRotateAndFlipOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.RotateFlipSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl & vbCrLf
        End If

        If Not uiBorderOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.BorderSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl & vbCrLf
        End If

        If Not uiCroppingOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.CroppingSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl & vbCrLf
        End If

        If Not uiTextOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.TextSettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl & vbCrLf
        End If

        If Not uiImageOverlayOptionsControl.ControlSettingsValid Then
            validImageProcessingSettings.ImageOverlaySettingsValid = False
            validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl & vbCrLf
        End If

        ' With suppressSaveTabError set, the Save panel is forced valid and left out of the list;
        ' RefreshImagePreview calls with True, so save settings never block a preview.
        If suppressSaveTabError Then
            validImageProcessingSettings.SaveSettingsValid = True
        Else
            If Not uiSaveOptionsControl.ControlSettingsValid Then
                validImageProcessingSettings.SaveSettingsValid = False
                If Not suppressSaveTabError Then
                    validImageProcessingSettings.ErrorOnTabsString &= My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl & vbCrLf
                End If
            End If
        End If

        'Trim trailing end of lines
        If validImageProcessingSettings.ErrorOnTabsString.EndsWith(vbCrLf) Then
            ' Removes the final two-character line break; for example "Resizing" CRLF "Border"
            ' CRLF becomes "Resizing" CRLF "Border", and an empty string is left as is.
            validImageProcessingSettings.ErrorOnTabsString = validImageProcessingSettings.ErrorOnTabsString.Remove(validImageProcessingSettings.ErrorOnTabsString.Length - 2, 2)
        End If

        ' The message is shown only when the settings are invalid and the caller asked for it;
        ' both operands of And are evaluated, which is harmless here.
        If Not validImageProcessingSettings.SettingsValid And showInvalidSettingsErrorMessage Then
            MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageControlSettingsAreNotValid_Message & vbCrLf & vbCrLf & validImageProcessingSettings.ErrorOnTabsString,
             My.Resources.Resource.MainForm_ImageControlSettingsAreNotValid_Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' The result is returned even after the message is shown, so callers can still read the
        ' per-panel flags.
        Return validImageProcessingSettings

    End Function

    ''' <summary>
    ''' Create a Profile from image setting controls
    ''' </summary>
    ''' <returns>A profile</returns>
    ''' <remarks></remarks>
    Private Function CreateProfileFromImageSettingControls() As Profile

        ' Each call creates a fresh Profile, and each panel writes its own part into it, so no
        ' panel's settings carry over from an earlier profile.
        Dim theProfile As New Profile

        'Create the profile
        uiResizingOptionsControl.SaveSettingsToProfile(theProfile)
        uiRotateAndFlipOptionsControl.SaveSettingsToProfile(theProfile)
        uiBorderOptionsControl.SaveSettingsToProfile(theProfile)
        uiCroppingOptionsControl.SaveSettingsToProfile(theProfile)
        uiTextOptionsControl.SaveSettingsToProfile(theProfile)
        uiImageOverlayOptionsControl.SaveSettingsToProfile(theProfile)
        uiSaveOptionsControl.SaveSettingsToProfile(theProfile)
        uiProcessingOptionsControl.SaveSettingsToProfile(theProfile)

        Return theProfile

    End Function

    ''' <summary>
    ''' Refresh the previews
    ''' </summary>
    ''' <param name="theImageFile">image file</param>
    ''' <param name="previewToRefresh">Which preview to refresh</param>
    ''' <remarks></remarks>
    Private Sub RefreshImagePreview(theImageFile As ImageFile, previewToRefresh As ImagePreview)

        ' Validity is checked silently with the Save panel ignored, before either preview is
        ' touched, and the result goes only to the processed preview.
        Dim validSettings = ImageSettingControlsSettingsValid(False, True)

        'Refresh if the un-processed preview is not auto-hidden
        If (previewToRefresh = ImagePreview.All Or previewToRefresh = ImagePreview.UnProcessed) And Not (uiMainRadDockUnProcessedImagePreviewToolWindow.DockState = DockState.AutoHide) Then
            ' Reached only when this preview was requested and its window is not auto-hidden; a
            ' window in the Hidden state is still updated because only AutoHide is tested.
            uiUnProcessedViewImageControl.TheImageFile = theImageFile
            uiUnProcessedViewImageControl.UpdateControl()
        End If

        'Refresh if the processed preview is not auto-hidden
        If (previewToRefresh = ImagePreview.All Or previewToRefresh = ImagePreview.Processed) And Not (uiMainRadDockProcessedImagePreviewToolWindow.DockState = DockState.AutoHide) Then
            ' The processed preview receives a profile freshly built from the current panel values
            ' plus the validity result, so it reflects edits not yet saved to a profile file.
            uiProcessedViewImageControl.TheImageFile = theImageFile
            uiProcessedViewImageControl.TheProfile = CreateProfileFromImageSettingControls()
            uiProcessedViewImageControl.SettingControlsValid = validSettings
            uiProcessedViewImageControl.UpdateControl()
        End If

    End Sub

    ''' <summary>
    ''' Configure help for each control
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigureHelp()

        ' HelpNamespace is set before any keywords, and each control is mapped to a page name
        ' within that help file.
        uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath()
        ' The form itself is mapped to the index page; the calls below give each panel and view
        ' its own topic page.
        ConfigureHelpForControl(Me, "index.html")

        ConfigureHelpForControl(uiSelectImagesControl, "pnlselect.html")
        ConfigureHelpForControl(uiResizingOptionsControl, "pnlresize.html")
        ConfigureHelpForControl(uiRotateAndFlipOptionsControl, "pnlrotate.html")
        ConfigureHelpForControl(uiBorderOptionsControl, "pnlborder.html")
        ConfigureHelpForControl(uiCroppingOptionsControl, "pnlcrop.html")
        ConfigureHelpForControl(uiTextOptionsControl, "pnltext.html")
        ConfigureHelpForControl(uiImageOverlayOptionsControl, "pnlimageoverlay.html")
        ConfigureHelpForControl(uiSaveOptionsControl, "pnlsave.html")
        ConfigureHelpForControl(uiGoControl, "pnlgo.html")

        ConfigureHelpForControl(uiProcessingOptionsControl, "pnlprocess.html")

        ConfigureHelpForControl(uiImageFilesControl, "lvwfiles.html")
        ConfigureHelpForControl(uiProcessedViewImageControl, "pnlpreview.html")
        ConfigureHelpForControl(uiUnProcessedViewImageControl, "pnlview.html")


    End Sub

    ''' <summary>
    ''' Setup the help control for each control
    ''' </summary>
    ''' <param name="ctl"></param>
    ''' <param name="url"></param>
    ''' <remarks></remarks>
    Private Sub ConfigureHelpForControl(ctl As Control, url As String)
        ' HelpNavigator.Topic makes the keyword be used as a topic page name inside the help file
        ' rather than as an index keyword.
        uiHelpProvider.SetHelpNavigator(ctl, HelpNavigator.Topic)
        uiHelpProvider.SetHelpKeyword(ctl, url)
    End Sub

    ''' <summary>
    ''' Change the language to the one selected
    ''' </summary>
    ''' <param name="selectedLanguageMenuItem">The selected language menu item</param>
    ''' <remarks></remarks>
    Private Sub ChangeLanguage(selectedLanguageMenuItem As RadMenuItem)

        ' While a change is in progress the flag is True, so any nested call, for instance from a
        ' handler raised by the ToggleState changes below, returns at once instead of repeating
        ' the change.
        If _ignoreLanguageChange Then
            Exit Sub
        Else
            _ignoreLanguageChange = True
        End If

        'Set all language menuitems to off
        For Each menuItem As RadMenuItem In uiLanguageMainMenuTool.Items
            ' Every language item is cleared first and the selected one is set On only at the end,
            ' after the whole interface has been refreshed.
            menuItem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Next

        'Setup the language for the new threads
        Dim selectedLanguageCode = Helper.ConvertLanguageMenuItemNameToCultureCode(selectedLanguageMenuItem.Name)
        Dim selectedCulture As New CultureInfo(selectedLanguageCode)
        ' Only the UI culture changes, so resource lookups switch language while number and date
        ' formatting keep the user's regional settings.
        Thread.CurrentThread.CurrentUICulture = selectedCulture

        'Refresh UI text
        ResourceForm()
        ' Each panel re-reads its text from resources, which is why the UI culture is set before
        ' any of these calls.
        uiSelectImagesControl.ResourceControl()
        uiResizingOptionsControl.ResourceControl()
        uiRotateAndFlipOptionsControl.ResourceControl()
        uiBorderOptionsControl.ResourceControl()
        uiCroppingOptionsControl.ResourceControl()
        uiTextOptionsControl.ResourceControl()
        uiImageOverlayOptionsControl.ResourceControl()
        uiSaveOptionsControl.ResourceControl()
        uiGoControl.ResourceControl()

        uiProcessingOptionsControl.ResourceControl()

        ' The image file list is reinitialized rather than just re-resourced to pick up the new
        ' language.
        uiImageFilesControl.InitializeControl()
        uiProcessedViewImageControl.ResourceControl()
        uiUnProcessedViewImageControl.ResourceControl()

        'Setup a new localiser for the RadDock
        LocalizationProvider(Of RadDockLocalizationProvider).CurrentProvider = New RadDockLocalizationProviderHelper

        'Update the Go Control action descriptions
        UpdateGoControlActions()

        ' The previews are redrawn for the currently selected file once all text has been updated.
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile(), ImagePreview.All)

        selectedLanguageMenuItem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

        ' The menu item's name, not the culture code, is what gets stored in the configuration
        ' settings.
        Helper.ConfigurationSettings.SelectedLanguageToolKey = selectedLanguageMenuItem.Name

        ' Clearing the flag re-enables language changes; it is set again on the next call that
        ' gets past the guard.
        _ignoreLanguageChange = False

    End Sub

    ''' <summary>
    ''' Change the theme
    ''' </summary>
    ''' <param name="selectedThemeMenuItem">The theme selected</param>
    ''' <remarks></remarks>
    Private Sub ChangeTheme(selectedThemeMenuItem As RadMenuItem)

        ' Same re-entry guard as ChangeLanguage, using its own flag so a theme change and a
        ' language change do not block each other.
        If _ignoreThemeChange Then
            Exit Sub
        Else
            _ignoreThemeChange = True
        End If

        'Set all theme menuitems to off
        uiThemeBlueTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        ' The three theme items are cleared one by one, and only the chosen item is switched back
        ' On after the theme is applied.
        uiThemeSilverTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        uiThemeBlackTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off

        'Set the theme
        Dim theme As Helper.MirTheme
        ' The theme is chosen by exact match on the menu item's name, so renaming a theme item
        ' also requires changing these strings.
        Select Case selectedThemeMenuItem.Name
            Case "uiThemeBlueTool"
                theme = Helper.MirTheme.Blue
            Case "uiThemeSilverTool"
                theme = Helper.MirTheme.Silver
            Case "uiThemeBlackTool"
                theme = Helper.MirTheme.Black
        End Select
        ' SetApplicationTheme both applies the theme and stores it in the configuration settings.
        Me.SetApplicationTheme(theme)

        selectedThemeMenuItem.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

        _ignoreThemeChange = False

    End Sub

    ''' <summary>
    ''' Set the application theme
    ''' </summary>
    ''' <param name="selectedTheme">The theme to set too</param>
    ''' <remarks></remarks>
    Private Sub SetApplicationTheme(selectedTheme As Helper.MirTheme)

        ' Each theme value maps to a Telerik application theme name; setting ApplicationThemeName
        ' restyles every themed control in the application.
        Select Case selectedTheme
            Case Helper.MirTheme.Blue
                Telerik.WinControls.ThemeResolutionService.ApplicationThemeName = "MirBlue"
            Case Helper.MirTheme.Black
                Telerik.WinControls.ThemeResolutionService.ApplicationThemeName = "MirBlack"
            Case Helper.MirTheme.Silver
                Telerik.WinControls.ThemeResolutionService.ApplicationThemeName = "MirSilver"
        End Select

        ' The chosen theme is stored whichever case matched.
        Helper.ConfigurationSettings.SelectedTheme = selectedTheme

    End Sub

    ''' <summary>
    ''' Save the current windowLayout to a file
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveRadDockLayout(fileName As String) As Boolean

        ' Silent counterpart of SaveWindowLayout: the caller supplies the path and receives
        ' success as a Boolean, with no dialog or message shown.
        Dim currentCulturalInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        Dim layoutStream As Stream = Nothing

        Try
            ' FileMode.Create overwrites any existing file; if the file cannot be opened, the
            ' culture is restored before returning False.
            layoutStream = New FileStream(fileName, FileMode.Create, FileAccess.Write)
        Catch ex As Exception
            Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo
            Return False
        End Try

        Dim returnFlag As Boolean = False

        Try
            'Save the stuff
            uiMainRadDock.SaveToXml(layoutStream)
            ' Set only when SaveToXml completes without throwing.
            returnFlag = True
        Catch ex As Exception
            returnFlag = False
        Finally
            If Not layoutStream Is Nothing Then
                ' Closing is guarded separately, so a failure while flushing or closing turns an
                ' otherwise successful save into False.
                Try
                    layoutStream.Flush()
                    layoutStream.Close()
                    layoutStream.Dispose()
                Catch ex As Exception
                    returnFlag = False
                End Try
                layoutStream = Nothing
            End If
        End Try

        ' The culture is restored on every path that got past opening the stream, whether saving
        ' succeeded or not.
        Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo
        Return returnFlag

    End Function

    ''' <summary>
    ''' Load the window layout from a file
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadRadDockLayout(fileName As String) As Boolean

        ' Silent counterpart of the user-file branch of OpenWindowLayout, returning success as a
        ' Boolean instead of showing a message.
        Dim currentCulturalInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        Dim layoutStream As FileStream = Nothing

        Try
            ' A missing file returns False without touching the dock, leaving the current layout
            ' in place.
            If File.Exists(fileName) Then
                layoutStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Else
                Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo
                Return False
            End If
        Catch ex As Exception
            Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo
            Return False
        End Try

        Dim returnFlag As Boolean = False

        Try
            Me.uiMainRadDock.LoadFromXml(layoutStream)
            ' Set only when LoadFromXml completes without throwing.
            returnFlag = True
        Catch ex As Exception
            returnFlag = False
        Finally
            If Not layoutStream Is Nothing Then
                layoutStream.Flush()
                layoutStream.Close()
                layoutStream.Dispose()
                layoutStream = Nothing
            End If
        End Try

        ' Restored after the stream is closed and before the tab selection below.
        Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo

        ' The first tab is selected whether or not the layout loaded, and any failure doing so is
        ' ignored.
        Try
            'Make sure that the first tab is selected on the tabstrip4
            ToolTabStrip4.SelectedIndex = 0
        Catch
        End Try

        Return returnFlag

    End Function

    ''' <summary>
    ''' Export the current the image file list contained in the "Select Images" tab
    ''' to a file which can be used within a scripting application
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ExportImageFileListToScriptingImageListFile()

        'Check there are selected images to export
        If uiImageFilesControl.SelectedImageFiles.Count = 0 Then
            'There are no images
            Dim title As String = My.Resources.Resource.zm4MainForm_CannotExport_Title
            ' With no selected images the user is warned and the method exits before any dialog is
            ' shown or file created.
            Dim message As String = My.Resources.Resource.zm4MainForm_ScriptingExport_NoImages_Message
            MessageBox.Show(Me, message, title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim txtExportFileName As String = ""
        Dim fileDialog As New SaveFileDialog

        fileDialog.CheckFileExists = False
        fileDialog.CheckPathExists = True
        fileDialog.Title = My.Resources.Resource.zm4MainForm_ScriptingExport_ExportToFile_Title
        fileDialog.Filter = "Multiple Image Resizer Image List File (*.txt)|*.txt"
        fileDialog.AddExtension = True
        ' Scripting exports keep their own last folder, separate from profiles and layouts.
        fileDialog.InitialDirectory = Helper.LastFolderForSavedScriptingExport

        ' Cancelling returns before the culture is changed or any file is created.
        If fileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            fileDialog.Dispose()
            Return
        Else
            Helper.LastFolderForSavedScriptingExport = System.IO.Path.GetDirectoryName(fileDialog.FileName)
            txtExportFileName = fileDialog.FileName
        End If

        fileDialog.Dispose()
        fileDialog = Nothing

        Dim currentCulturalInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        Dim exportStream As FileStream = Nothing
        Dim fileWriter As StreamWriter = Nothing
        Dim exportSuccess As Boolean = False
        Try
            ' FileMode.Create overwrites an existing file; the loop then writes one full path per
            ' line in the order of SelectedImageFiles, using StreamWriter's default UTF-8
            ' encoding.
            exportStream = New FileStream(txtExportFileName, FileMode.Create, FileAccess.Write)
            fileWriter = New StreamWriter(exportStream)

            For Each imgFile As ImageFile In uiImageFilesControl.SelectedImageFiles
                fileWriter.WriteLine(imgFile.FullPath)
            Next

            ' Set only after every path has been written without an exception.
            exportSuccess = True

        Catch ex As Exception
            exportSuccess = False
        Finally
            ' Closing the StreamWriter also closes the FileStream it wraps; a failure while
            ' flushing or closing marks the export as failed.
            If Not fileWriter Is Nothing Then
                Try
                    fileWriter.Flush()
                    fileWriter.Close()
                    fileWriter.Dispose()
                Catch ex As Exception
                    exportSuccess = False
                End Try
            End If
        End Try

        Threading.Thread.CurrentThread.CurrentCulture = currentCulturalInfo

        ' The user is told the outcome either way, with a warning icon when the export did not
        ' complete.
        If exportSuccess Then
            Dim title As String = My.Resources.Resource.zm4MainForm_ExportComplete_Title
            Dim message As String = My.Resources.Resource.zm4MainForm_ExportComplete_Message
            MessageBox.Show(Me, message, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim title As String = My.Resources.Resource.zm4MainForm_ExportFailed_Title
            Dim message As String = My.Resources.Resource.zm4MainForm_ExportFailed_Message
            MessageBox.Show(Me, message, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

#End Region


End Class
