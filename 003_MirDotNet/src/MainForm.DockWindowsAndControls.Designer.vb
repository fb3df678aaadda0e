Partial Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uiWindowSepTwoTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiViewRestoreDefaultWindowLayoutTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiWindowSepThreeTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiViewOpenWindowLayoutTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewSaveWindowLayoutTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiPurchaseCommercialLicenseTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiHelpSepOneTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiSupportTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiHelpTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiHelpSepTwoTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiAboutTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiHelpSepThreeTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiCheckForUpdatesTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiScriptingSaveProcessingOptionsToScriptTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiScriptingSaveSelectedImagesToImageFileListTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiMainRadDock As Telerik.WinControls.UI.Docking.RadDock
    Friend WithEvents DocumentContainer1 As Telerik.WinControls.UI.Docking.DocumentContainer
    Friend WithEvents uiMainRadDockImageFilesToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents RadSplitContainer2 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents ToolTabStrip2 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents uiMainRadDockProcessedImagePreviewToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents ToolTabStrip3 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents uiMainRadDockUnProcessedImagePreviewToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents DocumentTabStrip2 As Telerik.WinControls.UI.Docking.DocumentTabStrip
    Friend WithEvents ToolTabStrip4 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents uiMainRadDockSelectImagesToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockProcessingOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockResizingOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockRotateOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockBorderOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockCroppingOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockTextOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockImageOverlayOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockSaveOptionsToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiMainRadDockGoToolWindow As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents uiImageFilesControl As ImageFilesControl
    Friend WithEvents uiProcessedViewImageControl As ViewImageControl
    Friend WithEvents uiUnProcessedViewImageControl As ViewImageControl
    Friend WithEvents uiSelectImagesControl As SelectImagesControl
    Friend WithEvents uiProcessingOptionsControl As ProcessingOptionsControl
    Friend WithEvents uiResizingOptionsControl As ResizingOptionsControl
    Friend WithEvents uiRotateAndFlipOptionsControl As RotateAndFlipOptionsControl
    Friend WithEvents uiBorderOptionsControl As BorderOptionsControl
    Friend WithEvents uiCroppingOptionsControl As CroppingOptionsControl
    Friend WithEvents uiTextOptionsControl As TextOptionsControl
    Friend WithEvents uiImageOverlayOptionsControl As ImageOverlayOptionsControl
    Friend WithEvents uiSaveOptionsControl As SaveOptionsControl
    Friend WithEvents uiGoControl As GoControl
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents uiMainRadMenu As Telerik.WinControls.UI.RadMenu

End Class
