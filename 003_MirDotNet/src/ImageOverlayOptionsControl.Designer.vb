<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageOverlayOptionsControl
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
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiSelectOverlayImageFileGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiSelectOverlayImageFileBrowseButton = New Telerik.WinControls.UI.RadButton()
        Me.uiSelectOverlayImageFileTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiOverlayPositionMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionMethodXAndYRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionXAndYGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiOverlayPositionXAndYYCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiOverlayPositionXAndYYCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayPositionXAndYXCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiOverlayPositionXAndYXCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayPositionFixedOffsetGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiOverlayPositionFixedOffsetYOffsetLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiOverlayPositionFixedOffsetXOffsetLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayTransparencyGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton = New Telerik.WinControls.UI.RadButton()
        Me.uiOverlayTransparencyAreasMatchingColorLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayTransparencyAlphaChannelRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiOverlayMiscellaneousSettingGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiOverlayReverseOverlayCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiOverlayOverallTransparencyRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayOverallTransparencyPercentageRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiSelectOverlayImageFileGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectOverlayImageFileGroupbox.SuspendLayout()
        CType(Me.uiSelectOverlayImageFileBrowseButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSelectOverlayImageFileTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOverlayPositionMethodGroupbox.SuspendLayout()
        CType(Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionMethodXAndYRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionXAndYGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOverlayPositionXAndYGroupbox.SuspendLayout()
        CType(Me.uiOverlayPositionXAndYYCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionXAndYYCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionXAndYXCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionXAndYXCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOverlayPositionFixedOffsetGroupbox.SuspendLayout()
        CType(Me.uiOverlayPositionFixedOffsetBottomRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetTopRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetTopLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetYOffsetTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetYOffsetLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetXOffsetTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayPositionFixedOffsetXOffsetLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayTransparencyGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOverlayTransparencyGroupbox.SuspendLayout()
        CType(Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayTransparencyAreasMatchingColorLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayTransparencyAreasMatchingColorRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayTransparencyAlphaChannelRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayMiscellaneousSettingGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOverlayMiscellaneousSettingGroupbox.SuspendLayout()
        CType(Me.uiOverlayReverseOverlayCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayOverallTransparencyRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayOverallTransparencyPercentageRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOverlayOverallTransparencyPercentageRadSpinEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(791, 352)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectOverlayImageFileGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionXAndYGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayPositionFixedOffsetGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayTransparencyGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiOverlayMiscellaneousSettingGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(791, 352)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectOverlayImageFileGroupbox
        '
        Me.uiSelectOverlayImageFileGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectOverlayImageFileGroupbox.Controls.Add(Me.uiSelectOverlayImageFileBrowseButton)
        Me.uiSelectOverlayImageFileGroupbox.Controls.Add(Me.uiSelectOverlayImageFileTextbox)
        Me.uiSelectOverlayImageFileGroupbox.FooterImageIndex = -1
        Me.uiSelectOverlayImageFileGroupbox.FooterImageKey = ""
        Me.uiSelectOverlayImageFileGroupbox.HeaderImageIndex = -1
        Me.uiSelectOverlayImageFileGroupbox.HeaderImageKey = ""
        Me.uiSelectOverlayImageFileGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectOverlayImageFileGroupbox.HeaderText = "Image Overlay File"
        Me.uiSelectOverlayImageFileGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectOverlayImageFileGroupbox.Name = "uiSelectOverlayImageFileGroupbox"
        Me.uiSelectOverlayImageFileGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectOverlayImageFileGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectOverlayImageFileGroupbox.Size = New System.Drawing.Size(429, 64)
        Me.uiSelectOverlayImageFileGroupbox.TabIndex = 0
        Me.uiSelectOverlayImageFileGroupbox.Text = "Image Overlay File"
        '
        'uiSelectOverlayImageFileBrowseButton
        '
        Me.uiSelectOverlayImageFileBrowseButton.AutoSize = True
        Me.uiSelectOverlayImageFileBrowseButton.Location = New System.Drawing.Point(326, 27)
        Me.uiSelectOverlayImageFileBrowseButton.MinimumSize = New System.Drawing.Size(93, 24)
        Me.uiSelectOverlayImageFileBrowseButton.Name = "uiSelectOverlayImageFileBrowseButton"
        Me.uiSelectOverlayImageFileBrowseButton.RootElement.MinSize = New System.Drawing.Size(93, 24)
        Me.uiSelectOverlayImageFileBrowseButton.Size = New System.Drawing.Size(93, 24)
        Me.uiSelectOverlayImageFileBrowseButton.TabIndex = 1
        Me.uiSelectOverlayImageFileBrowseButton.Text = "Browse"
        '
        'uiSelectOverlayImageFileTextbox
        '
        Me.uiSelectOverlayImageFileTextbox.Location = New System.Drawing.Point(13, 30)
        Me.uiSelectOverlayImageFileTextbox.Name = "uiSelectOverlayImageFileTextbox"
        Me.uiSelectOverlayImageFileTextbox.ReadOnly = True
        Me.uiSelectOverlayImageFileTextbox.Size = New System.Drawing.Size(287, 20)
        Me.uiSelectOverlayImageFileTextbox.TabIndex = 0
        Me.uiSelectOverlayImageFileTextbox.TabStop = False
        '
        'uiOverlayPositionMethodGroupbox
        '
        Me.uiOverlayPositionMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiOverlayPositionMethodGroupbox.Controls.Add(Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton)
        Me.uiOverlayPositionMethodGroupbox.Controls.Add(Me.uiOverlayPositionMethodXAndYRadiobutton)
        Me.uiOverlayPositionMethodGroupbox.FooterImageIndex = -1
        Me.uiOverlayPositionMethodGroupbox.FooterImageKey = ""
        Me.uiOverlayPositionMethodGroupbox.HeaderImageIndex = -1
        Me.uiOverlayPositionMethodGroupbox.HeaderImageKey = ""
        Me.uiOverlayPositionMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiOverlayPositionMethodGroupbox.HeaderText = "Overlay Position Method"
        Me.uiOverlayPositionMethodGroupbox.Location = New System.Drawing.Point(438, 3)
        Me.uiOverlayPositionMethodGroupbox.Name = "uiOverlayPositionMethodGroupbox"
        Me.uiOverlayPositionMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionMethodGroupbox.Size = New System.Drawing.Size(169, 89)
        Me.uiOverlayPositionMethodGroupbox.TabIndex = 1
        Me.uiOverlayPositionMethodGroupbox.Text = "Overlay Position Method"
        '
        'uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton
        '
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.AutoSize = True
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Name = "uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton"
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Size = New System.Drawing.Size(118, 18)
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.TabIndex = 1
        Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton.Text = "Position with Offset"
        '
        'uiOverlayPositionMethodXAndYRadiobutton
        '
        Me.uiOverlayPositionMethodXAndYRadiobutton.AutoSize = True
        Me.uiOverlayPositionMethodXAndYRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionMethodXAndYRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiOverlayPositionMethodXAndYRadiobutton.Name = "uiOverlayPositionMethodXAndYRadiobutton"
        Me.uiOverlayPositionMethodXAndYRadiobutton.Size = New System.Drawing.Size(122, 18)
        Me.uiOverlayPositionMethodXAndYRadiobutton.TabIndex = 0
        Me.uiOverlayPositionMethodXAndYRadiobutton.TabStop = True
        Me.uiOverlayPositionMethodXAndYRadiobutton.Text = "X and Y Coordinates"
        Me.uiOverlayPositionMethodXAndYRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiOverlayPositionXAndYGroupbox
        '
        Me.uiOverlayPositionXAndYGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYYCoordinateTextbox)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYYCoordinateLabel)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYXCoordinateTextbox)
        Me.uiOverlayPositionXAndYGroupbox.Controls.Add(Me.uiOverlayPositionXAndYXCoordinateLabel)
        Me.uiOverlayPositionXAndYGroupbox.FooterImageIndex = -1
        Me.uiOverlayPositionXAndYGroupbox.FooterImageKey = ""
        Me.uiOverlayPositionXAndYGroupbox.HeaderImageIndex = -1
        Me.uiOverlayPositionXAndYGroupbox.HeaderImageKey = ""
        Me.uiOverlayPositionXAndYGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiOverlayPositionXAndYGroupbox.HeaderText = "Overlay Position"
        Me.uiOverlayPositionXAndYGroupbox.Location = New System.Drawing.Point(613, 3)
        Me.uiOverlayPositionXAndYGroupbox.Name = "uiOverlayPositionXAndYGroupbox"
        Me.uiOverlayPositionXAndYGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionXAndYGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionXAndYGroupbox.Size = New System.Drawing.Size(145, 132)
        Me.uiOverlayPositionXAndYGroupbox.TabIndex = 2
        Me.uiOverlayPositionXAndYGroupbox.Text = "Overlay Position"
        '
        'uiOverlayPositionXAndYYCoordinateTextbox
        '
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Location = New System.Drawing.Point(13, 97)
        Me.uiOverlayPositionXAndYYCoordinateTextbox.MaxLength = 4
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Name = "uiOverlayPositionXAndYYCoordinateTextbox"
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiOverlayPositionXAndYYCoordinateTextbox.TabIndex = 3
        Me.uiOverlayPositionXAndYYCoordinateTextbox.TabStop = False
        Me.uiOverlayPositionXAndYYCoordinateTextbox.Text = "0"
        Me.uiOverlayPositionXAndYYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionXAndYYCoordinateLabel
        '
        Me.uiOverlayPositionXAndYYCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionXAndYYCoordinateLabel.Location = New System.Drawing.Point(13, 73)
        Me.uiOverlayPositionXAndYYCoordinateLabel.Name = "uiOverlayPositionXAndYYCoordinateLabel"
        Me.uiOverlayPositionXAndYYCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiOverlayPositionXAndYYCoordinateLabel.TabIndex = 2
        Me.uiOverlayPositionXAndYYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiOverlayPositionXAndYXCoordinateTextbox
        '
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Location = New System.Drawing.Point(13, 47)
        Me.uiOverlayPositionXAndYXCoordinateTextbox.MaxLength = 4
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Name = "uiOverlayPositionXAndYXCoordinateTextbox"
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiOverlayPositionXAndYXCoordinateTextbox.TabIndex = 1
        Me.uiOverlayPositionXAndYXCoordinateTextbox.TabStop = False
        Me.uiOverlayPositionXAndYXCoordinateTextbox.Text = "0"
        Me.uiOverlayPositionXAndYXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionXAndYXCoordinateLabel
        '
        Me.uiOverlayPositionXAndYXCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionXAndYXCoordinateLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiOverlayPositionXAndYXCoordinateLabel.Name = "uiOverlayPositionXAndYXCoordinateLabel"
        Me.uiOverlayPositionXAndYXCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiOverlayPositionXAndYXCoordinateLabel.TabIndex = 0
        Me.uiOverlayPositionXAndYXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiOverlayPositionFixedOffsetGroupbox
        '
        Me.uiOverlayPositionFixedOffsetGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopRightRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetTopLeftRadioButton)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetYOffsetTextbox)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetYOffsetLabel)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetXOffsetTextbox)
        Me.uiOverlayPositionFixedOffsetGroupbox.Controls.Add(Me.uiOverlayPositionFixedOffsetXOffsetLabel)
        Me.uiOverlayPositionFixedOffsetGroupbox.FooterImageIndex = -1
        Me.uiOverlayPositionFixedOffsetGroupbox.FooterImageKey = ""
        Me.uiOverlayPositionFixedOffsetGroupbox.HeaderImageIndex = -1
        Me.uiOverlayPositionFixedOffsetGroupbox.HeaderImageKey = ""
        Me.uiOverlayPositionFixedOffsetGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiOverlayPositionFixedOffsetGroupbox.HeaderText = "Overlay Position"
        Me.uiOverlayPositionFixedOffsetGroupbox.Location = New System.Drawing.Point(3, 141)
        Me.uiOverlayPositionFixedOffsetGroupbox.Name = "uiOverlayPositionFixedOffsetGroupbox"
        Me.uiOverlayPositionFixedOffsetGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionFixedOffsetGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayPositionFixedOffsetGroupbox.Size = New System.Drawing.Size(225, 132)
        Me.uiOverlayPositionFixedOffsetGroupbox.TabIndex = 3
        Me.uiOverlayPositionFixedOffsetGroupbox.Text = "Overlay Position"
        '
        'uiOverlayPositionFixedOffsetBottomRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Location = New System.Drawing.Point(59, 75)
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Name = "uiOverlayPositionFixedOffsetBottomRightRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetBottomRightRadioButton.TabIndex = 8
        '
        'uiOverlayPositionFixedOffsetBottomMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Location = New System.Drawing.Point(38, 75)
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetBottomMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton.TabIndex = 7
        '
        'uiOverlayPositionFixedOffsetBottomLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Location = New System.Drawing.Point(17, 75)
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Name = "uiOverlayPositionFixedOffsetBottomLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton.TabIndex = 6
        '
        'uiOverlayPositionFixedOffsetMiddleRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Location = New System.Drawing.Point(59, 54)
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleRightRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton.TabIndex = 5
        '
        'uiOverlayPositionFixedOffsetMiddleMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Location = New System.Drawing.Point(38, 54)
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton.TabIndex = 4
        '
        'uiOverlayPositionFixedOffsetMiddleLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Location = New System.Drawing.Point(17, 54)
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Name = "uiOverlayPositionFixedOffsetMiddleLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton.TabIndex = 3
        '
        'uiOverlayPositionFixedOffsetTopRightRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Location = New System.Drawing.Point(59, 33)
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Name = "uiOverlayPositionFixedOffsetTopRightRadioButton"
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetTopRightRadioButton.TabIndex = 2
        '
        'uiOverlayPositionFixedOffsetTopMiddleRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Location = New System.Drawing.Point(38, 33)
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Name = "uiOverlayPositionFixedOffsetTopMiddleRadioButton"
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton.TabIndex = 1
        '
        'uiOverlayPositionFixedOffsetTopLeftRadioButton
        '
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.AutoSize = True
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Location = New System.Drawing.Point(17, 33)
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Name = "uiOverlayPositionFixedOffsetTopLeftRadioButton"
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.TabIndex = 0
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.TabStop = True
        Me.uiOverlayPositionFixedOffsetTopLeftRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiOverlayPositionFixedOffsetYOffsetTextbox
        '
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Location = New System.Drawing.Point(100, 97)
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.MaxLength = 4
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Name = "uiOverlayPositionFixedOffsetYOffsetTextbox"
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.TabIndex = 12
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.TabStop = False
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.Text = "0"
        Me.uiOverlayPositionFixedOffsetYOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionFixedOffsetYOffsetLabel
        '
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Location = New System.Drawing.Point(100, 73)
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Name = "uiOverlayPositionFixedOffsetYOffsetLabel"
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.TabIndex = 11
        Me.uiOverlayPositionFixedOffsetYOffsetLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiOverlayPositionFixedOffsetXOffsetTextbox
        '
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Location = New System.Drawing.Point(100, 47)
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.MaxLength = 4
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Name = "uiOverlayPositionFixedOffsetXOffsetTextbox"
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.TabIndex = 10
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.TabStop = False
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.Text = "0"
        Me.uiOverlayPositionFixedOffsetXOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiOverlayPositionFixedOffsetXOffsetLabel
        '
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Location = New System.Drawing.Point(100, 23)
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Name = "uiOverlayPositionFixedOffsetXOffsetLabel"
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.TabIndex = 9
        Me.uiOverlayPositionFixedOffsetXOffsetLabel.Text = "X Coordinate (Pixels)"
        '
        'uiOverlayTransparencyGroupbox
        '
        Me.uiOverlayTransparencyGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorLabel)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAreasMatchingColorRadiobutton)
        Me.uiOverlayTransparencyGroupbox.Controls.Add(Me.uiOverlayTransparencyAlphaChannelRadiobutton)
        Me.uiOverlayTransparencyGroupbox.FooterImageIndex = -1
        Me.uiOverlayTransparencyGroupbox.FooterImageKey = ""
        Me.uiOverlayTransparencyGroupbox.HeaderImageIndex = -1
        Me.uiOverlayTransparencyGroupbox.HeaderImageKey = ""
        Me.uiOverlayTransparencyGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiOverlayTransparencyGroupbox.HeaderText = "Overlay Transparency"
        Me.uiOverlayTransparencyGroupbox.Location = New System.Drawing.Point(234, 141)
        Me.uiOverlayTransparencyGroupbox.Name = "uiOverlayTransparencyGroupbox"
        Me.uiOverlayTransparencyGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayTransparencyGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayTransparencyGroupbox.Size = New System.Drawing.Size(204, 196)
        Me.uiOverlayTransparencyGroupbox.TabIndex = 4
        Me.uiOverlayTransparencyGroupbox.Text = "Overlay Transparency"
        '
        'uiOverlayTransparencyAreasMatchingColorChooseColorButton
        '
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Enabled = False
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Location = New System.Drawing.Point(13, 138)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.MinimumSize = New System.Drawing.Size(178, 24)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Name = "uiOverlayTransparencyAreasMatchingColorChooseColorButton"
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.RootElement.MinSize = New System.Drawing.Size(178, 24)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Size = New System.Drawing.Size(178, 51)
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.TabIndex = 3
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.Text = "Choose Colour"
        Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton.TextWrap = True
        '
        'uiOverlayTransparencyAreasMatchingColorLabel
        '
        Me.uiOverlayTransparencyAreasMatchingColorLabel.AutoSize = False
        Me.uiOverlayTransparencyAreasMatchingColorLabel.BorderVisible = True
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Location = New System.Drawing.Point(13, 85)
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Name = "uiOverlayTransparencyAreasMatchingColorLabel"
        Me.uiOverlayTransparencyAreasMatchingColorLabel.Size = New System.Drawing.Size(178, 47)
        Me.uiOverlayTransparencyAreasMatchingColorLabel.TabIndex = 2
        '
        'uiOverlayTransparencyAreasMatchingColorRadiobutton
        '
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.AutoSize = True
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Name = "uiOverlayTransparencyAreasMatchingColorRadiobutton"
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Size = New System.Drawing.Size(135, 18)
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.TabIndex = 1
        Me.uiOverlayTransparencyAreasMatchingColorRadiobutton.Text = "Areas Matching Colour"
        '
        'uiOverlayTransparencyAlphaChannelRadiobutton
        '
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.AutoSize = True
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Name = "uiOverlayTransparencyAlphaChannelRadiobutton"
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Size = New System.Drawing.Size(162, 18)
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.TabIndex = 0
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.TabStop = True
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.Text = "Existing Image Transparency"
        Me.uiOverlayTransparencyAlphaChannelRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiOverlayMiscellaneousSettingGroupbox
        '
        Me.uiOverlayMiscellaneousSettingGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiOverlayMiscellaneousSettingGroupbox.Controls.Add(Me.uiOverlayReverseOverlayCheckbox)
        Me.uiOverlayMiscellaneousSettingGroupbox.Controls.Add(Me.uiOverlayOverallTransparencyRadLabel)
        Me.uiOverlayMiscellaneousSettingGroupbox.Controls.Add(Me.uiOverlayOverallTransparencyPercentageRadLabel)
        Me.uiOverlayMiscellaneousSettingGroupbox.Controls.Add(Me.uiOverlayOverallTransparencyPercentageRadSpinEditor)
        Me.uiOverlayMiscellaneousSettingGroupbox.FooterImageIndex = -1
        Me.uiOverlayMiscellaneousSettingGroupbox.FooterImageKey = ""
        Me.uiOverlayMiscellaneousSettingGroupbox.HeaderImageIndex = -1
        Me.uiOverlayMiscellaneousSettingGroupbox.HeaderImageKey = ""
        Me.uiOverlayMiscellaneousSettingGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiOverlayMiscellaneousSettingGroupbox.HeaderText = "Miscellaneous Settings"
        Me.uiOverlayMiscellaneousSettingGroupbox.Location = New System.Drawing.Point(444, 141)
        Me.uiOverlayMiscellaneousSettingGroupbox.Name = "uiOverlayMiscellaneousSettingGroupbox"
        Me.uiOverlayMiscellaneousSettingGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayMiscellaneousSettingGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiOverlayMiscellaneousSettingGroupbox.Size = New System.Drawing.Size(181, 109)
        Me.uiOverlayMiscellaneousSettingGroupbox.TabIndex = 6
        Me.uiOverlayMiscellaneousSettingGroupbox.Text = "Miscellaneous Settings"
        '
        'uiOverlayReverseOverlayCheckbox
        '
        Me.uiOverlayReverseOverlayCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayReverseOverlayCheckbox.Location = New System.Drawing.Point(13, 78)
        Me.uiOverlayReverseOverlayCheckbox.Name = "uiOverlayReverseOverlayCheckbox"
        Me.uiOverlayReverseOverlayCheckbox.Size = New System.Drawing.Size(100, 18)
        Me.uiOverlayReverseOverlayCheckbox.TabIndex = 3
        Me.uiOverlayReverseOverlayCheckbox.Text = "Reverse Overlay"
        '
        'uiOverlayOverallTransparencyRadLabel
        '
        Me.uiOverlayOverallTransparencyRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayOverallTransparencyRadLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiOverlayOverallTransparencyRadLabel.Name = "uiOverlayOverallTransparencyRadLabel"
        Me.uiOverlayOverallTransparencyRadLabel.Size = New System.Drawing.Size(152, 18)
        Me.uiOverlayOverallTransparencyRadLabel.TabIndex = 2
        Me.uiOverlayOverallTransparencyRadLabel.Text = "Overlay Overall Transparency"
        '
        'uiOverlayOverallTransparencyPercentageRadLabel
        '
        Me.uiOverlayOverallTransparencyPercentageRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiOverlayOverallTransparencyPercentageRadLabel.Location = New System.Drawing.Point(119, 49)
        Me.uiOverlayOverallTransparencyPercentageRadLabel.Name = "uiOverlayOverallTransparencyPercentageRadLabel"
        Me.uiOverlayOverallTransparencyPercentageRadLabel.Size = New System.Drawing.Size(15, 18)
        Me.uiOverlayOverallTransparencyPercentageRadLabel.TabIndex = 1
        Me.uiOverlayOverallTransparencyPercentageRadLabel.Text = "%"
        '
        'uiOverlayOverallTransparencyPercentageRadSpinEditor
        '
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Location = New System.Drawing.Point(13, 47)
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Name = "uiOverlayOverallTransparencyPercentageRadSpinEditor"
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.ShowBorder = True
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.Size = New System.Drawing.Size(100, 20)
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.TabIndex = 0
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.TabStop = False
        Me.uiOverlayOverallTransparencyPercentageRadSpinEditor.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'ImageOverlayOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "ImageOverlayOptionsControl"
        Me.Size = New System.Drawing.Size(791, 352)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiSelectOverlayImageFileGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectOverlayImageFileGroupbox.ResumeLayout(False)
        Me.uiSelectOverlayImageFileGroupbox.PerformLayout()
        CType(Me.uiSelectOverlayImageFileBrowseButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSelectOverlayImageFileTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOverlayPositionMethodGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionMethodGroupbox.PerformLayout()
        CType(Me.uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionMethodXAndYRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionXAndYGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOverlayPositionXAndYGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionXAndYGroupbox.PerformLayout()
        CType(Me.uiOverlayPositionXAndYYCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionXAndYYCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionXAndYXCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionXAndYXCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOverlayPositionFixedOffsetGroupbox.ResumeLayout(False)
        Me.uiOverlayPositionFixedOffsetGroupbox.PerformLayout()
        CType(Me.uiOverlayPositionFixedOffsetBottomRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetBottomMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetBottomLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetMiddleLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetTopRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetTopMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetTopLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetYOffsetTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetYOffsetLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetXOffsetTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayPositionFixedOffsetXOffsetLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayTransparencyGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOverlayTransparencyGroupbox.ResumeLayout(False)
        Me.uiOverlayTransparencyGroupbox.PerformLayout()
        CType(Me.uiOverlayTransparencyAreasMatchingColorChooseColorButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayTransparencyAreasMatchingColorLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayTransparencyAreasMatchingColorRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayTransparencyAlphaChannelRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayMiscellaneousSettingGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOverlayMiscellaneousSettingGroupbox.ResumeLayout(False)
        Me.uiOverlayMiscellaneousSettingGroupbox.PerformLayout()
        CType(Me.uiOverlayReverseOverlayCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayOverallTransparencyRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayOverallTransparencyPercentageRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOverlayOverallTransparencyPercentageRadSpinEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiSelectOverlayImageFileGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSelectOverlayImageFileBrowseButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiSelectOverlayImageFileTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiOverlayPositionMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiOverlayPositionMethodXAndYRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionMethodFixedPositionWithOffsetRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionXAndYGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiOverlayPositionXAndYYCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiOverlayPositionXAndYYCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayPositionXAndYXCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiOverlayPositionXAndYXCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayPositionFixedOffsetGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiOverlayPositionFixedOffsetYOffsetTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiOverlayPositionFixedOffsetYOffsetLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayPositionFixedOffsetXOffsetTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiOverlayPositionFixedOffsetXOffsetLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayPositionFixedOffsetTopLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetBottomLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetMiddleLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetTopRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayPositionFixedOffsetTopMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayTransparencyGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayTransparencyAlphaChannelRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayTransparencyAreasMatchingColorChooseColorButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiOverlayMiscellaneousSettingGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiOverlayOverallTransparencyPercentageRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayOverallTransparencyPercentageRadSpinEditor As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uiOverlayOverallTransparencyRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOverlayReverseOverlayCheckbox As Telerik.WinControls.UI.RadCheckBox
End Class
