Partial Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uiFileMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiThemeMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiWindowMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiHelpMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiOpenImageProcessingProfileTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiFileSepOneTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiSaveImageProcessingProfileTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiSaveAsImageProcessingProfileTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiFileSepTwoTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiExitTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiScriptingMainMenuTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageEnglishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageSpanishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageDutchTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageDanishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageFrenchTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguagePortugueseTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageCzechTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageGalicianTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageGermanTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageItalianTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageBulgarianTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageGreekTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageCatalanTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguagePolishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageTurkishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageArabicTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageChineseTraditionalTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageHungarianTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiLanguageSwedishTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewSelectImagesTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewProcessingOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewResizingOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewRotateAndFlipOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewBorderOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewCroppingOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewTextOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewSaveOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewGoTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewUnprocessedImageTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewProcessedImageTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewImageOverlayOptionsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiWindowSepOneTool As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiViewHideAllWindowsTool As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewShowAllWindowsTool As Telerik.WinControls.UI.RadMenuItem

End Class
