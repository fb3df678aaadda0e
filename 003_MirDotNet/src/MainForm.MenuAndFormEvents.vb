Imports Telerik.WinControls
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI

Partial Class MainForm
    Inherits RadForm

    ''' <summary>
    ''' Themes are registered before SetApplicationTheme runs, because a theme can only be applied
    ''' once its package is loaded. Moving the theme call above the loads would apply a theme that
    ''' is not yet known.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        'load themes into application to make available

        ThemeResolutionService.LoadPackageResource("MirDotNet.MirBlue.tssp")
        ' These names must match the embedded resource names exactly, including the namespace
        ' prefix.
        ThemeResolutionService.LoadPackageResource("MirDotNet.MirBlack.tssp")
        ThemeResolutionService.LoadPackageResource("MirDotNet.MirSilver.tssp")

        'set the theme from the configuration file
        SetApplicationTheme(Helper.ConfigurationSettings.SelectedTheme)

    End Sub

#Region "FileMenuStripEventHandlers"
    'Opens an image processing profile
    Private Sub uiOpenImageProcessingProfileTool_Click(sender As System.Object, e As System.EventArgs) Handles uiOpenImageProcessingProfileTool.Click
        OpenImageProcessingProfile()
    End Sub

    'saves an image processing profile
    Private Sub uiSaveImageProcessingProfileTool_Click(sender As System.Object, e As System.EventArgs) Handles uiSaveImageProcessingProfileTool.Click
        SaveImageProcessingProfile(False)
    End Sub

    'save as an image processing profile
    Private Sub uiSaveAsImageProcessingProfileTool_Click(sender As System.Object, e As System.EventArgs) Handles uiSaveAsImageProcessingProfileTool.Click
        SaveImageProcessingProfile(True)
    End Sub

    'exits the application
    Private Sub uiExitTool_Click(sender As System.Object, e As System.EventArgs) Handles uiExitTool.Click
        Me.Close()
    End Sub
#End Region

#Region "LanguageMenuStripEventHandlers"

    'what to do when a language is selected
    Private Sub uiLanguageAllTool_Click(sender As System.Object, e As System.EventArgs) Handles uiLanguageEnglishTool.Click, uiLanguageSpanishTool.Click, uiLanguageDutchTool.Click, uiLanguageDanishTool.Click, uiLanguageFrenchTool.Click, uiLanguagePortugueseTool.Click, uiLanguageCzechTool.Click, uiLanguageGalicianTool.Click, uiLanguageGermanTool.Click, uiLanguageItalianTool.Click, _
            uiLanguageBulgarianTool.Click, uiLanguageGreekTool.Click, uiLanguageCatalanTool.Click, uiLanguagePolishTool.Click, uiLanguageTurkishTool.Click, uiLanguageArabicTool.Click, uiLanguageChineseTraditionalTool.Click, uiLanguageHungarianTool.Click, uiLanguageSwedishTool.Click, uiLanguageRussianTool.Click, uiLanguageUkrainianTool.Click
        ' One handler serves every language item, so the clicked item itself identifies the
        ' language. Each new language item must be added to the Handles list.
        Dim theMenuItem As RadMenuItem = sender
        ChangeLanguage(theMenuItem)
    End Sub

#End Region

#Region "HelpMenuStripEventHandlers"
    'shows the about form
    Private Sub uiAboutTool_Click(sender As System.Object, e As System.EventArgs) Handles uiAboutTool.Click
        ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly once
        ' the dialog returns.
        Dim theAboutForm As New AboutForm
        theAboutForm.ShowDialog(Me)
        theAboutForm.Dispose()
        theAboutForm = Nothing
    End Sub

    'shows help
    Private Sub uiHelpTool_Click(sender As System.Object, e As System.EventArgs) Handles uiHelpTool.Click
        Help.ShowHelp(Me, Helper.GetHelpFilePath)
    End Sub

    'purchase a commercial license
    Private Sub uiPurchaseCommercialLicenseTool_Click(sender As System.Object, e As System.EventArgs) Handles uiPurchaseCommercialLicenseTool.Click
        Helper.StartExternalProcessByFileName("http://www.vendor-site.example/commercial.aspx", True, False, "")
    End Sub

    'check for updates
    Private Sub uiCheckForUpdatesTool_Click(sender As System.Object, e As System.EventArgs) Handles uiCheckForUpdatesTool.Click
        Dim theCheckForUpdateForm As New CheckForUpdateForm
        theCheckForUpdateForm.ShowDialog(Me)
        If theCheckForUpdateForm.ShutDownApplyUpdate = True Then
            'set helper to perform an update - we will do this on shutdown to help ensure we can update the 
            'required files without any other files being in use.
            Helper.OnShutDownPerformUpdate = True
            ' The path is read before the dialog is disposed below, since its properties are not
            ' to be used after disposal.
            Helper.OnShutDownDownloadedUpdateZipPath = theCheckForUpdateForm.DownloadedUpdateFilePath
        End If
        theCheckForUpdateForm.Dispose()
        theCheckForUpdateForm = Nothing
        ' This tests the shared helper flag, not the dialog result, so the form also closes if an
        ' update was queued earlier. Close raises FormClosing, which still saves layout, profile
        ' and configuration first.
        If Helper.OnShutDownPerformUpdate = True Then
            'we will need to close down the application to update all the required files
            Me.Close()
        End If
    End Sub

    'support form
    Private Sub uiSupportTool_Click(sender As System.Object, e As System.EventArgs) Handles uiSupportTool.Click
        Dim theSupportForm As New SupportForm
        theSupportForm.ShowDialog(Me)
        theSupportForm.Dispose()
        theSupportForm = Nothing
    End Sub
#End Region

#Region "ScriptingMenuStripEventHandlers"
    'exports profile to script
    Private Sub uiScriptingSaveProcessingOptionsToScriptTool_Click(sender As System.Object, e As System.EventArgs) Handles uiScriptingSaveProcessingOptionsToScriptTool.Click
        ExportProfileToScriptFile()
    End Sub

    'exports image files to script
    Private Sub uiScriptingSaveSelectedImagesToImageFileListTool_Click(sender As System.Object, e As System.EventArgs) Handles uiScriptingSaveSelectedImagesToImageFileListTool.Click
        ExportImageFileListToScriptingImageListFile()
    End Sub

#End Region

#Region "ThemeMenuStripEventHandlers"

    'what to do when theme is clicked
    Private Sub uiThemeAllTool_Click(sender As System.Object, e As System.EventArgs) Handles uiThemeBlackTool.Click, uiThemeBlueTool.Click, uiThemeSilverTool.Click
        Dim theMenuItem As RadMenuItem = sender
        ChangeTheme(theMenuItem)
    End Sub
#End Region

#Region "ViewMenuStripEventHandlers"
    Private Sub uiViewBorderOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewBorderOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockBorderOptionsToolWindow)
    End Sub

    Private Sub uiViewCroppingOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewCroppingOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockCroppingOptionsToolWindow)
    End Sub

    Private Sub uiViewImageOverlayOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewImageOverlayOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockImageOverlayOptionsToolWindow)
    End Sub

    Private Sub uiViewSelectImagesTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewSelectImagesTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockSelectImagesToolWindow)
    End Sub

    Private Sub uiViewTextOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewTextOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockTextOptionsToolWindow)
    End Sub

    Private Sub uiViewProcessingOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewProcessingOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockProcessingOptionsToolWindow)
    End Sub

    Private Sub uiViewResizingOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewResizingOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockResizingOptionsToolWindow)
    End Sub

    Private Sub uiViewRotateAndFlipOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewRotateAndFlipOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockRotateOptionsToolWindow)
    End Sub

    Private Sub uiViewSaveOptionsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewSaveOptionsTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockSaveOptionsToolWindow)
    End Sub

    Private Sub uiViewGoTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewGoTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockGoToolWindow)
    End Sub

    Private Sub uiViewUnprocessedImageTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewUnprocessedImageTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockUnProcessedImagePreviewToolWindow)
        ' Only the unprocessed preview is refreshed, because only that window was just shown or
        ' hidden.
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.UnProcessed)

    End Sub

    Private Sub uiViewProcessedImageTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewProcessedImageTool.Click
        Dim theMenuItem As RadMenuItem = sender
        SynchroniseViewStateOfDockingPanelControl(theMenuItem, uiMainRadDockProcessedImagePreviewToolWindow)
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.Processed)
    End Sub

    Private Sub uiViewHideAllWindowsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewHideAllWindowsTool.Click
        ' Hiding all windows needs no preview refresh; showing them below refreshes both previews.
        ShowAllDockingPanelControls(False)
    End Sub

    Private Sub uiViewShowAllWindowsTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewShowAllWindowsTool.Click
        ShowAllDockingPanelControls(True)
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.All)
    End Sub

    Private Sub uiViewRestoreDefaultWindowLayoutTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewRestoreDefaultWindowLayoutTool.Click
        Dim theResult As DialogResult
        ' Only Yes restores the default layout. No and Cancel both leave the current layout as it
        ' is.
        theResult = MessageBox.Show(Me, My.Resources.Resource.MainForm_RestoreDefaultWindowLayout_Message, My.Resources.Resource.MainForm_RestoreDefaultWindowLayout_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If theResult = Windows.Forms.DialogResult.Yes Then
            ' True asks for the default layout. The same call is the start-up fallback when the
            ' saved layout cannot be loaded.
            OpenWindowLayout(True)
            RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.All)
        End If
    End Sub

    Private Sub uiViewOpenWindowLayoutTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewOpenWindowLayoutTool.Click
        OpenWindowLayout(False)
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.All)
    End Sub

    Private Sub uiViewSaveWindowLayoutTool_Click(sender As System.Object, e As System.EventArgs) Handles uiViewSaveWindowLayoutTool.Click
        SaveWindowLayout()
    End Sub
#End Region

#Region "MainFormEventHandlers"
    'when we close the mir form we need to perform various config tasks
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'we need to save the settings straight away so that any later closures do not interfere with this
        SaveRadDockLayout(Helper.SavedWindowLayoutOnCloseFile)

        'save last path added images were added from
        Helper.ConfigurationSettings.LastPathAddedImagesFrom = Helper.LastFolderForAddImages

        'save state of the form - normal, maximized, minimized
        Helper.ConfigurationSettings.ApplicationMainWindowState = Me.WindowState

        'if window is normal, save the dimensions so we can return to them
        If Me.WindowState = FormWindowState.Normal Then
            ' Bounds are stored only in the Normal state, so a maximized or minimized close keeps
            ' the last normal size and position for the next start.
            Helper.ConfigurationSettings.ApplicationMainWindowWidth = Me.Width
            Helper.ConfigurationSettings.ApplicationMainWindowHeight = Me.Height
            Helper.ConfigurationSettings.ApplicationMainWindowLocationX = Me.Location.X
            Helper.ConfigurationSettings.ApplicationMainWindowLocationY = Me.Location.Y
        End If

        'save profile on close
        Dim theSavedProfileOnCloseSuccess As Boolean
        Dim theProfile As ProfileSettings.Profile
        ' The profile is built from the current option panels and written to the file that
        ' MainForm_Shown loads on the next start.
        theProfile = CreateProfileFromImageSettingControls()
        theSavedProfileOnCloseSuccess = ProfileSettings.Profile.SaveProfile(Helper.SavedProfileOnCloseFile, False, theProfile)


        'save configuration
        Helper.SaveMirConfiguration()

    End Sub

    'when the mir form is shown we need to set up various details
    Private Sub MainForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        'configure the docking panels
        ConfigureRadDock()

        'initialize panels
        uiSelectImagesControl.InitializeControl()
        ' Every panel is initialized before any profile settings are loaded into it below.
        ' Reversing this order would load settings into uninitialized controls.
        uiResizingOptionsControl.InitializeControl()
        uiRotateAndFlipOptionsControl.InitializeControl()
        uiBorderOptionsControl.InitializeControl()
        uiCroppingOptionsControl.InitializeControl()
        uiTextOptionsControl.InitializeControl()
        uiImageOverlayOptionsControl.InitializeControl()
        uiSaveOptionsControl.InitializeControl()
        uiGoControl.InitializeControl()
        uiProcessingOptionsControl.InitializeControl()
        uiImageFilesControl.InitializeControl()
        ' The two view controls share one type. The display style passed here decides which of
        ' them shows the processed image.
        uiProcessedViewImageControl.InitializeControl(ViewImageControl.DisplayStyleType.ProcessedImage)
        uiUnProcessedViewImageControl.InitializeControl(ViewImageControl.DisplayStyleType.UnProcessedImage)

        'load profile from disk if it exists
        Dim theProfile As ProfileSettings.Profile = Nothing

        ' LoadProfile may return Nothing, for example when no saved file exists. That case is
        ' handled just below.
        theProfile = ProfileSettings.Profile.LoadProfile(Helper.SavedProfileOnCloseFile, False)

        'we need to know whether we actually loaded a profile or not. if load profile fails, we will just use a blank one
        ' we need to know if a standard profile has just been loaded with some items enabled - especially rotate/flip,resizing, text, overlay and cropping

        Dim isLoadedStandardProfile As Boolean = True
        ' A failed load falls back to a new blank profile, and the flag records that no saved
        ' profile was used.
        If theProfile Is Nothing Then
            theProfile = New ProfileSettings.Profile
            isLoadedStandardProfile = False
        End If
        'load settings from profile
        uiResizingOptionsControl.LoadSettingsFromProfile(theProfile)
        ' The processing order is loaded last, after the option panels.
        uiRotateAndFlipOptionsControl.LoadSettingsFromProfile(theProfile)
        uiBorderOptionsControl.LoadSettingsFromProfile(theProfile)
        uiCroppingOptionsControl.LoadSettingsFromProfile(theProfile)
        uiTextOptionsControl.LoadSettingsFromProfile(theProfile)
        uiImageOverlayOptionsControl.LoadSettingsFromProfile(theProfile)
        uiSaveOptionsControl.LoadSettingsFromProfile(theProfile)
        'load the processing order if found in the file
        uiProcessingOptionsControl.LoadSettingsFromProfile(theProfile)
        'there is a main form issue where we load the initial startup profile.  This has all of the processing options enabled in it
        ' as a result of this the user sees all of the options both on the processing left hand panel and the right hand options panel
        'However if a user has quit the application with only 2 processing options active, then on next starting, seeing the same two
        ' checked in the list of processing options, should also see the relevant right hand panels for those options to be active so
        'that they can change the related options. To achieve this, we need to ensure that :
        'i) When loading a new profile for on start, we disable any right hand options panels related to any processing
        'options that are disabled
        'ii) If the loaded profile has all of the processing options enabled, then we only want the resizing and select
        'images panels to actually be enabled.


        If isLoadedStandardProfile = False Then
            ' With a blank profile, only the select images, resizing, save, go and processing
            ' panels stay enabled. Resizing is deliberately absent from this list.
            uiRotateAndFlipOptionsControl.Enabled = False
            uiBorderOptionsControl.Enabled = False
            uiCroppingOptionsControl.Enabled = False
            uiTextOptionsControl.Enabled = False
            uiImageOverlayOptionsControl.Enabled = False

        End If

        'update the go control
        UpdateGoControlActions()

        'set save and save as menu settings
        SynchronizeSaveMenuTools()

        'configure help
        ConfigureHelp()

        'set window state for MainForm
        Me.WindowState = Helper.ConfigurationSettings.ApplicationMainWindowState

        ' The window state is applied first, and the stored bounds are used only when it is
        ' Normal. Otherwise the maximized or minimized state governs the size.
        If Me.WindowState = FormWindowState.Normal Then
            Me.Width = Helper.ConfigurationSettings.ApplicationMainWindowWidth
            Me.Height = Helper.ConfigurationSettings.ApplicationMainWindowHeight
            Me.Location = New System.Drawing.Point(Helper.ConfigurationSettings.ApplicationMainWindowLocationX, Helper.ConfigurationSettings.ApplicationMainWindowLocationY)
        End If

        'set last folder used to add images to one that is stored in configuration settings file
        Helper.LastFolderForAddImages = Helper.ConfigurationSettings.LastPathAddedImagesFrom

        'attempt to load the rad dock layout
        If Not LoadRadDockLayout(Helper.SavedWindowLayoutOnCloseFile) Then
            ' If the layout saved on close is missing or fails to load, the default layout is
            ' opened instead.
            OpenWindowLayout(True)
        End If


        'handles setting language
        Dim theMenuItemName As String = Helper.ConfigurationSettings.SelectedLanguageToolKey
        Dim theMenuItemToUse As RadMenuItem = Nothing

        ' The stored key is compared with each item's Name. The loop casts every entry to
        ' RadMenuItem, so the language menu must hold only RadMenuItem entries.
        For Each aToolStripMenuItem As RadMenuItem In uiLanguageMainMenuTool.Items
            If aToolStripMenuItem.Name = theMenuItemName Then
                theMenuItemToUse = aToolStripMenuItem
                Exit For
            End If
        Next

        'this code will attempt to set the selected menu item in the language menu to the language stored in the configuration
        'file. If that fails (may have been deleted from the configuration file or no configuration file is present to start with), then we select English
        'the default language by default.
        If theMenuItemToUse Is Nothing Then
            ' English is the fallback when the stored key matches no item, for example when the
            ' key is absent or the configuration file is new.
            theMenuItemToUse = uiLanguageEnglishTool
        End If
        'change language - assume english always present in language file
        ChangeLanguage(theMenuItemToUse)


        'sets up theme menu item as saved
        _ignoreThemeChange = True
        ' _ignoreThemeChange was raised just above so that code checking it can tell these
        ' start-up toggle updates from a user's choice.
        Select Case Helper.ConfigurationSettings.SelectedTheme
            Case Helper.MirTheme.Blue
                uiThemeBlueTool.ToggleState = Enumerations.ToggleState.On
            Case Helper.MirTheme.Silver
                uiThemeSilverTool.ToggleState = Enumerations.ToggleState.On
            Case Helper.MirTheme.Black
                uiThemeBlackTool.ToggleState = Enumerations.ToggleState.On

            ' An unknown stored theme leaves every theme item untoggled.
            Case Else
                'do nothing

        End Select
        ' The flag must be cleared after the toggles are set, or later user theme changes would
        ' also be treated as start-up updates.
        _ignoreThemeChange = False

    End Sub

#End Region


#Region "RadDockRoutines"

    Private Sub ConfigureRadDock()
        ' Document tabs and the document close button are hidden, so the dock shows only tool
        ' windows.
        Me.uiMainRadDock.ShowDocumentCloseButton = False
        Me.uiMainRadDock.DocumentTabsVisible = False

        'ensures that only floating, docked, hidden and autohide states are valid
        'this prevents toolwindows being placed inside documents or getting tabs
        Me.uiMainRadDockSelectImagesToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockResizingOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockRotateOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockBorderOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockCroppingOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockTextOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockImageOverlayOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockSaveOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockGoToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockProcessingOptionsToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        Me.uiMainRadDockProcessedImagePreviewToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide
        ' Any new tool window needs this same line. Its Name also needs a case in the help lookup
        ' and in the DockStateChanged lookup.
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.AllowedDockState = AllowedDockState.Floating Or AllowedDockState.Docked Or AllowedDockState.Hidden Or AllowedDockState.AutoHide

        'Add a context menu service to add the help menu items

        Dim theContextMenuService As Docking.ContextMenuService = uiMainRadDock.GetService(Of Docking.ContextMenuService)()
        ' MainForm_Shown runs this once, so the handler is attached once. Calling ConfigureRadDock
        ' again would add a second Help item to each menu.
        AddHandler theContextMenuService.ContextMenuDisplaying, AddressOf uiMainRadDockContextMenuService_ContextMenuDisplaying


    End Sub

    Private Sub uiMainRadDockContextMenuService_ContextMenuDisplaying(ByVal sender As Object, ByVal e As Docking.ContextMenuDisplayingEventArgs)
        ' Only dock window menus get the Help item. Other context menu types are left untouched.
        If e.MenuType = Docking.ContextMenuType.DockWindow Then
            Dim separatorMenuItem As New RadMenuSeparatorItem()
            e.MenuItems.Add(separatorMenuItem)

            Dim MenuItem As New RadMenuItem()
            MenuItem.Text = My.Resources.Resource.MainForm_uiHelpTool
            ' The window Name is stored in Tag, and the click handler maps that Name to a help
            ' page.
            MenuItem.Tag = e.DockWindow.Name
            e.MenuItems.Add(MenuItem)

            ' A new item is created each time the menu is displayed, so attaching its handler here
            ' does not stack handlers on one item.
            AddHandler MenuItem.Click, AddressOf uiMainRadDockContextMenuHelpMenuItem_Click
        End If
    End Sub

    Private Sub uiMainRadDockContextMenuHelpMenuItem_Click(sender As Object, e As System.EventArgs)
        'first determine name of the calling object
        Dim theMenuItem As RadMenuItem = sender
        ' An item without a Tag does nothing.
        If theMenuItem.Tag IsNot Nothing Then
            Dim theLocation As String
            theLocation = CStr(theMenuItem.Tag)
            Dim thePageName As String = ""
            'now need to determine which help file to open
            Select Case theLocation
                ' Cases match the dock window Name strings exactly, so renaming a window in the
                ' designer silently breaks its help page.
                Case "uiMainRadDockSelectImagesToolWindow"
                    thePageName = "pnlselect.html"
                Case "uiMainRadDockResizingOptionsToolWindow"
                    thePageName = "pnlresize.html"
                Case "uiMainRadDockRotateOptionsToolWindow"
                    thePageName = "pnlrotate.html"
                Case "uiMainRadDockBorderOptionsToolWindow"
                    thePageName = "pnlborder.html"
                Case "uiMainRadDockCroppingOptionsToolWindow"
                    thePageName = "pnlcrop.html"
                Case "uiMainRadDockTextOptionsToolWindow"
                    thePageName = "pnltext.html"
                Case "uiMainRadDockImageOverlayOptionsToolWindow"
                    thePageName = "pnlimageoverlay.html"
                Case "uiMainRadDockSaveOptionsToolWindow"
                    thePageName = "pnlsave.html"
                Case "uiMainRadDockGoToolWindow"
                    thePageName = "pnlgo.html"
                Case "uiMainRadDockProcessingOptionsToolWindow"
                    thePageName = "pnlprocess.html"
                Case "uiMainRadDockProcessedImagePreviewToolWindow"
                    thePageName = "pnlpreview.html"
                Case "uiMainRadDockUnProcessedImagePreviewToolWindow"
                    thePageName = "pnlview.html"
            End Select
            ' An unmatched Name leaves the page name empty, and the help file then opens at its
            ' default page.
            If thePageName.Length > 0 Then
                Help.ShowHelp(Me, Helper.GetHelpFilePath, thePageName)
            Else
                Help.ShowHelp(Me, Helper.GetHelpFilePath)
            End If

        End If

    End Sub


    Private Sub uiProcessingOptionsControl_ProcessingOptionTickedChanged(sender As Object, e As ProcessingOptionControlTickedChangedEventArgs) Handles uiProcessingOptionsControl.ProcessingOptionTickedChanged
        Select Case e.TheOption
            Case ProcessingOption.OptionType.Border
                ' Unticking Resize also disables its panel here, even though the blank start-up
                ' profile always leaves that panel enabled.
                uiBorderOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Crop
                uiCroppingOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.OverlayImage
                uiImageOverlayOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Resize
                uiResizingOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.RotateFlip
                uiRotateAndFlipOptionsControl.Enabled = e.IsTicked
            Case ProcessingOption.OptionType.Text
                uiTextOptionsControl.Enabled = e.IsTicked
        End Select
        'if all processing options are unticked then disable save options and go panels
        If uiProcessingOptionsControl.ProcessingOptions.CountProcessingOptionTicked() = 0 Then
            ' When no processing option is ticked, the save and go panels are disabled. Ticking
            ' any option enables them again.
            uiSaveOptionsControl.Enabled = False
            uiGoControl.Enabled = False
        Else
            uiSaveOptionsControl.Enabled = True
            uiGoControl.Enabled = True
        End If

        'update go control
        UpdateGoControlActions()

        'refresh preview
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.Processed)

    End Sub

    Private Sub uiProcessingOptionsControl_ProcessingOptionOrderChanged(sender As Object, e As System.EventArgs) Handles uiProcessingOptionsControl.ProcessingOptionOrderChanged
        UpdateGoControlActions()
        ' A change of order affects only the processed result, so only that preview is refreshed.
        RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile, ImagePreview.Processed)

    End Sub

    Private Sub uiMainRadDock_DockStateChanged(sender As Object, e As Docking.DockWindowEventArgs) Handles uiMainRadDock.DockStateChanged
        'this code sets the view menu to false if the DockWindow is closed on screen by the user, so that it synchronises with the user selection of the
        'docking window on the screen

        If e.DockWindow.DockState = Docking.DockState.Hidden Then
            ' Only a change to Hidden clears the matching View item. Showing a window again by
            ' docking does not turn its item back On.
            Dim theViewMenu As RadMenuItem = Nothing
            ' These names must match the same window Name strings as the help lookup. An unknown
            ' name leaves every View item unchanged.
            Select Case e.DockWindow.Name
                Case "uiMainRadDockSelectImagesToolWindow"
                    theViewMenu = uiViewSelectImagesTool
                Case "uiMainRadDockProcessingOptionsToolWindow"
                    theViewMenu = uiViewProcessingOptionsTool
                Case "uiMainRadDockResizingOptionsToolWindow"
                    theViewMenu = uiViewResizingOptionsTool
                Case "uiMainRadDockRotateOptionsToolWindow"
                    theViewMenu = uiViewRotateAndFlipOptionsTool
                Case "uiMainRadDockBorderOptionsToolWindow"
                    theViewMenu = uiViewBorderOptionsTool
                Case "uiMainRadDockCroppingOptionsToolWindow"
                    theViewMenu = uiViewCroppingOptionsTool
                Case "uiMainRadDockTextOptionsToolWindow"
                    theViewMenu = uiViewTextOptionsTool
                Case "uiMainRadDockSaveOptionsToolWindow"
                    theViewMenu = uiViewSaveOptionsTool
                Case "uiMainRadDockGoToolWindow"
                    theViewMenu = uiViewGoTool
                Case "uiMainRadDockImageOverlayOptionsToolWindow"
                    theViewMenu = uiViewImageOverlayOptionsTool
                Case "uiMainRadDockProcessedImagePreviewToolWindow"
                    theViewMenu = uiViewProcessedImageTool
                Case "uiMainRadDockUnProcessedImagePreviewToolWindow"
                    theViewMenu = uiViewUnprocessedImageTool

            End Select
            If theViewMenu IsNot Nothing Then
                theViewMenu.ToggleState = Enumerations.ToggleState.Off
            End If
        End If
    End Sub

#End Region

#Region "ImageFileControlRoutines"
    ''' <summary>
    ''' The select images panel only raises requests, and uiImageFilesControl does the work on the
    ''' image list.
    ''' </summary>
    Private Sub uiSelectImagesControl_RequestAddFolderOfImages(sender As Object, e As System.EventArgs) Handles uiSelectImagesControl.RequestAddFolderOfImages
        uiImageFilesControl.AddFolderOfImages()
    End Sub

    Private Sub uiSelectImagesControl_RequestAddIndividualImages(sender As Object, e As System.EventArgs) Handles uiSelectImagesControl.RequestAddIndividualImages
        uiImageFilesControl.AddIndividualImages()
    End Sub


    Private Sub uiSelectImagesControl_RequestClearAllImages(sender As Object, e As System.EventArgs) Handles uiSelectImagesControl.RequestClearAllImages
        uiImageFilesControl.ClearAllImages()
    End Sub

    Private Sub uiSelectImagesControl_RequestRemoveSelectedImage(sender As Object, e As System.EventArgs) Handles uiSelectImagesControl.RequestRemoveSelectedImage
        uiImageFilesControl.RemoveSelectedImage()
    End Sub
    Private Sub uiSelectImagesControl_RequestScanForImages(sender As Object, e As System.EventArgs) Handles uiSelectImagesControl.RequestScanForImages
        uiImageFilesControl.ScanForImages()
    End Sub

#End Region

End Class
