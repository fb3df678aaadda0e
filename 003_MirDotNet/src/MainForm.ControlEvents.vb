' Handles the events that the main form's child controls raise, and holds the helpers those
' handlers share. Image-list requests open the shell Properties dialog, preview one file with or
' without the current settings, or refresh the previews when the selection changes. The Go
' control's request builds a Profile from the setting controls, can ask which existing outputs to
' overwrite, and hands the resulting path list and profile to a modal MeterForm. The rest relabels
' menus, docking windows and child controls from resource strings, keeps each view-menu toggle and
' its docking window in step, and opens a saved profile. Opening a profile pushes it into every
' options control and then rebuilds the Go control's action list, recording the folder and file
' name on Helper.
#Region " Imports "

Imports RennoRix
Imports MirDotNet.ProfileSettings
Imports System.Windows.Forms
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

#End Region

Partial Friend Class MainForm
    Inherits RadForm

#Region " Image Files Event Handlers "

    ''' <summary>
    ''' Opens the Windows shell Properties sheet for the requested file by filling a
    ''' SHELLEXECUTEINFO structure with the "properties" verb and passing it to ShellExecuteEx, with
    ''' this form's handle as the owner window.
    ''' </summary>
    Private Sub uiImageFilesControl_RequestToDisplayImageProperties(ByVal sender As Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToDisplayImageProperties

        ' The structure is built here field by field and handed to NativeMethods.ShellExecuteEx in
        ' a single call at the end, so every field has to be set before that call.
        Dim uiShellExecuteInfo As New NativeMethods.SHELLEXECUTEINFO

        ' Always set this to the sizeof the structure!
        uiShellExecuteInfo.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(uiShellExecuteInfo)

        ' Describe what to do.
        uiShellExecuteInfo.fMask = 1100

        ' Set the handle to your parent window.
        uiShellExecuteInfo.hwnd = Me.Handle.ToInt32

        ' Set the verb to show properties.
        uiShellExecuteInfo.lpVerb = "properties"

        ' Set the file here.
        uiShellExecuteInfo.lpFile = e.TheImageFile.FullPath

        ' Null out the parameters and the directory.
        uiShellExecuteInfo.lpParameters = Chr(0)
        uiShellExecuteInfo.lpDirectory = Chr(0)

        uiShellExecuteInfo.nShow = 0

        ' Evidently we are supposed to fill these in as zero.
        uiShellExecuteInfo.hInstApp = 0
        uiShellExecuteInfo.lpIDList = 0

        NativeMethods.ShellExecuteEx(uiShellExecuteInfo)
    End Sub

    ''' <summary>
    ''' Applies the current settings to one file in memory and shows the result modally without
    ''' writing anything to disk. When the settings check fails, the handler does nothing more.
    ''' </summary>
    Private Sub uiImageFilesControl_RequestToViewProcessedImage(ByVal sender As Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToViewProcessedImage
        If ImageSettingControlsSettingsValid(True, True).SettingsValid() Then

            ' The profile comes from the live setting controls, not from any saved profile file,
            ' so unsaved edits appear in the preview.
            Dim uiImageProcessingProfile As Profile = CreateProfileFromImageSettingControls()
            ' The options are sorted before processing, so they are applied in their sorted order
            ' and not in the order the controls produced them.
            uiImageProcessingProfile.Processing.ProcessingOptions.Sort()

            Dim uiImageProcessorHelper As New ImageProcessorHelper

            ' Only ImageProcessorException is caught here. Any other exception leaves the handler
            ' without disposing the helper.
            Try
                Call uiImageProcessorHelper.ProcessImage(e.TheImageFile.FullPath, uiImageProcessingProfile, False)
            Catch uiImageProcessorException As RennoRix.ImageProcessorException
                ' On failure the user sees an error, and the helper is disposed before returning
                ' because the normal disposal further down is skipped.
                MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageCouldNotBeProcessed_Message, My.Resources.Resource.MainForm_ImageCouldNotBeProcessed_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call uiImageProcessorHelper.Dispose()
                Return
            End Try

            ' The viewer is shown modally and disposed before the helper. Because of that order,
            ' the helper's ProcessedImage stays available for as long as it is displayed.
            Dim uiImageViewerForm As New ImageViewerForm
            uiImageViewerForm.ImageToView = uiImageProcessorHelper.ProcessedImage
            Call uiImageViewerForm.ShowDialog(Me)
            Call uiImageViewerForm.Dispose()
            uiImageViewerForm = Nothing

            Call uiImageProcessorHelper.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shows the file exactly as loaded, with no profile and no settings validation. This differs
    ''' from the processed preview above.
    ''' </summary>
    Private Sub uiImageFilesControl_RequestToViewUnProcessedImage(ByVal sender As Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.RequestToViewUnProcessedImage
        Dim uiImageProcessor As New RennoRix.ImageProcessor

        Try
            ' Load receives the ImageFile object itself, while the processed preview passes only
            ' its FullPath to the helper.
            Call uiImageProcessor.Load(e.TheImageFile)
        Catch uiImageProcessorException As RennoRix.ImageProcessorException
            MessageBox.Show(Me, My.Resources.Resource.MainForm_ImageCouldNotBeLoaded_Message, My.Resources.Resource.MainForm_ImageCouldNotBeLoaded_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call uiImageProcessor.Dispose()
            Return
        End Try

        Dim uiImageViewer As New ImageViewerForm
        ' ProcessImage is called with no arguments to get the loaded image for display.
        uiImageViewer.ImageToView = uiImageProcessor.ProcessImage
        Call uiImageViewer.ShowDialog(Me)
        Call uiImageViewer.Dispose()
        uiImageViewer = Nothing

        Call uiImageProcessor.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the cropping control pointed at the newly selected file and redraws both previews for
    ''' it. The cropping control is updated first, so it already has the new file when the previews
    ''' refresh.
    ''' </summary>
    Private Sub uiImageFilesControl_SelectedImageFileChanged(ByVal sender As Object, ByVal e As ImageFilesControlEventArgs) Handles uiImageFilesControl.SelectedImageFileChanged
        ' Update the preview image
        uiCroppingOptionsControl.SelectedImageFile = e.TheImageFile

        ' Refresh the preview images
        Call RefreshImagePreview(e.TheImageFile, ImagePreview.All)
    End Sub

#End Region

#Region " Image Settings Event Handlers "

    ''' <summary>
    ''' One handler serves all eight options controls. A change in any of them is treated the same
    ''' way, whichever control raised it.
    ''' </summary>
    Private Sub ImageSettingsControls_SettingsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessingOptionsControl.SettingsChanged, uiResizingOptionsControl.SettingsChanged, uiRotateAndFlipOptionsControl.SettingsChanged, uiBorderOptionsControl.SettingsChanged, uiCroppingOptionsControl.SettingsChanged, uiTextOptionsControl.SettingsChanged, uiImageOverlayOptionsControl.SettingsChanged, uiSaveOptionsControl.SettingsChanged
        Dim uiImageSettingControlsValid As ImageSettingControlsValid = ImageSettingControlsSettingsValid(False, True)
        If uiImageSettingControlsValid.SettingsValid() = False Then
            ' If the settings are invalid, only the processed preview is refreshed, for the file
            ' that is selected now. If they are valid, the processed preview control is told
            ' through OptionsChanged, and no direct refresh happens here.
            Call RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile(), ImagePreview.Processed)
        Else
            uiProcessedViewImageControl.OptionsChanged()
        End If
    End Sub

    ''' <summary>
    ''' A RequestUpdate from either preview control refreshes both previews, not just the one that
    ''' asked.
    ''' </summary>
    Private Sub ViewImageControls_RequestUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiProcessedViewImageControl.RequestUpdate, uiUnProcessedViewImageControl.RequestUpdate
        Call RefreshImagePreview(uiImageFilesControl.GetSelectedImageFile(), ImagePreview.All)
    End Sub

#End Region

#Region " Go Control Event Handlers "

    ''' <summary>
    ''' Runs a batch over the selected files. It checks the selection and the settings, builds the
    ''' list of files to write, and shows the progress form.
    ''' </summary>
    Private Sub uiGoControl_RequestToProcessAllImages(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiGoControl.RequestToProcessAllImages
        ' An empty selection stops the batch with a warning before any settings validation or
        ' profile creation.
        If uiImageFilesControl.SelectedImageFiles.Count = 0 Then
            Call MessageBox.Show(Me, My.Resources.Resource.MainForm_NoImageFilesSelected_Message, My.Resources.Resource.MainForm_NoImageFilesSelected_Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' The validation flags are (True, False) here, unlike the (True, True) and (False, True)
        ' used by the preview handlers.
        Dim uiImageSettingControlsValid As ImageSettingControlsValid = ImageSettingControlsSettingsValid(True, False)
        If uiImageSettingControlsValid.SettingsValid() Then
            Dim uiImageProcessingProfile As Profile = CreateProfileFromImageSettingControls()

            ' The MeterForm is created up front because its ImageFilesToProcessFullPath list
            ' collects paths during the overwrite check. Every exit path below disposes it.
            Dim uiMeterForm As New MeterForm

            ' if we need to ask the user if we can replace existing images then 
            ' run the form asking for permission and add it to the image list otherwise
            ' add all image filed within the control to the ImagesToProcessFullPath.
            If uiImageProcessingProfile.Save.SaveFileReplaceWarning Then
                ' This form collects only the selected files whose output already exists. Files
                ' whose output does not exist yet go straight into the meter form's list.
                Dim uiReplaceExistingImageFilesForm As New ReplaceExistingImageFilesForm

                ' for each selected image determine if the resized version exists. If it does not
                ' exist add it the image file directory. If it does exist then enter a warning
                For uiPointer As Integer = 0 To uiImageFilesControl.SelectedImageFiles.Count - 1
                    Dim uiImageFile As ImageFile
                    uiImageFile = uiImageFilesControl.SelectedImageFiles.Item(uiPointer)

                    ' The output path is derived from the profile and the source file, which lets
                    ' a file's existing output be detected before anything is written.
                    Dim uiProcessedImageFileFullPath As String = ImageProcessorHelper.DetermineProcessedImageFileOutputPath(uiImageProcessingProfile, uiImageFile, Nothing)
                    If System.IO.File.Exists(uiProcessedImageFileFullPath) Then
                        ' The selection index is stored so a conflict can be mapped back to its
                        ' source file later, and True marks it as to be replaced by default.
                        ' Example: with A, B and C selected and only B's output present, A and C
                        ' are queued now and B is recorded with index 1.
                        uiReplaceExistingImageFilesForm.ReplaceImageFiles.Add(New ReplaceExistingImageFile(uiPointer, uiProcessedImageFileFullPath, True))
                    Else
                        uiMeterForm.ImageFilesToProcessFullPath.Add(uiImageFile.FullPath)
                    End If
                Next

                ' The dialog appears only when at least one output already exists. With no
                ' conflicts, the non-conflicting files already queued are the whole batch.
                If uiReplaceExistingImageFilesForm.ReplaceImageFiles.Count > 0 Then
                    uiReplaceExistingImageFilesForm.ShowDialog(Me)

                    Select Case uiReplaceExistingImageFilesForm.ReplaceExistingDialogResult
                        ' Cancel abandons the whole batch, including files that had no conflict
                        ' and were already queued.
                        Case ReplaceExistingImageFilesForm.ReplaceExistingImageFilesDialogResult.Cancel
                            uiReplaceExistingImageFilesForm.Dispose()
                            uiReplaceExistingImageFilesForm = Nothing
                            uiMeterForm.Dispose()
                            uiMeterForm = Nothing
                            Return
                        ' ReplaceAll appends the source path of every conflicting file after the
                        ' non-conflicting ones. Continuing the example, the queue becomes A, C, B.
                        Case ReplaceExistingImageFilesForm.ReplaceExistingImageFilesDialogResult.ReplaceAll
                            For Each uiReplaceExistingImageFile As ReplaceExistingImageFile In uiReplaceExistingImageFilesForm.ReplaceImageFiles
                                Dim uiImageFileFullPath As String
                                uiImageFileFullPath = uiImageFilesControl.SelectedImageFiles(uiReplaceExistingImageFile.ImageFileIndex).FullPath
                                uiMeterForm.ImageFilesToProcessFullPath.Add(uiImageFileFullPath)
                            Next
                        ' ReplaceNone leaves only the non-conflicting files in the queue. In the
                        ' example that is A and C.
                        Case ReplaceExistingImageFilesForm.ReplaceExistingImageFilesDialogResult.ReplaceNone
                            ' nothing to do here
                        Case ReplaceExistingImageFilesForm.ReplaceExistingImageFilesDialogResult.ReplaceSelected
                            ' ReplaceSelected queues only the entries whose ReplaceFile flag is
                            ' still True after the user edits the list in the dialog.
                            For Each uiReplaceExistingImageFile As ReplaceExistingImageFile In uiReplaceExistingImageFilesForm.ReplaceImageFiles
                                If uiReplaceExistingImageFile.ReplaceFile Then
                                    Dim uiImageFileFullPath As String
                                    uiImageFileFullPath = uiImageFilesControl.SelectedImageFiles(uiReplaceExistingImageFile.ImageFileIndex).FullPath
                                    uiMeterForm.ImageFilesToProcessFullPath.Add(uiImageFileFullPath)
                                End If
                            Next
                    End Select
                End If

                ' release resources
                uiReplaceExistingImageFilesForm.Dispose()
                ' The replace form is released on every path that does not cancel, whether or not
                ' the dialog was shown.
                uiReplaceExistingImageFilesForm = Nothing

                ' check that the count of files to process is greater than 0 - this is because the user could clicked
                ' cancel after looking at the list of selected image files again
                If uiMeterForm.ImageFilesToProcessFullPath.Count = 0 Then
                    ' The queue can be empty here when every selected file had an existing output
                    ' and none was chosen, for example when every output exists and ReplaceNone is
                    ' picked. The user is told and processing stops.
                    Call MessageBox.Show(Me, My.Resources.Resource.zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Message, My.Resources.Resource.zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    uiMeterForm.Dispose()
                    uiMeterForm = Nothing
                    Return
                End If
            Else
                ' Without the replace warning, every selected file is queued in selection order,
                ' with no check for existing outputs.
                For uiPointer As Integer = 0 To uiImageFilesControl.SelectedImageFiles.Count - 1
                    Dim uiImageFile As ImageFile
                    uiImageFile = uiImageFilesControl.SelectedImageFiles.Item(uiPointer)

                    uiMeterForm.ImageFilesToProcessFullPath.Add(uiImageFile.FullPath)
                Next uiPointer
            End If

            ' If true all has been OK, the profile has been loaded and filled with the user
            ' settings accordingly.
            If uiMeterForm.ImageFilesToProcessFullPath.Count > 0 Then
                ' The profile is given to the meter form only once the list is final. In the
                ' branch without the warning, the list cannot be empty, because the empty
                ' selection was rejected above.
                uiMeterForm.ProcessingProfile = uiImageProcessingProfile
                Call uiMeterForm.ShowDialog(Me)
            End If

            ' The meter form is disposed whether or not it was shown.
            Call uiMeterForm.Dispose()
            uiMeterForm = Nothing
        End If
    End Sub

#End Region

#Region " Language "

    ''' <summary>
    ''' Sets the text of every menu item, theme and scripting entry, and docking window from the
    ''' generated resource strings. It then asks each child control to relabel itself, so calling it
    ''' again relabels the whole form from the resources.
    ''' </summary>
    Private Sub ResourceForm()
        uiFileMainMenuTool.Text = My.Resources.Resource.MainForm_uiFileMainMenuTool
        uiWindowMainMenuTool.Text = My.Resources.Resource.MainForm_uiWindowMainMenuTool
        uiHelpMainMenuTool.Text = My.Resources.Resource.MainForm_uiHelpMainMenuTool
        uiLanguageMainMenuTool.Text = My.Resources.Resource.MainForm_uiLanguageMainMenuTool

        uiOpenImageProcessingProfileTool.Text = My.Resources.Resource.MainForm_uiOpenImageProcessingProfileTool
        uiSaveImageProcessingProfileTool.Text = My.Resources.Resource.MainForm_uiSaveImageProcessingProfileTool
        uiSaveAsImageProcessingProfileTool.Text = My.Resources.Resource.MainForm_uiSaveAsImageProcessingProfileTool
        uiExitTool.Text = My.Resources.Resource.MainForm_uiExitTool

        uiViewSelectImagesTool.Text = My.Resources.Resource.MainForm_uiViewSelectImagesTool
        uiViewProcessingOptionsTool.Text = My.Resources.Resource.MainForm_uiViewProcessingOptionsTool
        uiViewResizingOptionsTool.Text = My.Resources.Resource.MainForm_uiViewResizingOptionsTool
        uiViewRotateAndFlipOptionsTool.Text = My.Resources.Resource.MainForm_uiViewRotateAndFlipOptionsTool
        uiViewBorderOptionsTool.Text = My.Resources.Resource.MainForm_uiViewBorderOptionsTool
        uiViewCroppingOptionsTool.Text = My.Resources.Resource.MainForm_uiViewCroppingOptionsTool
        uiViewTextOptionsTool.Text = My.Resources.Resource.MainForm_uiViewTextOptionsTool
        uiViewSaveOptionsTool.Text = My.Resources.Resource.MainForm_uiViewSaveOptionsTool
        uiViewGoTool.Text = My.Resources.Resource.MainForm_uiViewGoTool
        uiViewUnprocessedImageTool.Text = My.Resources.Resource.MainForm_uiViewUnprocessedImageTool
        uiViewProcessedImageTool.Text = My.Resources.Resource.MainForm_uiViewProcessedImageTool
        uiViewHideAllWindowsTool.Text = My.Resources.Resource.MainForm_uiViewHideAllWindowsTool
        uiViewShowAllWindowsTool.Text = My.Resources.Resource.MainForm_uiViewShowAllWindowsTool
        uiViewRestoreDefaultWindowLayoutTool.Text = My.Resources.Resource.MainForm_uiViewRestoreDefaultWindowLayoutTool
        uiViewSaveWindowLayoutTool.Text = My.Resources.Resource.MainForm_uiViewSaveWindowLayoutTool
        uiViewOpenWindowLayoutTool.Text = My.Resources.Resource.MainForm_uiViewOpenWindowLayoutTool

        uiSupportTool.Text = My.Resources.Resource.MainForm_uiSupportTool
        uiHelpTool.Text = My.Resources.Resource.MainForm_uiHelpTool
        uiAboutTool.Text = My.Resources.Resource.MainForm_uiAboutTool
        uiCheckForUpdatesTool.Text = My.Resources.Resource.MainForm_uiCheckForUpdatesTool

        uiViewImageOverlayOptionsTool.Text = My.Resources.Resource.MainForm_uiViewImageOverlayOptionsTool
        uiPurchaseCommercialLicenseTool.Text = My.Resources.Resource.MainForm_uiPurchaseCommercialLicenseTool

        uiLanguageEnglishTool.Text = My.Resources.Resource.MainForm_uiLanguageEnglishTool
        uiLanguageSpanishTool.Text = My.Resources.Resource.MainForm_uiLanguageSpanishTool
        uiLanguageDutchTool.Text = My.Resources.Resource.MainForm_uiLanguageDutchTool
        uiLanguageDanishTool.Text = My.Resources.Resource.MainForm_uiLanguageDanishTool
        uiLanguageFrenchTool.Text = My.Resources.Resource.MainForm_uiLanguageFrenchTool
        uiLanguagePortugueseTool.Text = My.Resources.Resource.MainForm_uiLanguagePortugueseTool
        uiLanguageCzechTool.Text = My.Resources.Resource.MainForm_uiLanguageCzechTool
        uiLanguageGalicianTool.Text = My.Resources.Resource.MainForm_uiLanguageGalicianTool
        uiLanguageGermanTool.Text = My.Resources.Resource.MainForm_uiLanguageGermanTool
        uiLanguageItalianTool.Text = My.Resources.Resource.MainForm_uiLanguageItalianTool
        uiLanguageHungarianTool.Text = My.Resources.Resource.MainForm_uiLanguageHungarianTool
        uiLanguageSwedishTool.Text = My.Resources.Resource.MainForm_uiLanguageSwedishTool
        uiLanguageBulgarianTool.Text = My.Resources.Resource.MainForm_uiLanguageBulgarianTool
        uiLanguageGreekTool.Text = My.Resources.Resource.MainForm_uiLanguageGreekTool
        uiLanguageCatalanTool.Text = My.Resources.Resource.MainForm_uiLanguageCatalanTool
        uiLanguagePolishTool.Text = My.Resources.Resource.MainForm_uiLanguagePolishTool
        uiLanguageTurkishTool.Text = My.Resources.Resource.MainForm_uiLanguageTurkishTool
        uiLanguageArabicTool.Text = My.Resources.Resource.MainForm_uiLanguageArabicTool
        uiLanguageChineseTraditionalTool.Text = My.Resources.Resource.MainForm_uiLanguageChineseTraditionalTool
        uiLanguageRussianTool.Text = My.Resources.Resource.MainForm_uiLanguageRussianTool
        uiLanguageUkrainianTool.Text = My.Resources.Resource.MainForm_uiLanguageUkrainianTool

        uiThemeMainMenuTool.Text = My.Resources.Resource.zm4MainForm_uiThemeMainMenuTool
        uiThemeBlackTool.Text = My.Resources.Resource.zm4MainForm_uiThemeBlackTool
        uiThemeBlueTool.Text = My.Resources.Resource.zm4MainForm_uiThemeBlueTool
        uiThemeSilverTool.Text = My.Resources.Resource.zm4MainForm_uiThemeSilverTool

        uiScriptingMainMenuTool.Text = My.Resources.Resource.zm4MainForm_uiScriptingMainMenuTool
        uiScriptingSaveProcessingOptionsToScriptTool.Text = My.Resources.Resource.zm4MainForm_uiScriptingSaveProcessingOptionsToScriptTool
        uiScriptingSaveSelectedImagesToImageFileListTool.Text = My.Resources.Resource.zm4MainForm_uiScriptingSaveSelectedImagesToImageFileListTool

        ' Docking Panel Windows
        uiMainRadDockSelectImagesToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiSelectImagesControl
        uiMainRadDockSelectImagesToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiSelectImagesControl
        uiMainRadDockProcessingOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl
        uiMainRadDockProcessingOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiProcessingOptionsControl
        uiMainRadDockResizingOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl
        uiMainRadDockResizingOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiResizingOptionsControl
        uiMainRadDockRotateOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl
        uiMainRadDockRotateOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiRotateAndFlipOptionsControl
        uiMainRadDockBorderOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl
        uiMainRadDockBorderOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiBorderOptionsControl
        uiMainRadDockCroppingOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl
        uiMainRadDockCroppingOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiCroppingOptionsControl
        uiMainRadDockTextOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl
        uiMainRadDockTextOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiTextOptionsControl
        uiMainRadDockImageOverlayOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl
        uiMainRadDockImageOverlayOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiImageOverlayOptionsControl
        uiMainRadDockSaveOptionsToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl
        uiMainRadDockSaveOptionsToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiSaveOptionsControl
        uiMainRadDockGoToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiGoControl
        uiMainRadDockGoToolWindow.ToolTipText = My.Resources.Resource.MainForm_DockManagerText_uiGoControl
        uiMainRadDockUnProcessedImagePreviewToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiUnProcessedViewImageControl
        uiMainRadDockProcessedImagePreviewToolWindow.Text = My.Resources.Resource.MainForm_DockManagerText_uiProcessedViewImageControl

        ' The child controls are relabeled last, each through its own ResourceControl method.
        uiSelectImagesControl.ResourceControl()
        uiProcessingOptionsControl.ResourceControl()
        uiResizingOptionsControl.ResourceControl()
        uiRotateAndFlipOptionsControl.ResourceControl()
        uiBorderOptionsControl.ResourceControl()
        uiCroppingOptionsControl.ResourceControl()
        uiTextOptionsControl.ResourceControl()
        uiImageOverlayOptionsControl.ResourceControl()
        uiSaveOptionsControl.ResourceControl()
        uiGoControl.ResourceControl()
    End Sub

#End Region

#Region " Profile Save / Load "

    ''' <summary>
    ''' Builds the Go control's action summary with one line per ticked processing option, each
    ''' display name followed by a CRLF, in the control's list order. Example: if Resize and Border
    ''' are ticked, the result is "Resize" CRLF "Border" CRLF. If none are ticked, Actions becomes
    ''' an empty string.
    ''' </summary>
    Private Sub UpdateGoControlActions()
        Dim uiSb As New Text.StringBuilder

        For Each uiProcessingOption As ProcessingOption In uiProcessingOptionsControl.ProcessingOptions
            If uiProcessingOption.ProcessingOptionTicked Then
                uiSb.Append(uiProcessingOption.ProcessingOptionDisplayName)
                uiSb.Append(vbCrLf)
            End If
        Next

        uiGoControl.Actions = uiSb.ToString()
    End Sub

#End Region

#Region " Select Docking Panel Controls "

    ''' <summary>
    ''' Shows the tool window only when the menu item's toggle is On. Any other toggle state hides
    ''' it.
    ''' </summary>
    Private Sub SynchroniseViewStateOfDockingPanelControl(ByVal menuItem As RadMenuItem, ByVal dockingToolWindow As Docking.ToolWindow)
        If menuItem.ToggleState = ToggleState.On Then
            dockingToolWindow.Show()
        Else
            dockingToolWindow.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Sets all twelve view-menu items to the same state and shows or hides the matching docking
    ''' windows. It is used for both "show all" and "hide all".
    ''' </summary>
    Private Sub ShowAllDockingPanelControls(ByVal show As Boolean)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewSelectImagesTool, uiMainRadDockSelectImagesToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewProcessingOptionsTool, uiMainRadDockProcessingOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewResizingOptionsTool, uiMainRadDockResizingOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewRotateAndFlipOptionsTool, uiMainRadDockRotateOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewBorderOptionsTool, uiMainRadDockBorderOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewCroppingOptionsTool, uiMainRadDockCroppingOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewTextOptionsTool, uiMainRadDockTextOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewImageOverlayOptionsTool, uiMainRadDockImageOverlayOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewSaveOptionsTool, uiMainRadDockSaveOptionsToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewGoTool, uiMainRadDockGoToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewUnprocessedImageTool, uiMainRadDockUnProcessedImagePreviewToolWindow, show)
        CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(uiViewProcessedImageTool, uiMainRadDockProcessedImagePreviewToolWindow, show)
    End Sub

    ''' <summary>
    ''' The toggle state is written before the sync call reads it, so afterwards the menu check mark
    ''' and the window's visibility agree.
    ''' </summary>
    Private Sub CheckMenuToolAndSynchroniseViewStateOfDockingPanelControl(ByVal menuItem As RadMenuItem, ByVal dockingToolWindow As Docking.ToolWindow, ByVal checked As Boolean)
        If checked Then
            menuItem.ToggleState = ToggleState.On
        Else
            menuItem.ToggleState = ToggleState.Off
        End If

        SynchroniseViewStateOfDockingPanelControl(menuItem, dockingToolWindow)
    End Sub

#End Region

#Region " Open Save Image Processing Profile "

    ''' <summary>
    ''' Asks for a profile file, loads it and falls back to converting an older format. It then
    ''' pushes the result into every options control and records it as the current profile.
    ''' </summary>
    Private Sub OpenImageProcessingProfile()
        ' open dialog to get name of profile file
        Dim uiOpenFileDialog As New OpenFileDialog
        Dim uiProfileSaveFilePathName As String = ""
        With uiOpenFileDialog
            .CheckFileExists = True
            .CheckPathExists = True
            .Title = My.Resources.Resource.MainForm_OpenProfileDialogTitle
            ' The filter offers both profile extensions under one entry, so either kind can be
            ' picked.
            .Filter = "Multiple Image Resizer Profile (*.mir4p;*.mirp)|*.mir4p;*.mirp"
            .Multiselect = False
            ' The dialog starts in the last profile folder used. That folder is updated only when
            ' a file is actually chosen.
            .InitialDirectory = Helper.LastFolderForOpenedSavedProfile
            ' Only Cancel aborts, and then the controls and the current profile name stay
            ' unchanged. Any other dialog result is treated as a chosen file.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                uiOpenFileDialog.Dispose()
                Return
            Else
                Helper.LastFolderForOpenedSavedProfile = IO.Path.GetDirectoryName(.FileName)
                uiProfileSaveFilePathName = .FileName
            End If
        End With
        uiOpenFileDialog.Dispose()
        uiOpenFileDialog = Nothing

        '' try to load the file as Mir4p
        Dim uiProfile As Profile
        ' LoadProfile returns Nothing when the file cannot be read in the current format, and that
        ' result triggers the conversion attempt below.
        uiProfile = Profile.LoadProfile(uiProfileSaveFilePathName, False)
        If IsNothing(uiProfile) Then
            ' if the version of the profile is the old version then convert it to the
            ' current version and load it. The saved profile is modified accordingly.
            uiProfile = Util.Mir2Helper.ConvertSavedProfileToCurrentVersion(uiProfileSaveFilePathName)
            ' If the conversion also returns Nothing, an error is shown and the method returns
            ' before any control is touched, so the current settings stay as they were.
            If IsNothing(uiProfile) Then
                MessageBox.Show(Me, My.Resources.Resource.MainForm_FailedOpenProfile_Message, My.Resources.Resource.MainForm_FailedOpenProfile_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        '' load all profile settings into controls
        uiResizingOptionsControl.LoadSettingsFromProfile(uiProfile)
        ' The processing options control is loaded last, just before the Go control's action list
        ' is rebuilt.
        uiRotateAndFlipOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiBorderOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiCroppingOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiTextOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiImageOverlayOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiSaveOptionsControl.LoadSettingsFromProfile(uiProfile)
        uiProcessingOptionsControl.LoadSettingsFromProfile(uiProfile)

        ' This has to come after the processing options control has loaded the profile, because it
        ' reads the ticked options from that control.
        Call UpdateGoControlActions()

        '' we set this here to set the file name on the window
        Helper.CurrentProfileFileName = uiProfileSaveFilePathName
        ' The current file name is set only after a successful load, and before the save menu
        ' tools are synchronized, so that step sees the new name.
        Call SynchronizeSaveMenuTools()
    End Sub

#End Region

End Class
