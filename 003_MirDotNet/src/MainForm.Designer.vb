Partial Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.uiFileMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiOpenImageProcessingProfileTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiFileSepOneTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiSaveImageProcessingProfileTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiSaveAsImageProcessingProfileTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiFileSepTwoTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiExitTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageEnglishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageSpanishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageDutchTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageDanishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageFrenchTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguagePortugueseTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageCzechTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageGalicianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageGermanTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageItalianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageHungarianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageSwedishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageBulgarianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageGreekTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageCatalanTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguagePolishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageTurkishTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageArabicTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageChineseTraditionalTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageRussianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiLanguageUkrainianTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiThemeMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiThemeBlueTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiThemeSilverTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiThemeBlackTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiWindowMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewSelectImagesTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewProcessingOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewResizingOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewRotateAndFlipOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewBorderOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewCroppingOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewTextOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewImageOverlayOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewSaveOptionsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewGoTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewUnprocessedImageTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewProcessedImageTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiWindowSepOneTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiViewHideAllWindowsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewShowAllWindowsTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiWindowSepTwoTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiViewRestoreDefaultWindowLayoutTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiWindowSepThreeTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiViewOpenWindowLayoutTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewSaveWindowLayoutTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiHelpMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiPurchaseCommercialLicenseTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiHelpSepOneTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiSupportTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiHelpTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiHelpSepTwoTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiAboutTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiHelpSepThreeTool = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiCheckForUpdatesTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiScriptingMainMenuTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiScriptingSaveProcessingOptionsToScriptTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiScriptingSaveSelectedImagesToImageFileListTool = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiMainRadDock = New Telerik.WinControls.UI.Docking.RadDock()
        Me.uiMainRadDockImageFilesToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiImageFilesControl = New MirDotNet.ImageFilesControl()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.DocumentContainer1 = New Telerik.WinControls.UI.Docking.DocumentContainer()
        Me.DocumentTabStrip2 = New Telerik.WinControls.UI.Docking.DocumentTabStrip()
        Me.ToolTabStrip4 = New Telerik.WinControls.UI.Docking.ToolTabStrip()
        Me.uiMainRadDockSelectImagesToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiSelectImagesControl = New MirDotNet.SelectImagesControl()
        Me.uiMainRadDockProcessingOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiProcessingOptionsControl = New MirDotNet.ProcessingOptionsControl()
        Me.uiMainRadDockResizingOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiResizingOptionsControl = New MirDotNet.ResizingOptionsControl()
        Me.uiMainRadDockRotateOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiRotateAndFlipOptionsControl = New MirDotNet.RotateAndFlipOptionsControl()
        Me.uiMainRadDockBorderOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiBorderOptionsControl = New MirDotNet.BorderOptionsControl()
        Me.uiMainRadDockCroppingOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiCroppingOptionsControl = New MirDotNet.CroppingOptionsControl()
        Me.uiMainRadDockTextOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiTextOptionsControl = New MirDotNet.TextOptionsControl()
        Me.uiMainRadDockImageOverlayOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiImageOverlayOptionsControl = New MirDotNet.ImageOverlayOptionsControl()
        Me.uiMainRadDockSaveOptionsToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiSaveOptionsControl = New MirDotNet.SaveOptionsControl()
        Me.uiMainRadDockGoToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiGoControl = New MirDotNet.GoControl()
        Me.RadSplitContainer2 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.ToolTabStrip2 = New Telerik.WinControls.UI.Docking.ToolTabStrip()
        Me.uiMainRadDockProcessedImagePreviewToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiProcessedViewImageControl = New MirDotNet.ViewImageControl()
        Me.ToolTabStrip3 = New Telerik.WinControls.UI.Docking.ToolTabStrip()
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.uiUnProcessedViewImageControl = New MirDotNet.ViewImageControl()
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.uiMainRadMenu = New Telerik.WinControls.UI.RadMenu()
        CType(Me.uiMainRadDock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMainRadDock.SuspendLayout()
        Me.uiMainRadDockImageFilesToolWindow.SuspendLayout()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.DocumentContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentContainer1.SuspendLayout()
        CType(Me.DocumentTabStrip2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentTabStrip2.SuspendLayout()
        CType(Me.ToolTabStrip4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolTabStrip4.SuspendLayout()
        Me.uiMainRadDockSelectImagesToolWindow.SuspendLayout()
        Me.uiMainRadDockProcessingOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockResizingOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockRotateOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockBorderOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockCroppingOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockTextOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockImageOverlayOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockSaveOptionsToolWindow.SuspendLayout()
        Me.uiMainRadDockGoToolWindow.SuspendLayout()
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer2.SuspendLayout()
        CType(Me.ToolTabStrip2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolTabStrip2.SuspendLayout()
        Me.uiMainRadDockProcessedImagePreviewToolWindow.SuspendLayout()
        CType(Me.ToolTabStrip3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolTabStrip3.SuspendLayout()
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.SuspendLayout()
        CType(Me.uiMainRadMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFileMainMenuTool
        '
        Me.uiFileMainMenuTool.AccessibleDescription = "&File"
        Me.uiFileMainMenuTool.AccessibleName = "&File"
        Me.uiFileMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiOpenImageProcessingProfileTool, Me.uiFileSepOneTool, Me.uiSaveImageProcessingProfileTool, Me.uiSaveAsImageProcessingProfileTool, Me.uiFileSepTwoTool, Me.uiExitTool})
        Me.uiFileMainMenuTool.Name = "uiFileMainMenuTool"
        Me.uiFileMainMenuTool.Text = "&File"
        Me.uiFileMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiOpenImageProcessingProfileTool
        '
        Me.uiOpenImageProcessingProfileTool.AccessibleDescription = "&Open Profile"
        Me.uiOpenImageProcessingProfileTool.AccessibleName = "&Open Profile"
        Me.uiOpenImageProcessingProfileTool.Image = CType(resources.GetObject("uiOpenImageProcessingProfileTool.Image"), System.Drawing.Image)
        Me.uiOpenImageProcessingProfileTool.Name = "uiOpenImageProcessingProfileTool"
        Me.uiOpenImageProcessingProfileTool.Text = "&Open Profile"
        Me.uiOpenImageProcessingProfileTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiFileSepOneTool
        '
        Me.uiFileSepOneTool.AccessibleDescription = "RadMenuSeparatorItem1"
        Me.uiFileSepOneTool.AccessibleName = "RadMenuSeparatorItem1"
        Me.uiFileSepOneTool.Name = "uiFileSepOneTool"
        Me.uiFileSepOneTool.Text = "RadMenuSeparatorItem1"
        Me.uiFileSepOneTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiSaveImageProcessingProfileTool
        '
        Me.uiSaveImageProcessingProfileTool.AccessibleDescription = "&Save Profile"
        Me.uiSaveImageProcessingProfileTool.AccessibleName = "&Save Profile"
        Me.uiSaveImageProcessingProfileTool.Image = CType(resources.GetObject("uiSaveImageProcessingProfileTool.Image"), System.Drawing.Image)
        Me.uiSaveImageProcessingProfileTool.Name = "uiSaveImageProcessingProfileTool"
        Me.uiSaveImageProcessingProfileTool.Text = "&Save Profile"
        Me.uiSaveImageProcessingProfileTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiSaveAsImageProcessingProfileTool
        '
        Me.uiSaveAsImageProcessingProfileTool.AccessibleDescription = "Save &As Profile"
        Me.uiSaveAsImageProcessingProfileTool.AccessibleName = "Save &As Profile"
        Me.uiSaveAsImageProcessingProfileTool.Image = CType(resources.GetObject("uiSaveAsImageProcessingProfileTool.Image"), System.Drawing.Image)
        Me.uiSaveAsImageProcessingProfileTool.Name = "uiSaveAsImageProcessingProfileTool"
        Me.uiSaveAsImageProcessingProfileTool.Text = "Save &As Profile"
        Me.uiSaveAsImageProcessingProfileTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiFileSepTwoTool
        '
        Me.uiFileSepTwoTool.AccessibleDescription = "RadMenuSeparatorItem2"
        Me.uiFileSepTwoTool.AccessibleName = "RadMenuSeparatorItem2"
        Me.uiFileSepTwoTool.Name = "uiFileSepTwoTool"
        Me.uiFileSepTwoTool.Text = "RadMenuSeparatorItem2"
        Me.uiFileSepTwoTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiExitTool
        '
        Me.uiExitTool.AccessibleDescription = "E&xit"
        Me.uiExitTool.AccessibleName = "E&xit"
        Me.uiExitTool.Image = CType(resources.GetObject("uiExitTool.Image"), System.Drawing.Image)
        Me.uiExitTool.Name = "uiExitTool"
        Me.uiExitTool.Text = "E&xit"
        Me.uiExitTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageMainMenuTool
        '
        Me.uiLanguageMainMenuTool.AccessibleDescription = "&Language"
        Me.uiLanguageMainMenuTool.AccessibleName = "&Language"
        Me.uiLanguageMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiLanguageEnglishTool, Me.uiLanguageSpanishTool, Me.uiLanguageDutchTool, Me.uiLanguageDanishTool, Me.uiLanguageFrenchTool, Me.uiLanguagePortugueseTool, Me.uiLanguageCzechTool, Me.uiLanguageGalicianTool, Me.uiLanguageGermanTool, Me.uiLanguageItalianTool, Me.uiLanguageHungarianTool, Me.uiLanguageSwedishTool, Me.uiLanguageBulgarianTool, Me.uiLanguageGreekTool, Me.uiLanguageCatalanTool, Me.uiLanguagePolishTool, Me.uiLanguageTurkishTool, Me.uiLanguageArabicTool, Me.uiLanguageChineseTraditionalTool, Me.uiLanguageRussianTool, Me.uiLanguageUkrainianTool})
        Me.uiLanguageMainMenuTool.Name = "uiLanguageMainMenuTool"
        Me.uiLanguageMainMenuTool.Text = "&Language"
        Me.uiLanguageMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageEnglishTool
        '
        Me.uiLanguageEnglishTool.AccessibleDescription = "English"
        Me.uiLanguageEnglishTool.AccessibleName = "English"
        Me.uiLanguageEnglishTool.CheckOnClick = True
        Me.uiLanguageEnglishTool.Name = "uiLanguageEnglishTool"
        Me.uiLanguageEnglishTool.Text = "English"
        Me.uiLanguageEnglishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageSpanishTool
        '
        Me.uiLanguageSpanishTool.AccessibleDescription = "Spanish"
        Me.uiLanguageSpanishTool.AccessibleName = "Spanish"
        Me.uiLanguageSpanishTool.CheckOnClick = True
        Me.uiLanguageSpanishTool.Name = "uiLanguageSpanishTool"
        Me.uiLanguageSpanishTool.Text = "Spanish"
        Me.uiLanguageSpanishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageDutchTool
        '
        Me.uiLanguageDutchTool.AccessibleDescription = "Dutch"
        Me.uiLanguageDutchTool.AccessibleName = "Dutch"
        Me.uiLanguageDutchTool.CheckOnClick = True
        Me.uiLanguageDutchTool.Name = "uiLanguageDutchTool"
        Me.uiLanguageDutchTool.Text = "Dutch"
        Me.uiLanguageDutchTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageDanishTool
        '
        Me.uiLanguageDanishTool.AccessibleDescription = "Danish"
        Me.uiLanguageDanishTool.AccessibleName = "Danish"
        Me.uiLanguageDanishTool.CheckOnClick = True
        Me.uiLanguageDanishTool.Name = "uiLanguageDanishTool"
        Me.uiLanguageDanishTool.Text = "Danish"
        Me.uiLanguageDanishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageFrenchTool
        '
        Me.uiLanguageFrenchTool.AccessibleDescription = "French"
        Me.uiLanguageFrenchTool.AccessibleName = "French"
        Me.uiLanguageFrenchTool.CheckOnClick = True
        Me.uiLanguageFrenchTool.Name = "uiLanguageFrenchTool"
        Me.uiLanguageFrenchTool.Text = "French"
        Me.uiLanguageFrenchTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguagePortugueseTool
        '
        Me.uiLanguagePortugueseTool.AccessibleDescription = "Portuguese"
        Me.uiLanguagePortugueseTool.AccessibleName = "Portuguese"
        Me.uiLanguagePortugueseTool.CheckOnClick = True
        Me.uiLanguagePortugueseTool.Name = "uiLanguagePortugueseTool"
        Me.uiLanguagePortugueseTool.Text = "Portuguese"
        Me.uiLanguagePortugueseTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageCzechTool
        '
        Me.uiLanguageCzechTool.AccessibleDescription = "Czech"
        Me.uiLanguageCzechTool.AccessibleName = "Czech"
        Me.uiLanguageCzechTool.CheckOnClick = True
        Me.uiLanguageCzechTool.Name = "uiLanguageCzechTool"
        Me.uiLanguageCzechTool.Text = "Czech"
        Me.uiLanguageCzechTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageGalicianTool
        '
        Me.uiLanguageGalicianTool.AccessibleDescription = "Galician"
        Me.uiLanguageGalicianTool.AccessibleName = "Galician"
        Me.uiLanguageGalicianTool.CheckOnClick = True
        Me.uiLanguageGalicianTool.Name = "uiLanguageGalicianTool"
        Me.uiLanguageGalicianTool.Text = "Galician"
        Me.uiLanguageGalicianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageGermanTool
        '
        Me.uiLanguageGermanTool.AccessibleDescription = "German"
        Me.uiLanguageGermanTool.AccessibleName = "German"
        Me.uiLanguageGermanTool.CheckOnClick = True
        Me.uiLanguageGermanTool.Name = "uiLanguageGermanTool"
        Me.uiLanguageGermanTool.Text = "German"
        Me.uiLanguageGermanTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageItalianTool
        '
        Me.uiLanguageItalianTool.AccessibleDescription = "Italian"
        Me.uiLanguageItalianTool.AccessibleName = "Italian"
        Me.uiLanguageItalianTool.CheckOnClick = True
        Me.uiLanguageItalianTool.Name = "uiLanguageItalianTool"
        Me.uiLanguageItalianTool.Text = "Italian"
        Me.uiLanguageItalianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageHungarianTool
        '
        Me.uiLanguageHungarianTool.AccessibleDescription = "Hungarian"
        Me.uiLanguageHungarianTool.AccessibleName = "Hungarian"
        Me.uiLanguageHungarianTool.CheckOnClick = True
        Me.uiLanguageHungarianTool.Name = "uiLanguageHungarianTool"
        Me.uiLanguageHungarianTool.Text = "Hungarian"
        Me.uiLanguageHungarianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageSwedishTool
        '
        Me.uiLanguageSwedishTool.AccessibleDescription = "Swedish"
        Me.uiLanguageSwedishTool.AccessibleName = "Swedish"
        Me.uiLanguageSwedishTool.CheckOnClick = True
        Me.uiLanguageSwedishTool.Name = "uiLanguageSwedishTool"
        Me.uiLanguageSwedishTool.Text = "Swedish"
        Me.uiLanguageSwedishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageBulgarianTool
        '
        Me.uiLanguageBulgarianTool.AccessibleDescription = "Bulgarian"
        Me.uiLanguageBulgarianTool.AccessibleName = "Bulgarian"
        Me.uiLanguageBulgarianTool.CheckOnClick = True
        Me.uiLanguageBulgarianTool.Name = "uiLanguageBulgarianTool"
        Me.uiLanguageBulgarianTool.Text = "Bulgarian"
        Me.uiLanguageBulgarianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageGreekTool
        '
        Me.uiLanguageGreekTool.AccessibleDescription = "Greek"
        Me.uiLanguageGreekTool.AccessibleName = "Greek"
        Me.uiLanguageGreekTool.CheckOnClick = True
        Me.uiLanguageGreekTool.Name = "uiLanguageGreekTool"
        Me.uiLanguageGreekTool.Text = "Greek"
        Me.uiLanguageGreekTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageCatalanTool
        '
        Me.uiLanguageCatalanTool.AccessibleDescription = "Catalan"
        Me.uiLanguageCatalanTool.AccessibleName = "Catalan"
        Me.uiLanguageCatalanTool.CheckOnClick = True
        Me.uiLanguageCatalanTool.Name = "uiLanguageCatalanTool"
        Me.uiLanguageCatalanTool.Text = "Catalan"
        Me.uiLanguageCatalanTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguagePolishTool
        '
        Me.uiLanguagePolishTool.AccessibleDescription = "Polish"
        Me.uiLanguagePolishTool.AccessibleName = "Polish"
        Me.uiLanguagePolishTool.CheckOnClick = True
        Me.uiLanguagePolishTool.Name = "uiLanguagePolishTool"
        Me.uiLanguagePolishTool.Text = "Polish"
        Me.uiLanguagePolishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageTurkishTool
        '
        Me.uiLanguageTurkishTool.AccessibleDescription = "Turkish"
        Me.uiLanguageTurkishTool.AccessibleName = "Turkish"
        Me.uiLanguageTurkishTool.CheckOnClick = True
        Me.uiLanguageTurkishTool.Name = "uiLanguageTurkishTool"
        Me.uiLanguageTurkishTool.Text = "Turkish"
        Me.uiLanguageTurkishTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageArabicTool
        '
        Me.uiLanguageArabicTool.AccessibleDescription = "Arabic"
        Me.uiLanguageArabicTool.AccessibleName = "Arabic"
        Me.uiLanguageArabicTool.CheckOnClick = True
        Me.uiLanguageArabicTool.Name = "uiLanguageArabicTool"
        Me.uiLanguageArabicTool.Text = "Arabic"
        Me.uiLanguageArabicTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageChineseTraditionalTool
        '
        Me.uiLanguageChineseTraditionalTool.AccessibleDescription = "Chinese (Traditional)"
        Me.uiLanguageChineseTraditionalTool.AccessibleName = "Chinese (Traditional)"
        Me.uiLanguageChineseTraditionalTool.CheckOnClick = True
        Me.uiLanguageChineseTraditionalTool.Name = "uiLanguageChineseTraditionalTool"
        Me.uiLanguageChineseTraditionalTool.Text = "Chinese (Traditional)"
        Me.uiLanguageChineseTraditionalTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageRussianTool
        '
        Me.uiLanguageRussianTool.AccessibleDescription = "Russian"
        Me.uiLanguageRussianTool.AccessibleName = "Russian"
        Me.uiLanguageRussianTool.CheckOnClick = True
        Me.uiLanguageRussianTool.Name = "uiLanguageRussianTool"
        Me.uiLanguageRussianTool.Text = "Russian"
        Me.uiLanguageRussianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiLanguageUkrainianTool
        '
        Me.uiLanguageUkrainianTool.AccessibleDescription = "Ukrainian"
        Me.uiLanguageUkrainianTool.AccessibleName = "Ukrainian"
        Me.uiLanguageUkrainianTool.CheckOnClick = True
        Me.uiLanguageUkrainianTool.Name = "uiLanguageUkrainianTool"
        Me.uiLanguageUkrainianTool.Text = "Ukrainian"
        Me.uiLanguageUkrainianTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiThemeMainMenuTool
        '
        Me.uiThemeMainMenuTool.AccessibleDescription = "&Theme"
        Me.uiThemeMainMenuTool.AccessibleName = "&Theme"
        Me.uiThemeMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiThemeBlueTool, Me.uiThemeSilverTool, Me.uiThemeBlackTool})
        Me.uiThemeMainMenuTool.Name = "uiThemeMainMenuTool"
        Me.uiThemeMainMenuTool.Text = "&Theme"
        Me.uiThemeMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiThemeBlueTool
        '
        Me.uiThemeBlueTool.AccessibleDescription = "Blue"
        Me.uiThemeBlueTool.AccessibleName = "Blue"
        Me.uiThemeBlueTool.CheckOnClick = True
        Me.uiThemeBlueTool.Name = "uiThemeBlueTool"
        Me.uiThemeBlueTool.Text = "Blue"
        Me.uiThemeBlueTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiThemeSilverTool
        '
        Me.uiThemeSilverTool.AccessibleDescription = "Silver"
        Me.uiThemeSilverTool.AccessibleName = "Silver"
        Me.uiThemeSilverTool.CheckOnClick = True
        Me.uiThemeSilverTool.Name = "uiThemeSilverTool"
        Me.uiThemeSilverTool.Text = "Silver"
        Me.uiThemeSilverTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiThemeBlackTool
        '
        Me.uiThemeBlackTool.AccessibleDescription = "Black"
        Me.uiThemeBlackTool.AccessibleName = "Black"
        Me.uiThemeBlackTool.CheckOnClick = True
        Me.uiThemeBlackTool.Name = "uiThemeBlackTool"
        Me.uiThemeBlackTool.Text = "Black"
        Me.uiThemeBlackTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiWindowMainMenuTool
        '
        Me.uiWindowMainMenuTool.AccessibleDescription = "&Window"
        Me.uiWindowMainMenuTool.AccessibleName = "&Window"
        Me.uiWindowMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiViewSelectImagesTool, Me.uiViewProcessingOptionsTool, Me.uiViewResizingOptionsTool, Me.uiViewRotateAndFlipOptionsTool, Me.uiViewBorderOptionsTool, Me.uiViewCroppingOptionsTool, Me.uiViewTextOptionsTool, Me.uiViewImageOverlayOptionsTool, Me.uiViewSaveOptionsTool, Me.uiViewGoTool, Me.uiViewUnprocessedImageTool, Me.uiViewProcessedImageTool, Me.uiWindowSepOneTool, Me.uiViewHideAllWindowsTool, Me.uiViewShowAllWindowsTool, Me.uiWindowSepTwoTool, Me.uiViewRestoreDefaultWindowLayoutTool, Me.uiWindowSepThreeTool, Me.uiViewOpenWindowLayoutTool, Me.uiViewSaveWindowLayoutTool})
        Me.uiWindowMainMenuTool.Name = "uiWindowMainMenuTool"
        Me.uiWindowMainMenuTool.Text = "&Window"
        Me.uiWindowMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewSelectImagesTool
        '
        Me.uiViewSelectImagesTool.AccessibleDescription = "Select Images"
        Me.uiViewSelectImagesTool.AccessibleName = "Select Images"
        Me.uiViewSelectImagesTool.CheckOnClick = True
        Me.uiViewSelectImagesTool.IsChecked = True
        Me.uiViewSelectImagesTool.Name = "uiViewSelectImagesTool"
        Me.uiViewSelectImagesTool.Text = "Select Images"
        Me.uiViewSelectImagesTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewSelectImagesTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewProcessingOptionsTool
        '
        Me.uiViewProcessingOptionsTool.AccessibleDescription = "Processing Options"
        Me.uiViewProcessingOptionsTool.AccessibleName = "Processing Options"
        Me.uiViewProcessingOptionsTool.CheckOnClick = True
        Me.uiViewProcessingOptionsTool.IsChecked = True
        Me.uiViewProcessingOptionsTool.Name = "uiViewProcessingOptionsTool"
        Me.uiViewProcessingOptionsTool.Text = "Processing Options"
        Me.uiViewProcessingOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewProcessingOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewResizingOptionsTool
        '
        Me.uiViewResizingOptionsTool.AccessibleDescription = "Resizing Options"
        Me.uiViewResizingOptionsTool.AccessibleName = "Resizing Options"
        Me.uiViewResizingOptionsTool.CheckOnClick = True
        Me.uiViewResizingOptionsTool.IsChecked = True
        Me.uiViewResizingOptionsTool.Name = "uiViewResizingOptionsTool"
        Me.uiViewResizingOptionsTool.Text = "Resizing Options"
        Me.uiViewResizingOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewResizingOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewRotateAndFlipOptionsTool
        '
        Me.uiViewRotateAndFlipOptionsTool.AccessibleDescription = "Rotate and Flip Options"
        Me.uiViewRotateAndFlipOptionsTool.AccessibleName = "Rotate and Flip Options"
        Me.uiViewRotateAndFlipOptionsTool.CheckOnClick = True
        Me.uiViewRotateAndFlipOptionsTool.IsChecked = True
        Me.uiViewRotateAndFlipOptionsTool.Name = "uiViewRotateAndFlipOptionsTool"
        Me.uiViewRotateAndFlipOptionsTool.Text = "Rotate and Flip Options"
        Me.uiViewRotateAndFlipOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewRotateAndFlipOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewBorderOptionsTool
        '
        Me.uiViewBorderOptionsTool.AccessibleDescription = "Border Options"
        Me.uiViewBorderOptionsTool.AccessibleName = "Border Options"
        Me.uiViewBorderOptionsTool.CheckOnClick = True
        Me.uiViewBorderOptionsTool.IsChecked = True
        Me.uiViewBorderOptionsTool.Name = "uiViewBorderOptionsTool"
        Me.uiViewBorderOptionsTool.Text = "Border Options"
        Me.uiViewBorderOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewBorderOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewCroppingOptionsTool
        '
        Me.uiViewCroppingOptionsTool.AccessibleDescription = "Cropping Options"
        Me.uiViewCroppingOptionsTool.AccessibleName = "Cropping Options"
        Me.uiViewCroppingOptionsTool.CheckOnClick = True
        Me.uiViewCroppingOptionsTool.IsChecked = True
        Me.uiViewCroppingOptionsTool.Name = "uiViewCroppingOptionsTool"
        Me.uiViewCroppingOptionsTool.Text = "Cropping Options"
        Me.uiViewCroppingOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewCroppingOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewTextOptionsTool
        '
        Me.uiViewTextOptionsTool.AccessibleDescription = "Text Options"
        Me.uiViewTextOptionsTool.AccessibleName = "Text Options"
        Me.uiViewTextOptionsTool.CheckOnClick = True
        Me.uiViewTextOptionsTool.IsChecked = True
        Me.uiViewTextOptionsTool.Name = "uiViewTextOptionsTool"
        Me.uiViewTextOptionsTool.Text = "Text Options"
        Me.uiViewTextOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewTextOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewImageOverlayOptionsTool
        '
        Me.uiViewImageOverlayOptionsTool.AccessibleDescription = "Image Overlay Options"
        Me.uiViewImageOverlayOptionsTool.AccessibleName = "Image Overlay Options"
        Me.uiViewImageOverlayOptionsTool.CheckOnClick = True
        Me.uiViewImageOverlayOptionsTool.IsChecked = True
        Me.uiViewImageOverlayOptionsTool.Name = "uiViewImageOverlayOptionsTool"
        Me.uiViewImageOverlayOptionsTool.Text = "Image Overlay Options"
        Me.uiViewImageOverlayOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewImageOverlayOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewSaveOptionsTool
        '
        Me.uiViewSaveOptionsTool.AccessibleDescription = "Save Options"
        Me.uiViewSaveOptionsTool.AccessibleName = "Save Options"
        Me.uiViewSaveOptionsTool.CheckOnClick = True
        Me.uiViewSaveOptionsTool.IsChecked = True
        Me.uiViewSaveOptionsTool.Name = "uiViewSaveOptionsTool"
        Me.uiViewSaveOptionsTool.Text = "Save Options"
        Me.uiViewSaveOptionsTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewSaveOptionsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewGoTool
        '
        Me.uiViewGoTool.AccessibleDescription = "Go"
        Me.uiViewGoTool.AccessibleName = "Go"
        Me.uiViewGoTool.CheckOnClick = True
        Me.uiViewGoTool.IsChecked = True
        Me.uiViewGoTool.Name = "uiViewGoTool"
        Me.uiViewGoTool.Text = "Go"
        Me.uiViewGoTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewGoTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewUnprocessedImageTool
        '
        Me.uiViewUnprocessedImageTool.AccessibleDescription = "View Unprocessed Image"
        Me.uiViewUnprocessedImageTool.AccessibleName = "View Unprocessed Image"
        Me.uiViewUnprocessedImageTool.CheckOnClick = True
        Me.uiViewUnprocessedImageTool.IsChecked = True
        Me.uiViewUnprocessedImageTool.Name = "uiViewUnprocessedImageTool"
        Me.uiViewUnprocessedImageTool.Text = "View Unprocessed Image"
        Me.uiViewUnprocessedImageTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewUnprocessedImageTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewProcessedImageTool
        '
        Me.uiViewProcessedImageTool.AccessibleDescription = "View Processed Image"
        Me.uiViewProcessedImageTool.AccessibleName = "View Processed Image"
        Me.uiViewProcessedImageTool.CheckOnClick = True
        Me.uiViewProcessedImageTool.IsChecked = True
        Me.uiViewProcessedImageTool.Name = "uiViewProcessedImageTool"
        Me.uiViewProcessedImageTool.Text = "View Processed Image"
        Me.uiViewProcessedImageTool.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uiViewProcessedImageTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiWindowSepOneTool
        '
        Me.uiWindowSepOneTool.AccessibleDescription = "RadMenuSeparatorItem1"
        Me.uiWindowSepOneTool.AccessibleName = "RadMenuSeparatorItem1"
        Me.uiWindowSepOneTool.Name = "uiWindowSepOneTool"
        Me.uiWindowSepOneTool.Text = "RadMenuSeparatorItem1"
        Me.uiWindowSepOneTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewHideAllWindowsTool
        '
        Me.uiViewHideAllWindowsTool.AccessibleDescription = "Hide All"
        Me.uiViewHideAllWindowsTool.AccessibleName = "Hide All"
        Me.uiViewHideAllWindowsTool.Image = CType(resources.GetObject("uiViewHideAllWindowsTool.Image"), System.Drawing.Image)
        Me.uiViewHideAllWindowsTool.Name = "uiViewHideAllWindowsTool"
        Me.uiViewHideAllWindowsTool.Text = "Hide All"
        Me.uiViewHideAllWindowsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewShowAllWindowsTool
        '
        Me.uiViewShowAllWindowsTool.AccessibleDescription = "Show All"
        Me.uiViewShowAllWindowsTool.AccessibleName = "Show All"
        Me.uiViewShowAllWindowsTool.Image = CType(resources.GetObject("uiViewShowAllWindowsTool.Image"), System.Drawing.Image)
        Me.uiViewShowAllWindowsTool.Name = "uiViewShowAllWindowsTool"
        Me.uiViewShowAllWindowsTool.Text = "Show All"
        Me.uiViewShowAllWindowsTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiWindowSepTwoTool
        '
        Me.uiWindowSepTwoTool.AccessibleDescription = "RadMenuSeparatorItem1"
        Me.uiWindowSepTwoTool.AccessibleName = "RadMenuSeparatorItem1"
        Me.uiWindowSepTwoTool.Name = "uiWindowSepTwoTool"
        Me.uiWindowSepTwoTool.Text = "RadMenuSeparatorItem1"
        Me.uiWindowSepTwoTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewRestoreDefaultWindowLayoutTool
        '
        Me.uiViewRestoreDefaultWindowLayoutTool.AccessibleDescription = "Restore Default Window Layout"
        Me.uiViewRestoreDefaultWindowLayoutTool.AccessibleName = "Restore Default Window Layout"
        Me.uiViewRestoreDefaultWindowLayoutTool.Image = CType(resources.GetObject("uiViewRestoreDefaultWindowLayoutTool.Image"), System.Drawing.Image)
        Me.uiViewRestoreDefaultWindowLayoutTool.Name = "uiViewRestoreDefaultWindowLayoutTool"
        Me.uiViewRestoreDefaultWindowLayoutTool.Text = "Restore Default Window Layout"
        Me.uiViewRestoreDefaultWindowLayoutTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiWindowSepThreeTool
        '
        Me.uiWindowSepThreeTool.AccessibleDescription = "RadMenuSeparatorItem2"
        Me.uiWindowSepThreeTool.AccessibleName = "RadMenuSeparatorItem2"
        Me.uiWindowSepThreeTool.Name = "uiWindowSepThreeTool"
        Me.uiWindowSepThreeTool.Text = "RadMenuSeparatorItem2"
        Me.uiWindowSepThreeTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewOpenWindowLayoutTool
        '
        Me.uiViewOpenWindowLayoutTool.AccessibleDescription = "Open Window Layout"
        Me.uiViewOpenWindowLayoutTool.AccessibleName = "Open Window Layout"
        Me.uiViewOpenWindowLayoutTool.Image = CType(resources.GetObject("uiViewOpenWindowLayoutTool.Image"), System.Drawing.Image)
        Me.uiViewOpenWindowLayoutTool.Name = "uiViewOpenWindowLayoutTool"
        Me.uiViewOpenWindowLayoutTool.Text = "Open Window Layout"
        Me.uiViewOpenWindowLayoutTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiViewSaveWindowLayoutTool
        '
        Me.uiViewSaveWindowLayoutTool.AccessibleDescription = "Save Window Layout"
        Me.uiViewSaveWindowLayoutTool.AccessibleName = "Save Window Layout"
        Me.uiViewSaveWindowLayoutTool.Image = CType(resources.GetObject("uiViewSaveWindowLayoutTool.Image"), System.Drawing.Image)
        Me.uiViewSaveWindowLayoutTool.Name = "uiViewSaveWindowLayoutTool"
        Me.uiViewSaveWindowLayoutTool.Text = "Save Window Layout"
        Me.uiViewSaveWindowLayoutTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiHelpMainMenuTool
        '
        Me.uiHelpMainMenuTool.AccessibleDescription = "&Help"
        Me.uiHelpMainMenuTool.AccessibleName = "&Help"
        Me.uiHelpMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiPurchaseCommercialLicenseTool, Me.uiHelpSepOneTool, Me.uiSupportTool, Me.uiHelpTool, Me.uiHelpSepTwoTool, Me.uiAboutTool, Me.uiHelpSepThreeTool, Me.uiCheckForUpdatesTool})
        Me.uiHelpMainMenuTool.Name = "uiHelpMainMenuTool"
        Me.uiHelpMainMenuTool.Text = "&Help"
        Me.uiHelpMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiPurchaseCommercialLicenseTool
        '
        Me.uiPurchaseCommercialLicenseTool.AccessibleDescription = "Purchase Commercial License"
        Me.uiPurchaseCommercialLicenseTool.AccessibleName = "Purchase Commercial License"
        Me.uiPurchaseCommercialLicenseTool.Image = CType(resources.GetObject("uiPurchaseCommercialLicenseTool.Image"), System.Drawing.Image)
        Me.uiPurchaseCommercialLicenseTool.Name = "uiPurchaseCommercialLicenseTool"
        Me.uiPurchaseCommercialLicenseTool.Text = "Purchase Commercial License"
        Me.uiPurchaseCommercialLicenseTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiHelpSepOneTool
        '
        Me.uiHelpSepOneTool.AccessibleDescription = "RadMenuSeparatorItem1"
        Me.uiHelpSepOneTool.AccessibleName = "RadMenuSeparatorItem1"
        Me.uiHelpSepOneTool.Name = "uiHelpSepOneTool"
        Me.uiHelpSepOneTool.Text = "RadMenuSeparatorItem1"
        Me.uiHelpSepOneTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiSupportTool
        '
        Me.uiSupportTool.AccessibleDescription = "Support"
        Me.uiSupportTool.AccessibleName = "Support"
        Me.uiSupportTool.Image = CType(resources.GetObject("uiSupportTool.Image"), System.Drawing.Image)
        Me.uiSupportTool.Name = "uiSupportTool"
        Me.uiSupportTool.Text = "Support"
        Me.uiSupportTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiHelpTool
        '
        Me.uiHelpTool.AccessibleDescription = "Help"
        Me.uiHelpTool.AccessibleName = "Help"
        Me.uiHelpTool.Image = CType(resources.GetObject("uiHelpTool.Image"), System.Drawing.Image)
        Me.uiHelpTool.Name = "uiHelpTool"
        Me.uiHelpTool.Text = "Help"
        Me.uiHelpTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiHelpSepTwoTool
        '
        Me.uiHelpSepTwoTool.AccessibleDescription = "RadMenuSeparatorItem2"
        Me.uiHelpSepTwoTool.AccessibleName = "RadMenuSeparatorItem2"
        Me.uiHelpSepTwoTool.Name = "uiHelpSepTwoTool"
        Me.uiHelpSepTwoTool.Text = "RadMenuSeparatorItem2"
        Me.uiHelpSepTwoTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiAboutTool
        '
        Me.uiAboutTool.AccessibleDescription = "About"
        Me.uiAboutTool.AccessibleName = "About"
        Me.uiAboutTool.Image = CType(resources.GetObject("uiAboutTool.Image"), System.Drawing.Image)
        Me.uiAboutTool.Name = "uiAboutTool"
        Me.uiAboutTool.Text = "About"
        Me.uiAboutTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiHelpSepThreeTool
        '
        Me.uiHelpSepThreeTool.AccessibleDescription = "RadMenuSeparatorItem3"
        Me.uiHelpSepThreeTool.AccessibleName = "RadMenuSeparatorItem3"
        Me.uiHelpSepThreeTool.Name = "uiHelpSepThreeTool"
        Me.uiHelpSepThreeTool.Text = "RadMenuSeparatorItem3"
        Me.uiHelpSepThreeTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiCheckForUpdatesTool
        '
        Me.uiCheckForUpdatesTool.AccessibleDescription = "Check for Updates"
        Me.uiCheckForUpdatesTool.AccessibleName = "Check for Updates"
        Me.uiCheckForUpdatesTool.Image = CType(resources.GetObject("uiCheckForUpdatesTool.Image"), System.Drawing.Image)
        Me.uiCheckForUpdatesTool.Name = "uiCheckForUpdatesTool"
        Me.uiCheckForUpdatesTool.Text = "Check for Updates"
        Me.uiCheckForUpdatesTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiScriptingMainMenuTool
        '
        Me.uiScriptingMainMenuTool.AccessibleDescription = "&Scripting"
        Me.uiScriptingMainMenuTool.AccessibleName = "&Scripting"
        Me.uiScriptingMainMenuTool.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiScriptingSaveProcessingOptionsToScriptTool, Me.uiScriptingSaveSelectedImagesToImageFileListTool})
        Me.uiScriptingMainMenuTool.Name = "uiScriptingMainMenuTool"
        Me.uiScriptingMainMenuTool.Text = "&Scripting"
        Me.uiScriptingMainMenuTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiScriptingSaveProcessingOptionsToScriptTool
        '
        Me.uiScriptingSaveProcessingOptionsToScriptTool.AccessibleDescription = "Export Current Profile to Script File"
        Me.uiScriptingSaveProcessingOptionsToScriptTool.AccessibleName = "Export Current Profile to Script File"
        Me.uiScriptingSaveProcessingOptionsToScriptTool.Image = CType(resources.GetObject("uiScriptingSaveProcessingOptionsToScriptTool.Image"), System.Drawing.Image)
        Me.uiScriptingSaveProcessingOptionsToScriptTool.Name = "uiScriptingSaveProcessingOptionsToScriptTool"
        Me.uiScriptingSaveProcessingOptionsToScriptTool.Text = "Export Current Profile to Script File"
        Me.uiScriptingSaveProcessingOptionsToScriptTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiScriptingSaveSelectedImagesToImageFileListTool
        '
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.AccessibleDescription = "Export Selected Images to Image List File"
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.AccessibleName = "Export Selected Images to Image List File"
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.Image = CType(resources.GetObject("uiScriptingSaveSelectedImagesToImageFileListTool.Image"), System.Drawing.Image)
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.Name = "uiScriptingSaveSelectedImagesToImageFileListTool"
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.Text = "Export Selected Images to Image List File"
        Me.uiScriptingSaveSelectedImagesToImageFileListTool.Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uiMainRadDock
        '
        Me.uiMainRadDock.ActiveWindow = Me.uiMainRadDockImageFilesToolWindow
        Me.uiMainRadDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.uiMainRadDock.CausesValidation = False
        Me.uiMainRadDock.Controls.Add(Me.RadSplitContainer1)
        Me.uiMainRadDock.Controls.Add(Me.RadSplitContainer2)
        Me.uiMainRadDock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiMainRadDock.DocumentManager.DocumentInsertOrder = Telerik.WinControls.UI.Docking.DockWindowInsertOrder.InFront
        Me.uiMainRadDock.IsCleanUpTarget = True
        Me.uiMainRadDock.Location = New System.Drawing.Point(0, 20)
        Me.uiMainRadDock.MainDocumentContainer = Me.DocumentContainer1
        Me.uiMainRadDock.Name = "uiMainRadDock"
        Me.uiMainRadDock.Padding = New System.Windows.Forms.Padding(5)
        Me.uiMainRadDock.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.uiMainRadDock.RootElement.Padding = New System.Windows.Forms.Padding(5)
        Me.uiMainRadDock.Size = New System.Drawing.Size(1016, 642)
        Me.uiMainRadDock.SplitterWidth = 4
        Me.uiMainRadDock.TabIndex = 2
        Me.uiMainRadDock.TabStop = False
        '
        'uiMainRadDockImageFilesToolWindow
        '
        Me.uiMainRadDockImageFilesToolWindow.Caption = Nothing
        Me.uiMainRadDockImageFilesToolWindow.Controls.Add(Me.uiImageFilesControl)
        Me.uiMainRadDockImageFilesToolWindow.Location = New System.Drawing.Point(6, 29)
        Me.uiMainRadDockImageFilesToolWindow.Name = "uiMainRadDockImageFilesToolWindow"
        Me.uiMainRadDockImageFilesToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockImageFilesToolWindow.Size = New System.Drawing.Size(790, 244)
        Me.uiMainRadDockImageFilesToolWindow.Text = "Images"
        '
        'uiImageFilesControl
        '
        Me.uiImageFilesControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageFilesControl.Location = New System.Drawing.Point(0, 0)
        Me.uiImageFilesControl.Name = "uiImageFilesControl"
        Me.uiImageFilesControl.Size = New System.Drawing.Size(790, 244)
        Me.uiImageFilesControl.TabIndex = 0
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.CausesValidation = False
        Me.RadSplitContainer1.Controls.Add(Me.DocumentContainer1)
        Me.RadSplitContainer1.Controls.Add(Me.ToolTabStrip4)
        Me.RadSplitContainer1.IsCleanUpTarget = True
        Me.RadSplitContainer1.Location = New System.Drawing.Point(5, 5)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        Me.RadSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RadSplitContainer1.Padding = New System.Windows.Forms.Padding(5)
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(802, 632)
        Me.RadSplitContainer1.SplitterWidth = 4
        Me.RadSplitContainer1.TabIndex = 3
        Me.RadSplitContainer1.TabStop = False
        '
        'DocumentContainer1
        '
        Me.DocumentContainer1.CausesValidation = False
        Me.DocumentContainer1.Controls.Add(Me.DocumentTabStrip2)
        Me.DocumentContainer1.Location = New System.Drawing.Point(0, 0)
        Me.DocumentContainer1.Name = "DocumentContainer1"
        Me.DocumentContainer1.Padding = New System.Windows.Forms.Padding(5)
        Me.DocumentContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.DocumentContainer1.Size = New System.Drawing.Size(802, 279)
        Me.DocumentContainer1.SizeInfo.AbsoluteSize = New System.Drawing.Size(200, 286)
        Me.DocumentContainer1.SizeInfo.SizeMode = Telerik.WinControls.UI.Docking.SplitPanelSizeMode.Fill
        Me.DocumentContainer1.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, -149)
        Me.DocumentContainer1.SplitterWidth = 4
        Me.DocumentContainer1.TabIndex = 0
        Me.DocumentContainer1.TabStop = False
        '
        'DocumentTabStrip2
        '
        Me.DocumentTabStrip2.Controls.Add(Me.uiMainRadDockImageFilesToolWindow)
        Me.DocumentTabStrip2.Location = New System.Drawing.Point(0, 0)
        Me.DocumentTabStrip2.Name = "DocumentTabStrip2"
        Me.DocumentTabStrip2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.DocumentTabStrip2.SelectedIndex = 0
        Me.DocumentTabStrip2.Size = New System.Drawing.Size(802, 279)
        Me.DocumentTabStrip2.TabIndex = 0
        Me.DocumentTabStrip2.TabStop = False
        '
        'ToolTabStrip4
        '
        Me.ToolTabStrip4.CausesValidation = False
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockSelectImagesToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockProcessingOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockResizingOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockRotateOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockBorderOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockCroppingOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockTextOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockImageOverlayOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockSaveOptionsToolWindow)
        Me.ToolTabStrip4.Controls.Add(Me.uiMainRadDockGoToolWindow)
        Me.ToolTabStrip4.Location = New System.Drawing.Point(0, 283)
        Me.ToolTabStrip4.Name = "ToolTabStrip4"
        Me.ToolTabStrip4.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.ToolTabStrip4.SelectedIndex = 0
        Me.ToolTabStrip4.Size = New System.Drawing.Size(802, 349)
        Me.ToolTabStrip4.SizeInfo.AbsoluteSize = New System.Drawing.Size(200, 349)
        Me.ToolTabStrip4.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 149)
        Me.ToolTabStrip4.TabIndex = 0
        Me.ToolTabStrip4.TabStop = False
        '
        'uiMainRadDockSelectImagesToolWindow
        '
        Me.uiMainRadDockSelectImagesToolWindow.Caption = Nothing
        Me.uiMainRadDockSelectImagesToolWindow.Controls.Add(Me.uiSelectImagesControl)
        Me.uiMainRadDockSelectImagesToolWindow.Image = CType(resources.GetObject("uiMainRadDockSelectImagesToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockSelectImagesToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockSelectImagesToolWindow.Name = "uiMainRadDockSelectImagesToolWindow"
        Me.uiMainRadDockSelectImagesToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockSelectImagesToolWindow.Size = New System.Drawing.Size(800, 299)
        Me.uiMainRadDockSelectImagesToolWindow.Text = "Select Images"
        '
        'uiSelectImagesControl
        '
        Me.uiSelectImagesControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiSelectImagesControl.Location = New System.Drawing.Point(0, 0)
        Me.uiSelectImagesControl.Name = "uiSelectImagesControl"
        Me.uiSelectImagesControl.Size = New System.Drawing.Size(800, 299)
        Me.uiSelectImagesControl.TabIndex = 0
        '
        'uiMainRadDockProcessingOptionsToolWindow
        '
        Me.uiMainRadDockProcessingOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockProcessingOptionsToolWindow.Controls.Add(Me.uiProcessingOptionsControl)
        Me.uiMainRadDockProcessingOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockProcessingOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockProcessingOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockProcessingOptionsToolWindow.Name = "uiMainRadDockProcessingOptionsToolWindow"
        Me.uiMainRadDockProcessingOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockProcessingOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockProcessingOptionsToolWindow.Text = "Processing Options"
        '
        'uiProcessingOptionsControl
        '
        Me.uiProcessingOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiProcessingOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiProcessingOptionsControl.Name = "uiProcessingOptionsControl"
        Me.uiProcessingOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiProcessingOptionsControl.TabIndex = 0
        '
        'uiMainRadDockResizingOptionsToolWindow
        '
        Me.uiMainRadDockResizingOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockResizingOptionsToolWindow.Controls.Add(Me.uiResizingOptionsControl)
        Me.uiMainRadDockResizingOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockResizingOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockResizingOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockResizingOptionsToolWindow.Name = "uiMainRadDockResizingOptionsToolWindow"
        Me.uiMainRadDockResizingOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockResizingOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockResizingOptionsToolWindow.Text = "Resizing Options"
        '
        'uiResizingOptionsControl
        '
        Me.uiResizingOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiResizingOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiResizingOptionsControl.Name = "uiResizingOptionsControl"
        Me.uiResizingOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiResizingOptionsControl.TabIndex = 0
        '
        'uiMainRadDockRotateOptionsToolWindow
        '
        Me.uiMainRadDockRotateOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockRotateOptionsToolWindow.Controls.Add(Me.uiRotateAndFlipOptionsControl)
        Me.uiMainRadDockRotateOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockRotateOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockRotateOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockRotateOptionsToolWindow.Name = "uiMainRadDockRotateOptionsToolWindow"
        Me.uiMainRadDockRotateOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockRotateOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockRotateOptionsToolWindow.Text = "Rotate and Flip Options"
        '
        'uiRotateAndFlipOptionsControl
        '
        Me.uiRotateAndFlipOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiRotateAndFlipOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiRotateAndFlipOptionsControl.Name = "uiRotateAndFlipOptionsControl"
        Me.uiRotateAndFlipOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiRotateAndFlipOptionsControl.TabIndex = 0
        '
        'uiMainRadDockBorderOptionsToolWindow
        '
        Me.uiMainRadDockBorderOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockBorderOptionsToolWindow.Controls.Add(Me.uiBorderOptionsControl)
        Me.uiMainRadDockBorderOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockBorderOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockBorderOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockBorderOptionsToolWindow.Name = "uiMainRadDockBorderOptionsToolWindow"
        Me.uiMainRadDockBorderOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockBorderOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockBorderOptionsToolWindow.Text = "Border Options"
        '
        'uiBorderOptionsControl
        '
        Me.uiBorderOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBorderOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiBorderOptionsControl.Name = "uiBorderOptionsControl"
        Me.uiBorderOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiBorderOptionsControl.TabIndex = 0
        '
        'uiMainRadDockCroppingOptionsToolWindow
        '
        Me.uiMainRadDockCroppingOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockCroppingOptionsToolWindow.Controls.Add(Me.uiCroppingOptionsControl)
        Me.uiMainRadDockCroppingOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockCroppingOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockCroppingOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockCroppingOptionsToolWindow.Name = "uiMainRadDockCroppingOptionsToolWindow"
        Me.uiMainRadDockCroppingOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockCroppingOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockCroppingOptionsToolWindow.Text = "Cropping Options"
        '
        'uiCroppingOptionsControl
        '
        Me.uiCroppingOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiCroppingOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiCroppingOptionsControl.Name = "uiCroppingOptionsControl"
        Me.uiCroppingOptionsControl.SelectedImageFile = Nothing
        Me.uiCroppingOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiCroppingOptionsControl.TabIndex = 0
        '
        'uiMainRadDockTextOptionsToolWindow
        '
        Me.uiMainRadDockTextOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockTextOptionsToolWindow.Controls.Add(Me.uiTextOptionsControl)
        Me.uiMainRadDockTextOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockTextOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockTextOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockTextOptionsToolWindow.Name = "uiMainRadDockTextOptionsToolWindow"
        Me.uiMainRadDockTextOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockTextOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockTextOptionsToolWindow.Text = "Text Options"
        '
        'uiTextOptionsControl
        '
        Me.uiTextOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiTextOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiTextOptionsControl.Name = "uiTextOptionsControl"
        Me.uiTextOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiTextOptionsControl.TabIndex = 0
        '
        'uiMainRadDockImageOverlayOptionsToolWindow
        '
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Controls.Add(Me.uiImageOverlayOptionsControl)
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockImageOverlayOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Name = "uiMainRadDockImageOverlayOptionsToolWindow"
        Me.uiMainRadDockImageOverlayOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockImageOverlayOptionsToolWindow.Text = "Image Overlay Options"
        '
        'uiImageOverlayOptionsControl
        '
        Me.uiImageOverlayOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageOverlayOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiImageOverlayOptionsControl.Name = "uiImageOverlayOptionsControl"
        Me.uiImageOverlayOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiImageOverlayOptionsControl.TabIndex = 0
        '
        'uiMainRadDockSaveOptionsToolWindow
        '
        Me.uiMainRadDockSaveOptionsToolWindow.Caption = Nothing
        Me.uiMainRadDockSaveOptionsToolWindow.Controls.Add(Me.uiSaveOptionsControl)
        Me.uiMainRadDockSaveOptionsToolWindow.Image = CType(resources.GetObject("uiMainRadDockSaveOptionsToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockSaveOptionsToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockSaveOptionsToolWindow.Name = "uiMainRadDockSaveOptionsToolWindow"
        Me.uiMainRadDockSaveOptionsToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockSaveOptionsToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockSaveOptionsToolWindow.Text = "Save Options"
        '
        'uiSaveOptionsControl
        '
        Me.uiSaveOptionsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiSaveOptionsControl.Location = New System.Drawing.Point(0, 0)
        Me.uiSaveOptionsControl.Name = "uiSaveOptionsControl"
        Me.uiSaveOptionsControl.Size = New System.Drawing.Size(800, 298)
        Me.uiSaveOptionsControl.TabIndex = 0
        '
        'uiMainRadDockGoToolWindow
        '
        Me.uiMainRadDockGoToolWindow.Caption = Nothing
        Me.uiMainRadDockGoToolWindow.Controls.Add(Me.uiGoControl)
        Me.uiMainRadDockGoToolWindow.Image = CType(resources.GetObject("uiMainRadDockGoToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockGoToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockGoToolWindow.Name = "uiMainRadDockGoToolWindow"
        Me.uiMainRadDockGoToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockGoToolWindow.Size = New System.Drawing.Size(800, 298)
        Me.uiMainRadDockGoToolWindow.Text = "Go"
        '
        'uiGoControl
        '
        Me.uiGoControl.Actions = "Processing Actions"
        Me.uiGoControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiGoControl.Location = New System.Drawing.Point(0, 0)
        Me.uiGoControl.Name = "uiGoControl"
        Me.uiGoControl.Size = New System.Drawing.Size(800, 298)
        Me.uiGoControl.TabIndex = 0
        '
        'RadSplitContainer2
        '
        Me.RadSplitContainer2.Controls.Add(Me.ToolTabStrip2)
        Me.RadSplitContainer2.Controls.Add(Me.ToolTabStrip3)
        Me.RadSplitContainer2.IsCleanUpTarget = True
        Me.RadSplitContainer2.Location = New System.Drawing.Point(811, 5)
        Me.RadSplitContainer2.Name = "RadSplitContainer2"
        Me.RadSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RadSplitContainer2.Padding = New System.Windows.Forms.Padding(5)
        Me.RadSplitContainer2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer2.Size = New System.Drawing.Size(200, 632)
        Me.RadSplitContainer2.SplitterWidth = 4
        Me.RadSplitContainer2.TabIndex = 2
        Me.RadSplitContainer2.TabStop = False
        '
        'ToolTabStrip2
        '
        Me.ToolTabStrip2.Controls.Add(Me.uiMainRadDockProcessedImagePreviewToolWindow)
        Me.ToolTabStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolTabStrip2.Name = "ToolTabStrip2"
        Me.ToolTabStrip2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.ToolTabStrip2.SelectedIndex = 0
        Me.ToolTabStrip2.Size = New System.Drawing.Size(200, 314)
        Me.ToolTabStrip2.TabIndex = 2
        Me.ToolTabStrip2.TabStop = False
        '
        'uiMainRadDockProcessedImagePreviewToolWindow
        '
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Caption = Nothing
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Controls.Add(Me.uiProcessedViewImageControl)
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Image = CType(resources.GetObject("uiMainRadDockProcessedImagePreviewToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Name = "uiMainRadDockProcessedImagePreviewToolWindow"
        Me.uiMainRadDockProcessedImagePreviewToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Size = New System.Drawing.Size(198, 288)
        Me.uiMainRadDockProcessedImagePreviewToolWindow.Text = "Processed Image"
        '
        'uiProcessedViewImageControl
        '
        Me.uiProcessedViewImageControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiProcessedViewImageControl.Location = New System.Drawing.Point(0, 0)
        Me.uiProcessedViewImageControl.Name = "uiProcessedViewImageControl"
        Me.uiProcessedViewImageControl.SettingControlsValid = Nothing
        Me.uiProcessedViewImageControl.Size = New System.Drawing.Size(198, 288)
        Me.uiProcessedViewImageControl.TabIndex = 0
        Me.uiProcessedViewImageControl.TheImageFile = Nothing
        Me.uiProcessedViewImageControl.TheProfile = Nothing
        '
        'ToolTabStrip3
        '
        Me.ToolTabStrip3.Controls.Add(Me.uiMainRadDockUnProcessedImagePreviewToolWindow)
        Me.ToolTabStrip3.Location = New System.Drawing.Point(0, 318)
        Me.ToolTabStrip3.Name = "ToolTabStrip3"
        Me.ToolTabStrip3.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.ToolTabStrip3.SelectedIndex = 0
        Me.ToolTabStrip3.Size = New System.Drawing.Size(200, 314)
        Me.ToolTabStrip3.TabIndex = 0
        Me.ToolTabStrip3.TabStop = False
        '
        'uiMainRadDockUnProcessedImagePreviewToolWindow
        '
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Caption = Nothing
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Controls.Add(Me.uiUnProcessedViewImageControl)
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Image = CType(resources.GetObject("uiMainRadDockUnProcessedImagePreviewToolWindow.Image"), System.Drawing.Image)
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Location = New System.Drawing.Point(1, 24)
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Name = "uiMainRadDockUnProcessedImagePreviewToolWindow"
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.PreviousDockState = Telerik.WinControls.UI.Docking.DockState.Docked
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Size = New System.Drawing.Size(198, 288)
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.Text = "Unprocessed Image"
        '
        'uiUnProcessedViewImageControl
        '
        Me.uiUnProcessedViewImageControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiUnProcessedViewImageControl.Location = New System.Drawing.Point(0, 0)
        Me.uiUnProcessedViewImageControl.Name = "uiUnProcessedViewImageControl"
        Me.uiUnProcessedViewImageControl.SettingControlsValid = Nothing
        Me.uiUnProcessedViewImageControl.Size = New System.Drawing.Size(198, 288)
        Me.uiUnProcessedViewImageControl.TabIndex = 0
        Me.uiUnProcessedViewImageControl.TheImageFile = Nothing
        Me.uiUnProcessedViewImageControl.TheProfile = Nothing
        '
        'uiMainRadMenu
        '
        Me.uiMainRadMenu.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiFileMainMenuTool, Me.uiLanguageMainMenuTool, Me.uiThemeMainMenuTool, Me.uiWindowMainMenuTool, Me.uiScriptingMainMenuTool, Me.uiHelpMainMenuTool})
        Me.uiMainRadMenu.Location = New System.Drawing.Point(0, 0)
        Me.uiMainRadMenu.Name = "uiMainRadMenu"
        Me.uiMainRadMenu.Size = New System.Drawing.Size(1016, 20)
        Me.uiMainRadMenu.TabIndex = 0
        Me.uiMainRadMenu.Text = "RadMenu1"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 662)
        Me.Controls.Add(Me.uiMainRadDock)
        Me.Controls.Add(Me.uiMainRadMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multiple Image Resizer .NET"
        CType(Me.uiMainRadDock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMainRadDock.ResumeLayout(False)
        Me.uiMainRadDockImageFilesToolWindow.ResumeLayout(False)
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.DocumentContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentContainer1.ResumeLayout(False)
        CType(Me.DocumentTabStrip2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentTabStrip2.ResumeLayout(False)
        CType(Me.ToolTabStrip4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolTabStrip4.ResumeLayout(False)
        Me.uiMainRadDockSelectImagesToolWindow.ResumeLayout(False)
        Me.uiMainRadDockProcessingOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockResizingOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockRotateOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockBorderOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockCroppingOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockTextOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockImageOverlayOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockSaveOptionsToolWindow.ResumeLayout(False)
        Me.uiMainRadDockGoToolWindow.ResumeLayout(False)
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer2.ResumeLayout(False)
        CType(Me.ToolTabStrip2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolTabStrip2.ResumeLayout(False)
        Me.uiMainRadDockProcessedImagePreviewToolWindow.ResumeLayout(False)
        CType(Me.ToolTabStrip3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolTabStrip3.ResumeLayout(False)
        Me.uiMainRadDockUnProcessedImagePreviewToolWindow.ResumeLayout(False)
        CType(Me.uiMainRadMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
