<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveOptionsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiSelectProcessedImageOutputFolderGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiProcessedImageOutputSubFolderRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiProcessedImageOutputSubFolderTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiProcessedImageOutputFolderRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiProcessedImageOutputFolderBrowseButton = New Telerik.WinControls.UI.RadButton()
        Me.uiProcessedImageOutputFolderTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSelectResolutionGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiResolutionDpiTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiResolutionDpiLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiResolutionManuallySetResolutionRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResolutionMaintainOriginalRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiGroupOneRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiSelectProcessedImageFileTypeGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiProcessedImageFileTypeCombobox = New Telerik.WinControls.UI.RadDropDownList()
        Me.uiResizingInterpolationMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiInterpolationMethodCombobox = New Telerik.WinControls.UI.RadDropDownList()
        Me.uiGroupTwoRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiSelectJpegQualityGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiJpegQualityPercentageRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiJpegQualityRadSpinEditor = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiSelectTiffCompressionLevelGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTiffCompressionLevelCombobox = New Telerik.WinControls.UI.RadDropDownList()
        Me.uiSelectImageFileRenamingMethod = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiRenamingSuffixTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiRenamingAddSuffixCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiRenamingPrefixTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiRenamingAddPrefixCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiMiscellaneousOptionsGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiSaveRecreateFolderStructureCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiSaveFileReplaceWarningCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiRetainMetaInformationCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiSelectProcessedImageOutputFolderGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectProcessedImageOutputFolderGroupbox.SuspendLayout()
        CType(Me.uiProcessedImageOutputSubFolderRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessedImageOutputSubFolderTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessedImageOutputFolderRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessedImageOutputFolderBrowseButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessedImageOutputFolderTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSelectResolutionGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectResolutionGroupbox.SuspendLayout()
        CType(Me.uiResolutionDpiTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResolutionDpiLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResolutionManuallySetResolutionRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResolutionMaintainOriginalRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiGroupOneRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiGroupOneRadPanel.SuspendLayout()
        CType(Me.uiSelectProcessedImageFileTypeGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectProcessedImageFileTypeGroupbox.SuspendLayout()
        CType(Me.uiProcessedImageFileTypeCombobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingInterpolationMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiResizingInterpolationMethodGroupbox.SuspendLayout()
        CType(Me.uiInterpolationMethodCombobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiGroupTwoRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiGroupTwoRadPanel.SuspendLayout()
        CType(Me.uiSelectJpegQualityGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectJpegQualityGroupbox.SuspendLayout()
        CType(Me.uiJpegQualityPercentageRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiJpegQualityRadSpinEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSelectTiffCompressionLevelGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectTiffCompressionLevelGroupbox.SuspendLayout()
        CType(Me.uiTiffCompressionLevelCombobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSelectImageFileRenamingMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectImageFileRenamingMethod.SuspendLayout()
        CType(Me.uiRenamingSuffixTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRenamingAddSuffixCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRenamingPrefixTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRenamingAddPrefixCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMiscellaneousOptionsGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMiscellaneousOptionsGroupbox.SuspendLayout()
        CType(Me.uiSaveRecreateFolderStructureCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSaveFileReplaceWarningCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRetainMetaInformationCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectProcessedImageOutputFolderGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectResolutionGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiGroupOneRadPanel)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiGroupTwoRadPanel)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectImageFileRenamingMethod)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiMiscellaneousOptionsGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(805, 399)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectProcessedImageOutputFolderGroupbox
        '
        Me.uiSelectProcessedImageOutputFolderGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputSubFolderRadioButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputSubFolderTextbox)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderRadioButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderBrowseButton)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Controls.Add(Me.uiProcessedImageOutputFolderTextbox)
        Me.uiSelectProcessedImageOutputFolderGroupbox.FooterImageIndex = -1
        Me.uiSelectProcessedImageOutputFolderGroupbox.FooterImageKey = ""
        Me.uiSelectProcessedImageOutputFolderGroupbox.HeaderImageIndex = -1
        Me.uiSelectProcessedImageOutputFolderGroupbox.HeaderImageKey = ""
        Me.uiSelectProcessedImageOutputFolderGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectProcessedImageOutputFolderGroupbox.HeaderText = "Processed Image Output Folder"
        Me.uiSelectProcessedImageOutputFolderGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Name = "uiSelectProcessedImageOutputFolderGroupbox"
        Me.uiSelectProcessedImageOutputFolderGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessedImageOutputFolderGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessedImageOutputFolderGroupbox.Size = New System.Drawing.Size(411, 134)
        Me.uiSelectProcessedImageOutputFolderGroupbox.TabIndex = 0
        Me.uiSelectProcessedImageOutputFolderGroupbox.Text = "Processed Image Output Folder"
        '
        'uiProcessedImageOutputSubFolderRadioButton
        '
        Me.uiProcessedImageOutputSubFolderRadioButton.AutoSize = True
        Me.uiProcessedImageOutputSubFolderRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uiProcessedImageOutputSubFolderRadioButton.Location = New System.Drawing.Point(13, 77)
        Me.uiProcessedImageOutputSubFolderRadioButton.Name = "uiProcessedImageOutputSubFolderRadioButton"
        Me.uiProcessedImageOutputSubFolderRadioButton.Size = New System.Drawing.Size(208, 18)
        Me.uiProcessedImageOutputSubFolderRadioButton.TabIndex = 3
        Me.uiProcessedImageOutputSubFolderRadioButton.Text = "Save Processed Images To Sub Folder"
        '
        'uiProcessedImageOutputSubFolderTextbox
        '
        Me.uiProcessedImageOutputSubFolderTextbox.Location = New System.Drawing.Point(13, 101)
        Me.uiProcessedImageOutputSubFolderTextbox.Name = "uiProcessedImageOutputSubFolderTextbox"
        Me.uiProcessedImageOutputSubFolderTextbox.Size = New System.Drawing.Size(287, 20)
        Me.uiProcessedImageOutputSubFolderTextbox.TabIndex = 4
        Me.uiProcessedImageOutputSubFolderTextbox.TabStop = False
        Me.uiProcessedImageOutputSubFolderTextbox.Text = "Processed"
        '
        'uiProcessedImageOutputFolderRadioButton
        '
        Me.uiProcessedImageOutputFolderRadioButton.AutoSize = True
        Me.uiProcessedImageOutputFolderRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uiProcessedImageOutputFolderRadioButton.Location = New System.Drawing.Point(13, 27)
        Me.uiProcessedImageOutputFolderRadioButton.Name = "uiProcessedImageOutputFolderRadioButton"
        Me.uiProcessedImageOutputFolderRadioButton.Size = New System.Drawing.Size(186, 18)
        Me.uiProcessedImageOutputFolderRadioButton.TabIndex = 0
        Me.uiProcessedImageOutputFolderRadioButton.TabStop = True
        Me.uiProcessedImageOutputFolderRadioButton.Text = "Save Processed Images To Folder"
        Me.uiProcessedImageOutputFolderRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiProcessedImageOutputFolderBrowseButton
        '
        Me.uiProcessedImageOutputFolderBrowseButton.AutoSize = True
        Me.uiProcessedImageOutputFolderBrowseButton.Location = New System.Drawing.Point(306, 47)
        Me.uiProcessedImageOutputFolderBrowseButton.MinimumSize = New System.Drawing.Size(93, 24)
        Me.uiProcessedImageOutputFolderBrowseButton.Name = "uiProcessedImageOutputFolderBrowseButton"
        Me.uiProcessedImageOutputFolderBrowseButton.RootElement.MinSize = New System.Drawing.Size(93, 24)
        Me.uiProcessedImageOutputFolderBrowseButton.Size = New System.Drawing.Size(93, 24)
        Me.uiProcessedImageOutputFolderBrowseButton.TabIndex = 2
        Me.uiProcessedImageOutputFolderBrowseButton.Text = "Browse"
        '
        'uiProcessedImageOutputFolderTextbox
        '
        Me.uiProcessedImageOutputFolderTextbox.Location = New System.Drawing.Point(13, 51)
        Me.uiProcessedImageOutputFolderTextbox.Name = "uiProcessedImageOutputFolderTextbox"
        Me.uiProcessedImageOutputFolderTextbox.ReadOnly = True
        Me.uiProcessedImageOutputFolderTextbox.Size = New System.Drawing.Size(287, 20)
        Me.uiProcessedImageOutputFolderTextbox.TabIndex = 1
        Me.uiProcessedImageOutputFolderTextbox.TabStop = False
        '
        'uiSelectResolutionGroupbox
        '
        Me.uiSelectResolutionGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionDpiTextbox)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionDpiLabel)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionManuallySetResolutionRadioButton)
        Me.uiSelectResolutionGroupbox.Controls.Add(Me.uiResolutionMaintainOriginalRadioButton)
        Me.uiSelectResolutionGroupbox.FooterImageIndex = -1
        Me.uiSelectResolutionGroupbox.FooterImageKey = ""
        Me.uiSelectResolutionGroupbox.HeaderImageIndex = -1
        Me.uiSelectResolutionGroupbox.HeaderImageKey = ""
        Me.uiSelectResolutionGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectResolutionGroupbox.HeaderText = "Image Resolution"
        Me.uiSelectResolutionGroupbox.Location = New System.Drawing.Point(420, 3)
        Me.uiSelectResolutionGroupbox.Name = "uiSelectResolutionGroupbox"
        Me.uiSelectResolutionGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectResolutionGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectResolutionGroupbox.Size = New System.Drawing.Size(196, 134)
        Me.uiSelectResolutionGroupbox.TabIndex = 1
        Me.uiSelectResolutionGroupbox.Text = "Image Resolution"
        '
        'uiResolutionDpiTextbox
        '
        Me.uiResolutionDpiTextbox.Location = New System.Drawing.Point(15, 101)
        Me.uiResolutionDpiTextbox.MaxLength = 4
        Me.uiResolutionDpiTextbox.Name = "uiResolutionDpiTextbox"
        Me.uiResolutionDpiTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiResolutionDpiTextbox.TabIndex = 3
        Me.uiResolutionDpiTextbox.TabStop = False
        Me.uiResolutionDpiTextbox.Text = "96"
        Me.uiResolutionDpiTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiResolutionDpiLabel
        '
        Me.uiResolutionDpiLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiResolutionDpiLabel.Location = New System.Drawing.Point(15, 77)
        Me.uiResolutionDpiLabel.Name = "uiResolutionDpiLabel"
        Me.uiResolutionDpiLabel.Size = New System.Drawing.Size(23, 18)
        Me.uiResolutionDpiLabel.TabIndex = 2
        Me.uiResolutionDpiLabel.Text = "DPI"
        '
        'uiResolutionManuallySetResolutionRadioButton
        '
        Me.uiResolutionManuallySetResolutionRadioButton.AutoSize = True
        Me.uiResolutionManuallySetResolutionRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uiResolutionManuallySetResolutionRadioButton.Location = New System.Drawing.Point(13, 51)
        Me.uiResolutionManuallySetResolutionRadioButton.Name = "uiResolutionManuallySetResolutionRadioButton"
        Me.uiResolutionManuallySetResolutionRadioButton.Size = New System.Drawing.Size(141, 18)
        Me.uiResolutionManuallySetResolutionRadioButton.TabIndex = 1
        Me.uiResolutionManuallySetResolutionRadioButton.Text = "Manually Set Resolution"
        '
        'uiResolutionMaintainOriginalRadioButton
        '
        Me.uiResolutionMaintainOriginalRadioButton.AutoSize = True
        Me.uiResolutionMaintainOriginalRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uiResolutionMaintainOriginalRadioButton.Location = New System.Drawing.Point(13, 27)
        Me.uiResolutionMaintainOriginalRadioButton.Name = "uiResolutionMaintainOriginalRadioButton"
        Me.uiResolutionMaintainOriginalRadioButton.Size = New System.Drawing.Size(163, 18)
        Me.uiResolutionMaintainOriginalRadioButton.TabIndex = 0
        Me.uiResolutionMaintainOriginalRadioButton.TabStop = True
        Me.uiResolutionMaintainOriginalRadioButton.Text = "Maintain Original Resolution"
        Me.uiResolutionMaintainOriginalRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiGroupOneRadPanel
        '
        Me.uiGroupOneRadPanel.Controls.Add(Me.uiSelectProcessedImageFileTypeGroupbox)
        Me.uiGroupOneRadPanel.Controls.Add(Me.uiResizingInterpolationMethodGroupbox)
        Me.uiGroupOneRadPanel.Location = New System.Drawing.Point(3, 143)
        Me.uiGroupOneRadPanel.Name = "uiGroupOneRadPanel"
        Me.uiGroupOneRadPanel.Size = New System.Drawing.Size(276, 135)
        Me.uiGroupOneRadPanel.TabIndex = 8
        '
        'uiSelectProcessedImageFileTypeGroupbox
        '
        Me.uiSelectProcessedImageFileTypeGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectProcessedImageFileTypeGroupbox.Controls.Add(Me.uiProcessedImageFileTypeCombobox)
        Me.uiSelectProcessedImageFileTypeGroupbox.FooterImageIndex = -1
        Me.uiSelectProcessedImageFileTypeGroupbox.FooterImageKey = ""
        Me.uiSelectProcessedImageFileTypeGroupbox.HeaderImageIndex = -1
        Me.uiSelectProcessedImageFileTypeGroupbox.HeaderImageKey = ""
        Me.uiSelectProcessedImageFileTypeGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectProcessedImageFileTypeGroupbox.HeaderText = "Processed Image File Type"
        Me.uiSelectProcessedImageFileTypeGroupbox.Location = New System.Drawing.Point(0, 0)
        Me.uiSelectProcessedImageFileTypeGroupbox.Name = "uiSelectProcessedImageFileTypeGroupbox"
        Me.uiSelectProcessedImageFileTypeGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessedImageFileTypeGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessedImageFileTypeGroupbox.Size = New System.Drawing.Size(269, 59)
        Me.uiSelectProcessedImageFileTypeGroupbox.TabIndex = 2
        Me.uiSelectProcessedImageFileTypeGroupbox.Text = "Processed Image File Type"
        '
        'uiProcessedImageFileTypeCombobox
        '
        Me.uiProcessedImageFileTypeCombobox.DefaultItemsCountInDropDown = 10
        Me.uiProcessedImageFileTypeCombobox.DropDownAnimationEasing = Telerik.WinControls.RadEasingType.[Default]
        Me.uiProcessedImageFileTypeCombobox.DropDownAnimationEnabled = True
        Me.uiProcessedImageFileTypeCombobox.DropDownAnimationFrames = 4
        Me.uiProcessedImageFileTypeCombobox.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uiProcessedImageFileTypeCombobox.Location = New System.Drawing.Point(13, 25)
        Me.uiProcessedImageFileTypeCombobox.Name = "uiProcessedImageFileTypeCombobox"
        Me.uiProcessedImageFileTypeCombobox.ShowImageInEditorArea = True
        Me.uiProcessedImageFileTypeCombobox.Size = New System.Drawing.Size(243, 20)
        Me.uiProcessedImageFileTypeCombobox.TabIndex = 0
        '
        'uiResizingInterpolationMethodGroupbox
        '
        Me.uiResizingInterpolationMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiResizingInterpolationMethodGroupbox.Controls.Add(Me.uiInterpolationMethodCombobox)
        Me.uiResizingInterpolationMethodGroupbox.FooterImageIndex = -1
        Me.uiResizingInterpolationMethodGroupbox.FooterImageKey = ""
        Me.uiResizingInterpolationMethodGroupbox.HeaderImageIndex = -1
        Me.uiResizingInterpolationMethodGroupbox.HeaderImageKey = ""
        Me.uiResizingInterpolationMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiResizingInterpolationMethodGroupbox.HeaderText = "Interpolation Method"
        Me.uiResizingInterpolationMethodGroupbox.Location = New System.Drawing.Point(0, 65)
        Me.uiResizingInterpolationMethodGroupbox.Name = "uiResizingInterpolationMethodGroupbox"
        Me.uiResizingInterpolationMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingInterpolationMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingInterpolationMethodGroupbox.Size = New System.Drawing.Size(244, 59)
        Me.uiResizingInterpolationMethodGroupbox.TabIndex = 3
        Me.uiResizingInterpolationMethodGroupbox.Text = "Interpolation Method"
        '
        'uiInterpolationMethodCombobox
        '
        Me.uiInterpolationMethodCombobox.DropDownAnimationEasing = Telerik.WinControls.RadEasingType.[Default]
        Me.uiInterpolationMethodCombobox.DropDownAnimationEnabled = True
        Me.uiInterpolationMethodCombobox.DropDownAnimationFrames = 4
        Me.uiInterpolationMethodCombobox.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem1.Text = "Bicubic"
        RadListDataItem1.TextWrap = True
        RadListDataItem2.Text = "Bicubic (High Quality)"
        RadListDataItem2.TextWrap = True
        RadListDataItem3.Text = "Bilinear"
        RadListDataItem3.TextWrap = True
        RadListDataItem4.Text = "Bilinear (High Quality)"
        RadListDataItem4.TextWrap = True
        RadListDataItem5.Text = "High Quality"
        RadListDataItem5.TextWrap = True
        RadListDataItem6.Text = "Low Quality"
        RadListDataItem6.TextWrap = True
        RadListDataItem7.Text = "Nearest-Neighbor"
        RadListDataItem7.TextWrap = True
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem1)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem2)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem3)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem4)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem5)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem6)
        Me.uiInterpolationMethodCombobox.Items.Add(RadListDataItem7)
        Me.uiInterpolationMethodCombobox.Location = New System.Drawing.Point(13, 25)
        Me.uiInterpolationMethodCombobox.Name = "uiInterpolationMethodCombobox"
        Me.uiInterpolationMethodCombobox.ShowImageInEditorArea = True
        Me.uiInterpolationMethodCombobox.Size = New System.Drawing.Size(218, 20)
        Me.uiInterpolationMethodCombobox.TabIndex = 0
        '
        'uiGroupTwoRadPanel
        '
        Me.uiGroupTwoRadPanel.Controls.Add(Me.uiSelectJpegQualityGroupbox)
        Me.uiGroupTwoRadPanel.Controls.Add(Me.uiSelectTiffCompressionLevelGroupbox)
        Me.uiGroupTwoRadPanel.Location = New System.Drawing.Point(285, 143)
        Me.uiGroupTwoRadPanel.Name = "uiGroupTwoRadPanel"
        Me.uiGroupTwoRadPanel.Size = New System.Drawing.Size(204, 135)
        Me.uiGroupTwoRadPanel.TabIndex = 9
        '
        'uiSelectJpegQualityGroupbox
        '
        Me.uiSelectJpegQualityGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectJpegQualityGroupbox.Controls.Add(Me.uiJpegQualityPercentageRadLabel)
        Me.uiSelectJpegQualityGroupbox.Controls.Add(Me.uiJpegQualityRadSpinEditor)
        Me.uiSelectJpegQualityGroupbox.FooterImageIndex = -1
        Me.uiSelectJpegQualityGroupbox.FooterImageKey = ""
        Me.uiSelectJpegQualityGroupbox.HeaderImageIndex = -1
        Me.uiSelectJpegQualityGroupbox.HeaderImageKey = ""
        Me.uiSelectJpegQualityGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectJpegQualityGroupbox.HeaderText = "JPEG Quality"
        Me.uiSelectJpegQualityGroupbox.Location = New System.Drawing.Point(0, 0)
        Me.uiSelectJpegQualityGroupbox.Name = "uiSelectJpegQualityGroupbox"
        Me.uiSelectJpegQualityGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectJpegQualityGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectJpegQualityGroupbox.Size = New System.Drawing.Size(162, 59)
        Me.uiSelectJpegQualityGroupbox.TabIndex = 5
        Me.uiSelectJpegQualityGroupbox.Text = "JPEG Quality"
        '
        'uiJpegQualityPercentageRadLabel
        '
        Me.uiJpegQualityPercentageRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiJpegQualityPercentageRadLabel.Location = New System.Drawing.Point(119, 27)
        Me.uiJpegQualityPercentageRadLabel.Name = "uiJpegQualityPercentageRadLabel"
        Me.uiJpegQualityPercentageRadLabel.Size = New System.Drawing.Size(15, 18)
        Me.uiJpegQualityPercentageRadLabel.TabIndex = 1
        Me.uiJpegQualityPercentageRadLabel.Text = "%"
        '
        'uiJpegQualityRadSpinEditor
        '
        Me.uiJpegQualityRadSpinEditor.Location = New System.Drawing.Point(13, 25)
        Me.uiJpegQualityRadSpinEditor.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.uiJpegQualityRadSpinEditor.Name = "uiJpegQualityRadSpinEditor"
        Me.uiJpegQualityRadSpinEditor.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uiJpegQualityRadSpinEditor.ShowBorder = True
        Me.uiJpegQualityRadSpinEditor.Size = New System.Drawing.Size(100, 20)
        Me.uiJpegQualityRadSpinEditor.TabIndex = 0
        Me.uiJpegQualityRadSpinEditor.TabStop = False
        Me.uiJpegQualityRadSpinEditor.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.uiJpegQualityRadSpinEditor.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'uiSelectTiffCompressionLevelGroupbox
        '
        Me.uiSelectTiffCompressionLevelGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectTiffCompressionLevelGroupbox.Controls.Add(Me.uiTiffCompressionLevelCombobox)
        Me.uiSelectTiffCompressionLevelGroupbox.FooterImageIndex = -1
        Me.uiSelectTiffCompressionLevelGroupbox.FooterImageKey = ""
        Me.uiSelectTiffCompressionLevelGroupbox.HeaderImageIndex = -1
        Me.uiSelectTiffCompressionLevelGroupbox.HeaderImageKey = ""
        Me.uiSelectTiffCompressionLevelGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectTiffCompressionLevelGroupbox.HeaderText = "TIFF Compression Level"
        Me.uiSelectTiffCompressionLevelGroupbox.Location = New System.Drawing.Point(0, 64)
        Me.uiSelectTiffCompressionLevelGroupbox.Name = "uiSelectTiffCompressionLevelGroupbox"
        Me.uiSelectTiffCompressionLevelGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectTiffCompressionLevelGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectTiffCompressionLevelGroupbox.Size = New System.Drawing.Size(195, 59)
        Me.uiSelectTiffCompressionLevelGroupbox.TabIndex = 4
        Me.uiSelectTiffCompressionLevelGroupbox.Text = "TIFF Compression Level"
        '
        'uiTiffCompressionLevelCombobox
        '
        Me.uiTiffCompressionLevelCombobox.DropDownAnimationEasing = Telerik.WinControls.RadEasingType.[Default]
        Me.uiTiffCompressionLevelCombobox.DropDownAnimationEnabled = True
        Me.uiTiffCompressionLevelCombobox.DropDownAnimationFrames = 4
        Me.uiTiffCompressionLevelCombobox.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem8.Text = "LZW Compression"
        RadListDataItem8.TextWrap = True
        RadListDataItem9.Text = "No Compression"
        RadListDataItem9.TextWrap = True
        Me.uiTiffCompressionLevelCombobox.Items.Add(RadListDataItem8)
        Me.uiTiffCompressionLevelCombobox.Items.Add(RadListDataItem9)
        Me.uiTiffCompressionLevelCombobox.Location = New System.Drawing.Point(13, 25)
        Me.uiTiffCompressionLevelCombobox.Name = "uiTiffCompressionLevelCombobox"
        Me.uiTiffCompressionLevelCombobox.ShowImageInEditorArea = True
        Me.uiTiffCompressionLevelCombobox.Size = New System.Drawing.Size(168, 20)
        Me.uiTiffCompressionLevelCombobox.TabIndex = 0
        '
        'uiSelectImageFileRenamingMethod
        '
        Me.uiSelectImageFileRenamingMethod.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingSuffixTextbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingAddSuffixCheckbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingPrefixTextbox)
        Me.uiSelectImageFileRenamingMethod.Controls.Add(Me.uiRenamingAddPrefixCheckbox)
        Me.uiSelectImageFileRenamingMethod.FooterImageIndex = -1
        Me.uiSelectImageFileRenamingMethod.FooterImageKey = ""
        Me.uiSelectImageFileRenamingMethod.HeaderImageIndex = -1
        Me.uiSelectImageFileRenamingMethod.HeaderImageKey = ""
        Me.uiSelectImageFileRenamingMethod.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectImageFileRenamingMethod.HeaderText = "Image File Renaming"
        Me.uiSelectImageFileRenamingMethod.Location = New System.Drawing.Point(495, 143)
        Me.uiSelectImageFileRenamingMethod.Name = "uiSelectImageFileRenamingMethod"
        Me.uiSelectImageFileRenamingMethod.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectImageFileRenamingMethod.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectImageFileRenamingMethod.Size = New System.Drawing.Size(163, 129)
        Me.uiSelectImageFileRenamingMethod.TabIndex = 6
        Me.uiSelectImageFileRenamingMethod.Text = "Image File Renaming"
        '
        'uiRenamingSuffixTextbox
        '
        Me.uiRenamingSuffixTextbox.Enabled = False
        Me.uiRenamingSuffixTextbox.Location = New System.Drawing.Point(15, 97)
        Me.uiRenamingSuffixTextbox.Name = "uiRenamingSuffixTextbox"
        Me.uiRenamingSuffixTextbox.Size = New System.Drawing.Size(127, 20)
        Me.uiRenamingSuffixTextbox.TabIndex = 3
        Me.uiRenamingSuffixTextbox.TabStop = False
        '
        'uiRenamingAddSuffixCheckbox
        '
        Me.uiRenamingAddSuffixCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiRenamingAddSuffixCheckbox.Location = New System.Drawing.Point(15, 76)
        Me.uiRenamingAddSuffixCheckbox.Name = "uiRenamingAddSuffixCheckbox"
        Me.uiRenamingAddSuffixCheckbox.Size = New System.Drawing.Size(71, 18)
        Me.uiRenamingAddSuffixCheckbox.TabIndex = 2
        Me.uiRenamingAddSuffixCheckbox.Text = "Add Suffix"
        '
        'uiRenamingPrefixTextbox
        '
        Me.uiRenamingPrefixTextbox.Enabled = False
        Me.uiRenamingPrefixTextbox.Location = New System.Drawing.Point(14, 50)
        Me.uiRenamingPrefixTextbox.Name = "uiRenamingPrefixTextbox"
        Me.uiRenamingPrefixTextbox.Size = New System.Drawing.Size(128, 20)
        Me.uiRenamingPrefixTextbox.TabIndex = 1
        Me.uiRenamingPrefixTextbox.TabStop = False
        '
        'uiRenamingAddPrefixCheckbox
        '
        Me.uiRenamingAddPrefixCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiRenamingAddPrefixCheckbox.Location = New System.Drawing.Point(14, 29)
        Me.uiRenamingAddPrefixCheckbox.Name = "uiRenamingAddPrefixCheckbox"
        Me.uiRenamingAddPrefixCheckbox.Size = New System.Drawing.Size(72, 18)
        Me.uiRenamingAddPrefixCheckbox.TabIndex = 0
        Me.uiRenamingAddPrefixCheckbox.Text = "Add Prefix"
        '
        'uiMiscellaneousOptionsGroupbox
        '
        Me.uiMiscellaneousOptionsGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiSaveRecreateFolderStructureCheckBox)
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiSaveFileReplaceWarningCheckBox)
        Me.uiMiscellaneousOptionsGroupbox.Controls.Add(Me.uiRetainMetaInformationCheckbox)
        Me.uiMiscellaneousOptionsGroupbox.FooterImageIndex = -1
        Me.uiMiscellaneousOptionsGroupbox.FooterImageKey = ""
        Me.uiMiscellaneousOptionsGroupbox.HeaderImageIndex = -1
        Me.uiMiscellaneousOptionsGroupbox.HeaderImageKey = ""
        Me.uiMiscellaneousOptionsGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiMiscellaneousOptionsGroupbox.HeaderText = "Miscellaneous Settings"
        Me.uiMiscellaneousOptionsGroupbox.Location = New System.Drawing.Point(3, 284)
        Me.uiMiscellaneousOptionsGroupbox.Name = "uiMiscellaneousOptionsGroupbox"
        Me.uiMiscellaneousOptionsGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiMiscellaneousOptionsGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiMiscellaneousOptionsGroupbox.Size = New System.Drawing.Size(217, 106)
        Me.uiMiscellaneousOptionsGroupbox.TabIndex = 7
        Me.uiMiscellaneousOptionsGroupbox.Text = "Miscellaneous Settings"
        '
        'uiSaveRecreateFolderStructureCheckBox
        '
        Me.uiSaveRecreateFolderStructureCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uiSaveRecreateFolderStructureCheckBox.Location = New System.Drawing.Point(14, 77)
        Me.uiSaveRecreateFolderStructureCheckBox.Name = "uiSaveRecreateFolderStructureCheckBox"
        Me.uiSaveRecreateFolderStructureCheckBox.Size = New System.Drawing.Size(189, 18)
        Me.uiSaveRecreateFolderStructureCheckBox.TabIndex = 2
        Me.uiSaveRecreateFolderStructureCheckBox.Text = "Recreate Original Folder Structure"
        '
        'uiSaveFileReplaceWarningCheckBox
        '
        Me.uiSaveFileReplaceWarningCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uiSaveFileReplaceWarningCheckBox.Location = New System.Drawing.Point(14, 53)
        Me.uiSaveFileReplaceWarningCheckBox.Name = "uiSaveFileReplaceWarningCheckBox"
        Me.uiSaveFileReplaceWarningCheckBox.Size = New System.Drawing.Size(125, 18)
        Me.uiSaveFileReplaceWarningCheckBox.TabIndex = 1
        Me.uiSaveFileReplaceWarningCheckBox.Text = "File Replace Warning"
        Me.uiSaveFileReplaceWarningCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiRetainMetaInformationCheckbox
        '
        Me.uiRetainMetaInformationCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiRetainMetaInformationCheckbox.Location = New System.Drawing.Point(14, 29)
        Me.uiRetainMetaInformationCheckbox.Name = "uiRetainMetaInformationCheckbox"
        Me.uiRetainMetaInformationCheckbox.Size = New System.Drawing.Size(166, 18)
        Me.uiRetainMetaInformationCheckbox.TabIndex = 0
        Me.uiRetainMetaInformationCheckbox.Text = "Retain EXIF Meta Information"
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(805, 399)
        Me.uiBackRadPanel.TabIndex = 1
        '
        'SaveOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "SaveOptionsControl"
        Me.Size = New System.Drawing.Size(805, 399)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiSelectProcessedImageOutputFolderGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectProcessedImageOutputFolderGroupbox.ResumeLayout(False)
        Me.uiSelectProcessedImageOutputFolderGroupbox.PerformLayout()
        CType(Me.uiProcessedImageOutputSubFolderRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessedImageOutputSubFolderTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessedImageOutputFolderRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessedImageOutputFolderBrowseButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessedImageOutputFolderTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSelectResolutionGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectResolutionGroupbox.ResumeLayout(False)
        Me.uiSelectResolutionGroupbox.PerformLayout()
        CType(Me.uiResolutionDpiTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResolutionDpiLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResolutionManuallySetResolutionRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResolutionMaintainOriginalRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiGroupOneRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiGroupOneRadPanel.ResumeLayout(False)
        CType(Me.uiSelectProcessedImageFileTypeGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectProcessedImageFileTypeGroupbox.ResumeLayout(False)
        Me.uiSelectProcessedImageFileTypeGroupbox.PerformLayout()
        CType(Me.uiProcessedImageFileTypeCombobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingInterpolationMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiResizingInterpolationMethodGroupbox.ResumeLayout(False)
        Me.uiResizingInterpolationMethodGroupbox.PerformLayout()
        CType(Me.uiInterpolationMethodCombobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiGroupTwoRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiGroupTwoRadPanel.ResumeLayout(False)
        CType(Me.uiSelectJpegQualityGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectJpegQualityGroupbox.ResumeLayout(False)
        Me.uiSelectJpegQualityGroupbox.PerformLayout()
        CType(Me.uiJpegQualityPercentageRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiJpegQualityRadSpinEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSelectTiffCompressionLevelGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectTiffCompressionLevelGroupbox.ResumeLayout(False)
        Me.uiSelectTiffCompressionLevelGroupbox.PerformLayout()
        CType(Me.uiTiffCompressionLevelCombobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSelectImageFileRenamingMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectImageFileRenamingMethod.ResumeLayout(False)
        Me.uiSelectImageFileRenamingMethod.PerformLayout()
        CType(Me.uiRenamingSuffixTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRenamingAddSuffixCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRenamingPrefixTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRenamingAddPrefixCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMiscellaneousOptionsGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMiscellaneousOptionsGroupbox.ResumeLayout(False)
        Me.uiMiscellaneousOptionsGroupbox.PerformLayout()
        CType(Me.uiSaveRecreateFolderStructureCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSaveFileReplaceWarningCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRetainMetaInformationCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiSelectProcessedImageOutputFolderGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiProcessedImageOutputFolderBrowseButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiProcessedImageOutputFolderTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiProcessedImageOutputFolderRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiProcessedImageOutputSubFolderRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiProcessedImageOutputSubFolderTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiResolutionMaintainOriginalRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiSelectResolutionGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiResolutionManuallySetResolutionRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResolutionDpiTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiResolutionDpiLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSelectProcessedImageFileTypeGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiResizingInterpolationMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSelectTiffCompressionLevelGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSelectJpegQualityGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSelectImageFileRenamingMethod As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiRenamingPrefixTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiRenamingAddPrefixCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiRenamingSuffixTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiRenamingAddSuffixCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiMiscellaneousOptionsGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSaveRecreateFolderStructureCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiSaveFileReplaceWarningCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiRetainMetaInformationCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiProcessedImageFileTypeCombobox As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uiInterpolationMethodCombobox As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uiTiffCompressionLevelCombobox As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uiJpegQualityPercentageRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiJpegQualityRadSpinEditor As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiGroupOneRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiGroupTwoRadPanel As Telerik.WinControls.UI.RadPanel

End Class
