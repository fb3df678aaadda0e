Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Resource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MirDotNet.Resource", GetType(Resource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property AboutForm_ClickHereToVisitIxvalio() As String
            Get
                Return ResourceManager.GetString("AboutForm_ClickHereToVisitIxvalio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_ClickHereToVisitFreeImage() As String
            Get
                Return ResourceManager.GetString("AboutForm_ClickHereToVisitFreeImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_ClickHereToVisitMicrosoftVisualStudio() As String
            Get
                Return ResourceManager.GetString("AboutForm_ClickHereToVisitMicrosoftVisualStudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_ClickHereToVisitMultipleImageResizer() As String
            Get
                Return ResourceManager.GetString("AboutForm_ClickHereToVisitMultipleImageResizer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_Text() As String
            Get
                Return ResourceManager.GetString("AboutForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiCopyrightLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiCopyrightLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiDevelopedByLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiDevelopedByLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiDevelopedUsingLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiDevelopedUsingLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiDevelopedWithLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiDevelopedWithLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiFreeImageFIPLLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiFreeImageFIPLLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiVersionLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiVersionLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AboutForm_uiWarningLabel() As String
            Get
                Return ResourceManager.GetString("AboutForm_uiWarningLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiAreaHeightLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiAreaHeightLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiAreaWidthLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiAreaWidthLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiAreaXCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiAreaXCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiAreaYCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiAreaYCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiBorderColorChooseColorButton() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiBorderColorChooseColorButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiBorderColorGroupbox() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiBorderColorGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiBorderSizeGroupbox() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiBorderSizeGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiCropAreaGroupbox() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiCropAreaGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiSizeBottomLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiSizeBottomLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiSizeLeftLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiSizeLeftLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiSizeRightLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiSizeRightLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiSizeTopLabel() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiSizeTopLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_uiVisuallySetCropAreaButton() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_uiVisuallySetCropAreaButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_VisualCroppingSelectImageFile_Message() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_VisualCroppingSelectImageFile_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BorderOptionsControl_VisualCroppingSelectImageFile_Title() As String
            Get
                Return ResourceManager.GetString("BorderOptionsControl_VisualCroppingSelectImageFile_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CropAreaSelectionForm_Text() As String
            Get
                Return ResourceManager.GetString("CropAreaSelectionForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_Text() As String
            Get
                Return ResourceManager.GetString("ErrorForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_uiCopyErrorToClipboardButton() As String
            Get
                Return ResourceManager.GetString("ErrorForm_uiCopyErrorToClipboardButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_uiEmailLabel() As String
            Get
                Return ResourceManager.GetString("ErrorForm_uiEmailLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_uiErrorLabel1() As String
            Get
                Return ResourceManager.GetString("ErrorForm_uiErrorLabel1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_uiErrorLabel2() As String
            Get
                Return ResourceManager.GetString("ErrorForm_uiErrorLabel2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorForm_uiErrorLabel3() As String
            Get
                Return ResourceManager.GetString("ErrorForm_uiErrorLabel3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorProvider_Message_EnterNumber() As String
            Get
                Return ResourceManager.GetString("ErrorProvider_Message_EnterNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorProvider_Message_EnterNumberGreaterThanZero() As String
            Get
                Return ResourceManager.GetString("ErrorProvider_Message_EnterNumberGreaterThanZero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorProvider_Message_SelectAtLeastOneProcessingOption() As String
            Get
                Return ResourceManager.GetString("ErrorProvider_Message_SelectAtLeastOneProcessingOption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_Text() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiColourOneGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiColourOneGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiColourPickColourButton() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiColourPickColourButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiColourTwoGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiColourTwoGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillPreviewGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillPreviewGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillStyleGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillStyleGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillStyleHatchedRadiobutton() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillStyleHatchedRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillStyleLinearGradientRadiobutton() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillStyleLinearGradientRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillStyleRadialGradientRadiobutton() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillStyleRadialGradientRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiFillStyleSolidRadiobutton() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiFillStyleSolidRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiHatchStyleGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiHatchStyleGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiLinearGradientStyleGradientAngleLabel() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiLinearGradientStyleGradientAngleLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FillSelectionForm_uiLinearGradientStyleGroupbox() As String
            Get
                Return ResourceManager.GetString("FillSelectionForm_uiLinearGradientStyleGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_FontStyle_Bold() As String
            Get
                Return ResourceManager.GetString("FontForm_FontStyle_Bold", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_FontStyle_BoldItalic() As String
            Get
                Return ResourceManager.GetString("FontForm_FontStyle_BoldItalic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_FontStyle_Italic() As String
            Get
                Return ResourceManager.GetString("FontForm_FontStyle_Italic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_FontStyle_Regular() As String
            Get
                Return ResourceManager.GetString("FontForm_FontStyle_Regular", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_SelectFont_Message() As String
            Get
                Return ResourceManager.GetString("FontForm_SelectFont_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_SelectFont_Title() As String
            Get
                Return ResourceManager.GetString("FontForm_SelectFont_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_Text() As String
            Get
                Return ResourceManager.GetString("FontForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontEffectsGroupbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontEffectsGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontEffectsStrikeoutCheckbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontEffectsStrikeoutCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontEffectsUnderlineCheckbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontEffectsUnderlineCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontGroupbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontSizeGroupbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontSizeGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FontForm_uiFontStyleGroupbox() As String
            Get
                Return ResourceManager.GetString("FontForm_uiFontStyleGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GoControl_uiActionsGroupbox() As String
            Get
                Return ResourceManager.GetString("GoControl_uiActionsGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GoControl_uiGoButton() As String
            Get
                Return ResourceManager.GetString("GoControl_uiGoButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GoControl_uiImageProcessingActionsLabel_NoActions() As String
            Get
                Return ResourceManager.GetString("GoControl_uiImageProcessingActionsLabel_NoActions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_AddFolderOfImagesError_Message() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_AddFolderOfImagesError_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_AddFolderOfImagesError_Title() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_AddFolderOfImagesError_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_BrowseAddFolderOfImages() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_BrowseAddFolderOfImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_BrowseScanForImages() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_BrowseScanForImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_ClearImageList_Message() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_ClearImageList_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_ClearImageList_Title() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_ClearImageList_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_GridHeader_FileName() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_GridHeader_FileName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_GridHeader_FileSize() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_GridHeader_FileSize", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_GridHeader_FolderName() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_GridHeader_FolderName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_GridHeader_ImageType() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_GridHeader_ImageType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_OpenDialogAddIndividualImages() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_OpenDialogAddIndividualImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_ScanForImages_Message() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_ScanForImages_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_ScanForImages_Title() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_ScanForImages_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiAddFolderOfImagesToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiAddFolderOfImagesToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiAddIndividualImagesToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiAddIndividualImagesToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiClearAllImagesToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiClearAllImagesToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiPropertiesToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiPropertiesToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiRemoveSelectedImageToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiRemoveSelectedImageToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiScanForImagesToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiScanForImagesToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiViewProcessedImageFullSizeToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiViewProcessedImageFullSizeToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFilesControl_uiViewUnprocessedImageFullSizeToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ImageFilesControl_uiViewUnprocessedImageFullSizeToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_FileDoesNotExist() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_FileDoesNotExist", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_SelectImageOverlayFile() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_ImageOverlayFile_ErrorProvider_Message_SelectImageOverlayFile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_OpenDialogAddOverlayImage() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_OpenDialogAddOverlayImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetGroupbox() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetXOffsetLabel() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetXOffsetLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetYOffsetLabel() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionFixedOffsetYOffsetLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionMethodXAndYRadiobutton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionMethodXAndYRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionXAndYGroupbox() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionXAndYGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionXAndYXCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionXAndYXCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayPositionXAndYYCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayPositionXAndYYCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayTransparencyAlphaChannelRadiobutton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayTransparencyAlphaChannelRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorChooseColorButton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorChooseColorButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorRadiobutton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayTransparencyAreasMatchingColorRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiOverlayTransparencyGroupbox() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiOverlayTransparencyGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiSelectOverlayImageFileBrowseButton() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiSelectOverlayImageFileBrowseButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageOverlayOptionsControl_uiSelectOverlayImageFileGroupbox() As String
            Get
                Return ResourceManager.GetString("ImageOverlayOptionsControl_uiSelectOverlayImageFileGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageProcessorHelper_FileReplaceWarning_Message1() As String
            Get
                Return ResourceManager.GetString("ImageProcessorHelper_FileReplaceWarning_Message1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageProcessorHelper_FileReplaceWarning_Message2() As String
            Get
                Return ResourceManager.GetString("ImageProcessorHelper_FileReplaceWarning_Message2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageProcessorHelper_FileReplaceWarning_Title() As String
            Get
                Return ResourceManager.GetString("ImageProcessorHelper_FileReplaceWarning_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageViewerForm_Text() As String
            Get
                Return ResourceManager.GetString("ImageViewerForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageViewerForm_uiZoomFactorDescriptionLabel() As String
            Get
                Return ResourceManager.GetString("ImageViewerForm_uiZoomFactorDescriptionLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageViewerForm_uiZoomToFitScreenButton() As String
            Get
                Return ResourceManager.GetString("ImageViewerForm_uiZoomToFitScreenButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiBorderOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiBorderOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiCroppingOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiCroppingOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiGoControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiGoControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiImageOverlayOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiImageOverlayOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiProcessedViewImageControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiProcessedViewImageControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiProcessingOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiProcessingOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiResizingOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiResizingOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiRotateAndFlipOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiRotateAndFlipOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiSaveOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiSaveOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiSelectImagesControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiSelectImagesControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiTextOptionsControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiTextOptionsControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_DockManagerText_uiUnProcessedViewImageControl() As String
            Get
                Return ResourceManager.GetString("MainForm_DockManagerText_uiUnProcessedViewImageControl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_FailedOpenProfile_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_FailedOpenProfile_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_FailedOpenProfile_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_FailedOpenProfile_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_FailedSaveProfile_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_FailedSaveProfile_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_FailedSaveProfile_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_FailedSaveProfile_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageControlSettingsAreNotValid_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageControlSettingsAreNotValid_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageControlSettingsAreNotValid_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageControlSettingsAreNotValid_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageCouldNotBeLoaded_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageCouldNotBeLoaded_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageCouldNotBeLoaded_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageCouldNotBeLoaded_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageCouldNotBeProcessed_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageCouldNotBeProcessed_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_ImageCouldNotBeProcessed_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_ImageCouldNotBeProcessed_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_NoImageFilesSelected_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_NoImageFilesSelected_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_NoImageFilesSelected_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_NoImageFilesSelected_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_OpenProfileDialogTitle() As String
            Get
                Return ResourceManager.GetString("MainForm_OpenProfileDialogTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_OpenWindowLayoutDialogTitle() As String
            Get
                Return ResourceManager.GetString("MainForm_OpenWindowLayoutDialogTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_RestoreDefaultWindowLayout_Message() As String
            Get
                Return ResourceManager.GetString("MainForm_RestoreDefaultWindowLayout_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_RestoreDefaultWindowLayout_Title() As String
            Get
                Return ResourceManager.GetString("MainForm_RestoreDefaultWindowLayout_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_SaveProfileDialogTitle() As String
            Get
                Return ResourceManager.GetString("MainForm_SaveProfileDialogTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_SaveWindowLayoutDialogTitle() As String
            Get
                Return ResourceManager.GetString("MainForm_SaveWindowLayoutDialogTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiAboutTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiAboutTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiCheckForUpdatesTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiCheckForUpdatesTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiExitTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiExitTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiFileMainMenuTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiFileMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiHelpMainMenuTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiHelpMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiHelpTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiHelpTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageArabicTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageArabicTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageBulgarianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageBulgarianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageCatalanTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageCatalanTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageChineseTraditionalTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageChineseTraditionalTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageCzechTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageCzechTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageDanishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageDanishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageDutchTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageDutchTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageEnglishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageEnglishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageFrenchTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageFrenchTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageGalicianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageGalicianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageGermanTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageGermanTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageGreekTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageGreekTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageHungarianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageHungarianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageItalianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageItalianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageMainMenuTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguagePolishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguagePolishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguagePortugueseTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguagePortugueseTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageRussianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageRussianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageSpanishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageSpanishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageSwedishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageSwedishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageTurkishTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageTurkishTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiLanguageUkrainianTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiLanguageUkrainianTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiOpenImageProcessingProfileTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiOpenImageProcessingProfileTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiPrintTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiPrintTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiPurchaseCommercialLicenseTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiPurchaseCommercialLicenseTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiRunScriptTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiRunScriptTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiSaveAsImageProcessingProfileTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiSaveAsImageProcessingProfileTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiSaveImageProcessingProfileTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiSaveImageProcessingProfileTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiScriptingMainMenuTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiScriptingMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiSupportTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiSupportTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewBorderOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewBorderOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewCroppingOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewCroppingOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewGoTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewGoTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewHideAllWindowsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewHideAllWindowsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewImageOverlayOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewImageOverlayOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewOpenWindowLayoutTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewOpenWindowLayoutTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewProcessedImageTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewProcessedImageTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewProcessingOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewProcessingOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewResizingOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewResizingOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewRestoreDefaultWindowLayoutTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewRestoreDefaultWindowLayoutTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewRotateAndFlipOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewRotateAndFlipOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewSaveOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewSaveOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewSaveWindowLayoutTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewSaveWindowLayoutTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewSelectImagesTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewSelectImagesTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewShowAllWindowsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewShowAllWindowsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewTextOptionsTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewTextOptionsTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiViewUnprocessedImageTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiViewUnprocessedImageTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MainForm_uiWindowMainMenuTool() As String
            Get
                Return ResourceManager.GetString("MainForm_uiWindowMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Message_UnderDevelopment_Message() As String
            Get
                Return ResourceManager.GetString("Message_UnderDevelopment_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Message_UnderDevelopment_Title() As String
            Get
                Return ResourceManager.GetString("Message_UnderDevelopment_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_FailedToProcessImage_Message() As String
            Get
                Return ResourceManager.GetString("MeterForm_FailedToProcessImage_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_FailedToProcessImage_Title() As String
            Get
                Return ResourceManager.GetString("MeterForm_FailedToProcessImage_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_ImageProcessingPartialSuccess_Message() As String
            Get
                Return ResourceManager.GetString("MeterForm_ImageProcessingPartialSuccess_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_ImageProcessingPartialSuccess_Title() As String
            Get
                Return ResourceManager.GetString("MeterForm_ImageProcessingPartialSuccess_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_ImageProcessingSuccess_Message() As String
            Get
                Return ResourceManager.GetString("MeterForm_ImageProcessingSuccess_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_ImageProcessingSuccess_Title() As String
            Get
                Return ResourceManager.GetString("MeterForm_ImageProcessingSuccess_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_Text() As String
            Get
                Return ResourceManager.GetString("MeterForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_UserCancelledImageProcessing_Message() As String
            Get
                Return ResourceManager.GetString("MeterForm_UserCancelledImageProcessing_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MeterForm_UserCancelledImageProcessing_Title() As String
            Get
                Return ResourceManager.GetString("MeterForm_UserCancelledImageProcessing_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_Border() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_Border", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_Crop() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_Crop", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_OverlayImage() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_OverlayImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_Resize() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_Resize", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_RotateFlip() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_RotateFlip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_Option_Text() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_Option_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingOptionsControl_uiSelectProcessingOptionGroupbox() As String
            Get
                Return ResourceManager.GetString("ProcessingOptionsControl_uiSelectProcessingOptionGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodHeightWidthRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodHeightWidthRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodMaximumSizeRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodMaximumSizeRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodPercentageRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodPercentageRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodScaleByLargestDimensionRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodScaleByLargestDimensionRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodScaleHeightRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodScaleHeightRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodScaleWidthRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodScaleWidthRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingMethodWithinDimensionsRadiobutton() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingMethodWithinDimensionsRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiResizingSizeGroupbox() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiResizingSizeGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiSizeDimensionLabel() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiSizeDimensionLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiSizeHeightLabel() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiSizeHeightLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiSizePercentageLabel() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiSizePercentageLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResizingOptionsControl_uiSizeWidthLabel() As String
            Get
                Return ResourceManager.GetString("ResizingOptionsControl_uiSizeWidthLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ResourceLanguageName() As String
            Get
                Return ResourceManager.GetString("ResourceLanguageName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiFlipHorizontalRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiFlipHorizontalRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiFlipHorizontalVerticalRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiFlipHorizontalVerticalRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiFlipMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiFlipMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiFlipNoneRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiFlipNoneRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiFlipVerticalRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiFlipVerticalRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiRotationMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiRotationMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiRotationNinetyRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiRotationNinetyRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiRotationNoneRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiRotationNoneRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiRotationOneEightyRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiRotationOneEightyRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RotateAndFlipOptionsControl_uiRotationTwoSeventyRadiobutton() As String
            Get
                Return ResourceManager.GetString("RotateAndFlipOptionsControl_uiRotationTwoSeventyRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_BrowseProcessedImagesFolder() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_BrowseProcessedImagesFolder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_Bicubic() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_Bicubic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_BicubicHighQuality() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_BicubicHighQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_Bilinear() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_Bilinear", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_BilinearHighQuality() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_BilinearHighQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_HighQuality() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_HighQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_LowQuality() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_LowQuality", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_InterpolationMethod_NearestNeighbor() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_InterpolationMethod_NearestNeighbor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterSubFolderName() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterSubFolderName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_OutputSubFolder_ErrorProvider_Message_EnterValidSubFolderName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_TiffCompression_LZW() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_TiffCompression_LZW", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_TiffCompression_None() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_TiffCompression_None", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiMiscellaneousOptionsGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiMiscellaneousOptionsGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiProcessedImageOutputFolderBrowseButton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiProcessedImageOutputFolderBrowseButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiProcessedImageOutputFolderRadioButton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiProcessedImageOutputFolderRadioButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiProcessedImageOutputSubFolderRadioButton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiProcessedImageOutputSubFolderRadioButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRecreateOriginalFolderStructureCheckbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRecreateOriginalFolderStructureCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRenamingAddPrefixCheckbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRenamingAddPrefixCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRenamingAddSuffixCheckbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRenamingAddSuffixCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRenamingMethodNumbersRadiobutton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRenamingMethodNumbersRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRenamingMethodOriginalNameRadiobutton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRenamingMethodOriginalNameRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiResizingInterpolationMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiResizingInterpolationMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiResolutionDpiLabel() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiResolutionDpiLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiResolutionMaintainOriginalRadioButton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiResolutionMaintainOriginalRadioButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiResolutionManuallySetResolutionRadioButton() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiResolutionManuallySetResolutionRadioButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiRetainMetaInformationCheckbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiRetainMetaInformationCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSaveFileReplaceWarningCheckBox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSaveFileReplaceWarningCheckBox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectImageFileRenamingMethod() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectImageFileRenamingMethod", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectJpegQualityGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectJpegQualityGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectProcessedImageFileTypeGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectProcessedImageFileTypeGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectProcessedImageOutputFolderGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectProcessedImageOutputFolderGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectResolutionGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectResolutionGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveOptionsControl_uiSelectTiffCompressionLevelGroupbox() As String
            Get
                Return ResourceManager.GetString("SaveOptionsControl_uiSelectTiffCompressionLevelGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectImagesControl_uiAddFolderOfImagesButton() As String
            Get
                Return ResourceManager.GetString("SelectImagesControl_uiAddFolderOfImagesButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectImagesControl_uiAddIndividualImagesButton() As String
            Get
                Return ResourceManager.GetString("SelectImagesControl_uiAddIndividualImagesButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectImagesControl_uiClearAllImagesButton() As String
            Get
                Return ResourceManager.GetString("SelectImagesControl_uiClearAllImagesButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectImagesControl_uiRemoveSelectedImageButton() As String
            Get
                Return ResourceManager.GetString("SelectImagesControl_uiRemoveSelectedImageButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectImagesControl_uiScanForImagesButton() As String
            Get
                Return ResourceManager.GetString("SelectImagesControl_uiScanForImagesButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StandardButtonText_Cancel() As String
            Get
                Return ResourceManager.GetString("StandardButtonText_Cancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StandardButtonText_Close() As String
            Get
                Return ResourceManager.GetString("StandardButtonText_Close", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StandardButtonText_OK() As String
            Get
                Return ResourceManager.GetString("StandardButtonText_OK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StandardButtonText_Preview() As String
            Get
                Return ResourceManager.GetString("StandardButtonText_Preview", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StandardButtonText_Print() As String
            Get
                Return ResourceManager.GetString("StandardButtonText_Print", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SupportForm_ClickHereToEmailTechnicalSupport() As String
            Get
                Return ResourceManager.GetString("SupportForm_ClickHereToEmailTechnicalSupport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SupportForm_Text() As String
            Get
                Return ResourceManager.GetString("SupportForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SupportForm_uiEmailLabel() As String
            Get
                Return ResourceManager.GetString("SupportForm_uiEmailLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SupportForm_uiSupportInformationLabel() As String
            Get
                Return ResourceManager.GetString("SupportForm_uiSupportInformationLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SupportForm_uiWebLabel() As String
            Get
                Return ResourceManager.GetString("SupportForm_uiWebLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextAlignmentCenterRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextAlignmentCenterRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextAlignmentGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextAlignmentGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextAlignmentLeftRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextAlignmentLeftRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextAlignmentRightRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextAlignmentRightRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextFontChooseFontButton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextFontChooseFontButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextFontChooseFontColourButton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextFontChooseFontColourButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextFontSelectionGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextFontSelectionGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextOrientationGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextOrientationGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextOrientationHorizontalRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextOrientationHorizontalRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextOrientationRotateRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextOrientationRotateRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextOrientationVerticalRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextOrientationVerticalRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionFixedOffsetGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionFixedOffsetGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionFixedOffsetXOffsetLabel() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionFixedOffsetXOffsetLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionFixedOffsetYOffsetLabel() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionFixedOffsetYOffsetLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionMethodFixedPostionWithOffsetRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionMethodFixedPostionWithOffsetRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionMethodGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionMethodGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionMethodXAndYRadiobutton() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionMethodXAndYRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionXAndYGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionXAndYGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionXAndYXCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionXAndYXCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextPositionXAndYYCoordinateLabel() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextPositionXAndYYCoordinateLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextToAddToImageGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextToAddToImageGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TextOptionsControl_uiTextTransparencyGroupbox() As String
            Get
                Return ResourceManager.GetString("TextOptionsControl_uiTextTransparencyGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_ErrorProcessingImage_Message() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_ErrorProcessingImage_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiErrorClickToRefreshLinkLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiErrorClickToRefreshLinkLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiLoadingLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiLoadingLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiNoSelectedImageLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiNoSelectedImageLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiOptionsChangedClickToRefreshLinkLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiOptionsChangedClickToRefreshLinkLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiOptionsChangedLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiOptionsChangedLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_uiProcessingLabel() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_uiProcessingLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ViewImageControl_UnableToPreviewErrorInSettings_Message() As String
            Get
                Return ResourceManager.GetString("ViewImageControl_UnableToPreviewErrorInSettings_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4BorderOptionsControl_uiBorderOneGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4BorderOptionsControl_uiBorderOneGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4BorderOptionsControl_uiBorderOptionsGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4BorderOptionsControl_uiBorderOptionsGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4BorderOptionsControl_uiBorderOptionsOneBorderRadiobutton() As String
            Get
                Return ResourceManager.GetString("zm4BorderOptionsControl_uiBorderOptionsOneBorderRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4BorderOptionsControl_uiBorderOptionsTwoBordersRadiobutton() As String
            Get
                Return ResourceManager.GetString("zm4BorderOptionsControl_uiBorderOptionsTwoBordersRadiobutton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4BorderOptionsControl_uiBorderTwoGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4BorderOptionsControl_uiBorderTwoGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_CheckForUpdateConnectionError_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_CheckForUpdateConnectionError_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_CheckForUpdatesFailed_Title() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_CheckForUpdatesFailed_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_CheckForUpdateStatus_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_CheckForUpdateStatus_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_DownloadingUpdateStatus_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_DownloadingUpdateStatus_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_DownloadUpdateFailed_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_DownloadUpdateFailed_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_DownloadUpdateFileCorrupt_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_DownloadUpdateFileCorrupt_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_NoUpdateAvailableDownload_Message() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_NoUpdateAvailableDownload_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_NoUpdateAvailableDownload_Title() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_NoUpdateAvailableDownload_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_Text() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_UpdateAvailableDownload_Message1() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_UpdateAvailableDownload_Message1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_UpdateAvailableDownload_Message2() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_UpdateAvailableDownload_Message2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_UpdateAvailableDownload_Message3() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_UpdateAvailableDownload_Message3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_UpdateAvailableDownload_Message4() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_UpdateAvailableDownload_Message4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4CheckForUpdateForm_UpdateAvailableDownload_Title() As String
            Get
                Return ResourceManager.GetString("zm4CheckForUpdateForm_UpdateAvailableDownload_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_Text() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiAddCustomColourButton() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiAddCustomColourButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiBasicColourTab() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiBasicColourTab", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiNewSelectedColourLabel() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiNewSelectedColourLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiOriginalSelectedColourLabel() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiOriginalSelectedColourLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiProfessionalColourTab() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiProfessionalColourTab", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiSystemColourTab() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiSystemColourTab", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ColourPickerForm_uiWebColourTab() As String
            Get
                Return ResourceManager.GetString("zm4ColourPickerForm_uiWebColourTab", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message1() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message2() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message3() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsConfirmation_Title() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsConfirmation_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsFailed_Message() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsFailed_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_RestoreDefaultSettingsSuccess_Message() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_RestoreDefaultSettingsSuccess_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ErrorForm_uiRestoreDefaultSettingsButton() As String
            Get
                Return ResourceManager.GetString("zm4ErrorForm_uiRestoreDefaultSettingsButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessEmailError_Message1() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessEmailError_Message1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessEmailError_Message2() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessEmailError_Message2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessEmailError_Title() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessEmailError_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessWebError_Message1() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessWebError_Message1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessWebError_Message2() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessWebError_Message2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4helper_StartExternalProcessWebError_Title() As String
            Get
                Return ResourceManager.GetString("zm4helper_StartExternalProcessWebError_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ImageOverlayOptionsControl_uiOverlayMiscellaneousSettingGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4ImageOverlayOptionsControl_uiOverlayMiscellaneousSettingGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ImageOverlayOptionsControl_uiOverlayOverallTransparencyGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4ImageOverlayOptionsControl_uiOverlayOverallTransparencyGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ImageOverlayOptionsControl_uiOverlayReverseOverlayCheckbox() As String
            Get
                Return ResourceManager.GetString("zm4ImageOverlayOptionsControl_uiOverlayReverseOverlayCheckbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Message() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Title() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_AfterReplaceExistingImagesNoImageFilesToProcess_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_CannotExport_Title() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_CannotExport_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ExportComplete_Message() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ExportComplete_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ExportComplete_Title() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ExportComplete_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ExportFailed_Message() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ExportFailed_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ExportFailed_Title() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ExportFailed_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_AutoHide_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_AutoHide_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_CloseWindow_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_CloseWindow_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_Dockable_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_Dockable_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_Floating_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_Floating_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_Hide_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_Hide_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_RadDock_TabbedDocument_Text() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_RadDock_TabbedDocument_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ScriptingExport_ExportToFile_Title() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ScriptingExport_ExportToFile_Title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ScriptingExport_InvalidProfileSetting_Message() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ScriptingExport_InvalidProfileSetting_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_ScriptingExport_NoImages_Message() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_ScriptingExport_NoImages_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiScriptingMainMenuTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiScriptingMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiScriptingSaveProcessingOptionsToScriptTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiScriptingSaveProcessingOptionsToScriptTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiScriptingSaveSelectedImagesToImageFileListTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiScriptingSaveSelectedImagesToImageFileListTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiThemeBlackTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiThemeBlackTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiThemeBlueTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiThemeBlueTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiThemeMainMenuTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiThemeMainMenuTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MainForm_uiThemeSilverTool() As String
            Get
                Return ResourceManager.GetString("zm4MainForm_uiThemeSilverTool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4MeterForm_ImageProcessingSuccess_TimeTaken() As String
            Get
                Return ResourceManager.GetString("zm4MeterForm_ImageProcessingSuccess_TimeTaken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4PartialProcessingSuccessForm_ImageProcessingPartialSuccess_Message() As String
            Get
                Return ResourceManager.GetString("zm4PartialProcessingSuccessForm_ImageProcessingPartialSuccess_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_GridHeader_ImageFilePath() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_GridHeader_ImageFilePath", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_GridHeader_Replace() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_GridHeader_Replace", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_Text() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_uiDoNotReplaceFilesRadButton() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_uiDoNotReplaceFilesRadButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_uiReplaceAllFilesRadButton() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_uiReplaceAllFilesRadButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_uiReplaceFilesQuestionRadLabel() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_uiReplaceFilesQuestionRadLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ReplaceExistingImageFilesForm_uiReplaceSelectedFilesRadButton() As String
            Get
                Return ResourceManager.GetString("zm4ReplaceExistingImageFilesForm_uiReplaceSelectedFilesRadButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ResizingOptionsControl_uiResizingBackgroundColorChooseColorButton() As String
            Get
                Return ResourceManager.GetString("zm4ResizingOptionsControl_uiResizingBackgroundColorChooseColorButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ResizingOptionsControl_uiResizingBackgroundColorGroupbox() As String
            Get
                Return ResourceManager.GetString("zm4ResizingOptionsControl_uiResizingBackgroundColorGroupbox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton() As String
            Get
                Return ResourceManager.GetString("zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
