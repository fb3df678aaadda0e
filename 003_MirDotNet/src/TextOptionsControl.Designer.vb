<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextOptionsControl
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
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiTextToAddToImageGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextToAddToImageTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextFontSelectionGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextFontChooseFontColourButton = New Telerik.WinControls.UI.RadButton()
        Me.uiTextFontChooseFontButton = New Telerik.WinControls.UI.RadButton()
        Me.uiTextFontFillPreviewControl = New MirDotNet.FontFillPreviewControl()
        Me.uiTextPositionMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionMethodXAndYRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionXAndYGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextPositionXAndYYCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextPositionXAndYYCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiTextPositionXAndYXCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextPositionXAndYXCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiTextPositionFixedOffsetGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextPositionFixedOffsetBottomRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetTopRightRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetTopLeftRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextPositionFixedOffsetYOffsetTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextPositionFixedOffsetYOffsetLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiTextPositionFixedOffsetXOffsetTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextPositionFixedOffsetXOffsetLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiTextOrientationGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextOrientationRotateAngleTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiTextOrientationRotateRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextOrientationVerticalRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextOrientationHorizontalRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextAlignmentGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextAlignmentRightRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextAlignmentCenterRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextAlignmentLeftRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiTextTransparencyGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiTextTransparencyRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiTextTransparencyRadSpinEditor = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiTextToAddToImageGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextToAddToImageGroupbox.SuspendLayout()
        CType(Me.uiTextToAddToImageTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextFontSelectionGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextFontSelectionGroupbox.SuspendLayout()
        CType(Me.uiTextFontChooseFontColourButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextFontChooseFontButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextPositionMethodGroupbox.SuspendLayout()
        CType(Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionMethodXAndYRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionXAndYGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextPositionXAndYGroupbox.SuspendLayout()
        CType(Me.uiTextPositionXAndYYCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionXAndYYCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionXAndYXCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionXAndYXCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextPositionFixedOffsetGroupbox.SuspendLayout()
        CType(Me.uiTextPositionFixedOffsetBottomRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetBottomMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetBottomLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetMiddleRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetMiddleLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetTopRightRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetTopMiddleRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetTopLeftRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetYOffsetTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetYOffsetLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetXOffsetTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextPositionFixedOffsetXOffsetLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextOrientationGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextOrientationGroupbox.SuspendLayout()
        CType(Me.uiTextOrientationRotateAngleTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextOrientationRotateRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextOrientationVerticalRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextOrientationHorizontalRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextAlignmentGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextAlignmentGroupbox.SuspendLayout()
        CType(Me.uiTextAlignmentRightRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextAlignmentCenterRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextAlignmentLeftRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextTransparencyGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiTextTransparencyGroupbox.SuspendLayout()
        CType(Me.uiTextTransparencyRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiTextTransparencyRadSpinEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextToAddToImageGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextFontSelectionGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionXAndYGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextPositionFixedOffsetGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextOrientationGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextAlignmentGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiTextTransparencyGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(758, 410)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiTextToAddToImageGroupbox
        '
        Me.uiTextToAddToImageGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextToAddToImageGroupbox.Controls.Add(Me.uiTextToAddToImageTextbox)
        Me.uiTextToAddToImageGroupbox.FooterImageIndex = -1
        Me.uiTextToAddToImageGroupbox.FooterImageKey = ""
        Me.uiTextToAddToImageGroupbox.HeaderImageIndex = -1
        Me.uiTextToAddToImageGroupbox.HeaderImageKey = ""
        Me.uiTextToAddToImageGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextToAddToImageGroupbox.HeaderText = "Enter Text"
        Me.uiTextToAddToImageGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiTextToAddToImageGroupbox.Name = "uiTextToAddToImageGroupbox"
        Me.uiTextToAddToImageGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextToAddToImageGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextToAddToImageGroupbox.Size = New System.Drawing.Size(349, 138)
        Me.uiTextToAddToImageGroupbox.TabIndex = 0
        Me.uiTextToAddToImageGroupbox.Text = "Enter Text"
        '
        'uiTextToAddToImageTextbox
        '
        Me.uiTextToAddToImageTextbox.AcceptsReturn = True
        Me.uiTextToAddToImageTextbox.AcceptsTab = True
        Me.uiTextToAddToImageTextbox.Location = New System.Drawing.Point(13, 28)
        Me.uiTextToAddToImageTextbox.Multiline = True
        Me.uiTextToAddToImageTextbox.Name = "uiTextToAddToImageTextbox"
        Me.uiTextToAddToImageTextbox.RootElement.StretchVertically = True
        Me.uiTextToAddToImageTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uiTextToAddToImageTextbox.Size = New System.Drawing.Size(323, 96)
        Me.uiTextToAddToImageTextbox.TabIndex = 0
        Me.uiTextToAddToImageTextbox.TabStop = False
        '
        'uiTextFontSelectionGroupbox
        '
        Me.uiTextFontSelectionGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontChooseFontColourButton)
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontChooseFontButton)
        Me.uiTextFontSelectionGroupbox.Controls.Add(Me.uiTextFontFillPreviewControl)
        Me.uiTextFontSelectionGroupbox.FooterImageIndex = -1
        Me.uiTextFontSelectionGroupbox.FooterImageKey = ""
        Me.uiTextFontSelectionGroupbox.HeaderImageIndex = -1
        Me.uiTextFontSelectionGroupbox.HeaderImageKey = ""
        Me.uiTextFontSelectionGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextFontSelectionGroupbox.HeaderText = "Font"
        Me.uiTextFontSelectionGroupbox.Location = New System.Drawing.Point(358, 3)
        Me.uiTextFontSelectionGroupbox.Name = "uiTextFontSelectionGroupbox"
        Me.uiTextFontSelectionGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextFontSelectionGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextFontSelectionGroupbox.Size = New System.Drawing.Size(349, 138)
        Me.uiTextFontSelectionGroupbox.TabIndex = 1
        Me.uiTextFontSelectionGroupbox.Text = "Font"
        '
        'uiTextFontChooseFontColourButton
        '
        Me.uiTextFontChooseFontColourButton.AutoSize = True
        Me.uiTextFontChooseFontColourButton.Location = New System.Drawing.Point(177, 100)
        Me.uiTextFontChooseFontColourButton.MinimumSize = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontColourButton.Name = "uiTextFontChooseFontColourButton"
        Me.uiTextFontChooseFontColourButton.RootElement.MinSize = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontColourButton.Size = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontColourButton.TabIndex = 2
        Me.uiTextFontChooseFontColourButton.Text = "Choose Font Colour"
        '
        'uiTextFontChooseFontButton
        '
        Me.uiTextFontChooseFontButton.AutoSize = True
        Me.uiTextFontChooseFontButton.Location = New System.Drawing.Point(13, 100)
        Me.uiTextFontChooseFontButton.MinimumSize = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontButton.Name = "uiTextFontChooseFontButton"
        Me.uiTextFontChooseFontButton.RootElement.MinSize = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontButton.Size = New System.Drawing.Size(152, 24)
        Me.uiTextFontChooseFontButton.TabIndex = 1
        Me.uiTextFontChooseFontButton.Text = "Choose Font"
        '
        'uiTextFontFillPreviewControl
        '
        Me.uiTextFontFillPreviewControl.BackColor = System.Drawing.Color.White
        Me.uiTextFontFillPreviewControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiTextFontFillPreviewControl.Location = New System.Drawing.Point(13, 28)
        Me.uiTextFontFillPreviewControl.Name = "uiTextFontFillPreviewControl"
        Me.uiTextFontFillPreviewControl.SelectedFill = Nothing
        Me.uiTextFontFillPreviewControl.SelectedFont = Nothing
        Me.uiTextFontFillPreviewControl.SelectedText = Nothing
        Me.uiTextFontFillPreviewControl.Size = New System.Drawing.Size(316, 66)
        Me.uiTextFontFillPreviewControl.TabIndex = 0
        '
        'uiTextPositionMethodGroupbox
        '
        Me.uiTextPositionMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextPositionMethodGroupbox.Controls.Add(Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton)
        Me.uiTextPositionMethodGroupbox.Controls.Add(Me.uiTextPositionMethodXAndYRadiobutton)
        Me.uiTextPositionMethodGroupbox.FooterImageIndex = -1
        Me.uiTextPositionMethodGroupbox.FooterImageKey = ""
        Me.uiTextPositionMethodGroupbox.HeaderImageIndex = -1
        Me.uiTextPositionMethodGroupbox.HeaderImageKey = ""
        Me.uiTextPositionMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextPositionMethodGroupbox.HeaderText = "Text Position Method"
        Me.uiTextPositionMethodGroupbox.Location = New System.Drawing.Point(3, 147)
        Me.uiTextPositionMethodGroupbox.Name = "uiTextPositionMethodGroupbox"
        Me.uiTextPositionMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionMethodGroupbox.Size = New System.Drawing.Size(169, 89)
        Me.uiTextPositionMethodGroupbox.TabIndex = 2
        Me.uiTextPositionMethodGroupbox.Text = "Text Position Method"
        '
        'uiTextPositionMethodFixedPostionWithOffsetRadiobutton
        '
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.AutoSize = True
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Name = "uiTextPositionMethodFixedPostionWithOffsetRadiobutton"
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Size = New System.Drawing.Size(118, 18)
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.TabIndex = 1
        Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton.Text = "Position with Offset"
        '
        'uiTextPositionMethodXAndYRadiobutton
        '
        Me.uiTextPositionMethodXAndYRadiobutton.AutoSize = True
        Me.uiTextPositionMethodXAndYRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionMethodXAndYRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiTextPositionMethodXAndYRadiobutton.Name = "uiTextPositionMethodXAndYRadiobutton"
        Me.uiTextPositionMethodXAndYRadiobutton.Size = New System.Drawing.Size(122, 18)
        Me.uiTextPositionMethodXAndYRadiobutton.TabIndex = 0
        Me.uiTextPositionMethodXAndYRadiobutton.TabStop = True
        Me.uiTextPositionMethodXAndYRadiobutton.Text = "X and Y Coordinates"
        Me.uiTextPositionMethodXAndYRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiTextPositionXAndYGroupbox
        '
        Me.uiTextPositionXAndYGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYYCoordinateTextbox)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYYCoordinateLabel)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYXCoordinateTextbox)
        Me.uiTextPositionXAndYGroupbox.Controls.Add(Me.uiTextPositionXAndYXCoordinateLabel)
        Me.uiTextPositionXAndYGroupbox.FooterImageIndex = -1
        Me.uiTextPositionXAndYGroupbox.FooterImageKey = ""
        Me.uiTextPositionXAndYGroupbox.HeaderImageIndex = -1
        Me.uiTextPositionXAndYGroupbox.HeaderImageKey = ""
        Me.uiTextPositionXAndYGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextPositionXAndYGroupbox.HeaderText = "Text Position"
        Me.uiTextPositionXAndYGroupbox.Location = New System.Drawing.Point(178, 147)
        Me.uiTextPositionXAndYGroupbox.Name = "uiTextPositionXAndYGroupbox"
        Me.uiTextPositionXAndYGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionXAndYGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionXAndYGroupbox.Size = New System.Drawing.Size(145, 132)
        Me.uiTextPositionXAndYGroupbox.TabIndex = 3
        Me.uiTextPositionXAndYGroupbox.Text = "Text Position"
        '
        'uiTextPositionXAndYYCoordinateTextbox
        '
        Me.uiTextPositionXAndYYCoordinateTextbox.Location = New System.Drawing.Point(13, 97)
        Me.uiTextPositionXAndYYCoordinateTextbox.MaxLength = 4
        Me.uiTextPositionXAndYYCoordinateTextbox.Name = "uiTextPositionXAndYYCoordinateTextbox"
        Me.uiTextPositionXAndYYCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiTextPositionXAndYYCoordinateTextbox.TabIndex = 3
        Me.uiTextPositionXAndYYCoordinateTextbox.TabStop = False
        Me.uiTextPositionXAndYYCoordinateTextbox.Text = "0"
        Me.uiTextPositionXAndYYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionXAndYYCoordinateLabel
        '
        Me.uiTextPositionXAndYYCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionXAndYYCoordinateLabel.Location = New System.Drawing.Point(13, 73)
        Me.uiTextPositionXAndYYCoordinateLabel.Name = "uiTextPositionXAndYYCoordinateLabel"
        Me.uiTextPositionXAndYYCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiTextPositionXAndYYCoordinateLabel.TabIndex = 2
        Me.uiTextPositionXAndYYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiTextPositionXAndYXCoordinateTextbox
        '
        Me.uiTextPositionXAndYXCoordinateTextbox.Location = New System.Drawing.Point(13, 47)
        Me.uiTextPositionXAndYXCoordinateTextbox.MaxLength = 4
        Me.uiTextPositionXAndYXCoordinateTextbox.Name = "uiTextPositionXAndYXCoordinateTextbox"
        Me.uiTextPositionXAndYXCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiTextPositionXAndYXCoordinateTextbox.TabIndex = 1
        Me.uiTextPositionXAndYXCoordinateTextbox.TabStop = False
        Me.uiTextPositionXAndYXCoordinateTextbox.Text = "0"
        Me.uiTextPositionXAndYXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionXAndYXCoordinateLabel
        '
        Me.uiTextPositionXAndYXCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionXAndYXCoordinateLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiTextPositionXAndYXCoordinateLabel.Name = "uiTextPositionXAndYXCoordinateLabel"
        Me.uiTextPositionXAndYXCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiTextPositionXAndYXCoordinateLabel.TabIndex = 0
        Me.uiTextPositionXAndYXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiTextPositionFixedOffsetGroupbox
        '
        Me.uiTextPositionFixedOffsetGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetBottomLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetMiddleLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopRightRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopMiddleRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetTopLeftRadioButton)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetYOffsetTextbox)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetYOffsetLabel)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetXOffsetTextbox)
        Me.uiTextPositionFixedOffsetGroupbox.Controls.Add(Me.uiTextPositionFixedOffsetXOffsetLabel)
        Me.uiTextPositionFixedOffsetGroupbox.FooterImageIndex = -1
        Me.uiTextPositionFixedOffsetGroupbox.FooterImageKey = ""
        Me.uiTextPositionFixedOffsetGroupbox.HeaderImageIndex = -1
        Me.uiTextPositionFixedOffsetGroupbox.HeaderImageKey = ""
        Me.uiTextPositionFixedOffsetGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextPositionFixedOffsetGroupbox.HeaderText = "Overlay Position"
        Me.uiTextPositionFixedOffsetGroupbox.Location = New System.Drawing.Point(329, 147)
        Me.uiTextPositionFixedOffsetGroupbox.Name = "uiTextPositionFixedOffsetGroupbox"
        Me.uiTextPositionFixedOffsetGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionFixedOffsetGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextPositionFixedOffsetGroupbox.Size = New System.Drawing.Size(225, 132)
        Me.uiTextPositionFixedOffsetGroupbox.TabIndex = 4
        Me.uiTextPositionFixedOffsetGroupbox.Text = "Overlay Position"
        '
        'uiTextPositionFixedOffsetBottomRightRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Location = New System.Drawing.Point(59, 75)
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Name = "uiTextPositionFixedOffsetBottomRightRadioButton"
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetBottomRightRadioButton.TabIndex = 8
        '
        'uiTextPositionFixedOffsetBottomMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Location = New System.Drawing.Point(38, 75)
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Name = "uiTextPositionFixedOffsetBottomMiddleRadioButton"
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetBottomMiddleRadioButton.TabIndex = 7
        '
        'uiTextPositionFixedOffsetBottomLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Location = New System.Drawing.Point(17, 75)
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Name = "uiTextPositionFixedOffsetBottomLeftRadioButton"
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetBottomLeftRadioButton.TabIndex = 6
        '
        'uiTextPositionFixedOffsetMiddleRightRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Location = New System.Drawing.Point(59, 54)
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Name = "uiTextPositionFixedOffsetMiddleRightRadioButton"
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetMiddleRightRadioButton.TabIndex = 5
        '
        'uiTextPositionFixedOffsetMiddleMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Location = New System.Drawing.Point(38, 54)
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Name = "uiTextPositionFixedOffsetMiddleMiddleRadioButton"
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton.TabIndex = 4
        '
        'uiTextPositionFixedOffsetMiddleLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Location = New System.Drawing.Point(17, 54)
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Name = "uiTextPositionFixedOffsetMiddleLeftRadioButton"
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetMiddleLeftRadioButton.TabIndex = 3
        '
        'uiTextPositionFixedOffsetTopRightRadioButton
        '
        Me.uiTextPositionFixedOffsetTopRightRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Location = New System.Drawing.Point(59, 33)
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Name = "uiTextPositionFixedOffsetTopRightRadioButton"
        Me.uiTextPositionFixedOffsetTopRightRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetTopRightRadioButton.TabIndex = 2
        '
        'uiTextPositionFixedOffsetTopMiddleRadioButton
        '
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Location = New System.Drawing.Point(38, 33)
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Name = "uiTextPositionFixedOffsetTopMiddleRadioButton"
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetTopMiddleRadioButton.TabIndex = 1
        '
        'uiTextPositionFixedOffsetTopLeftRadioButton
        '
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.AutoSize = True
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Location = New System.Drawing.Point(17, 33)
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Name = "uiTextPositionFixedOffsetTopLeftRadioButton"
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.Size = New System.Drawing.Size(15, 15)
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.TabIndex = 0
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.TabStop = True
        Me.uiTextPositionFixedOffsetTopLeftRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiTextPositionFixedOffsetYOffsetTextbox
        '
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Location = New System.Drawing.Point(100, 97)
        Me.uiTextPositionFixedOffsetYOffsetTextbox.MaxLength = 4
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Name = "uiTextPositionFixedOffsetYOffsetTextbox"
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiTextPositionFixedOffsetYOffsetTextbox.TabIndex = 12
        Me.uiTextPositionFixedOffsetYOffsetTextbox.TabStop = False
        Me.uiTextPositionFixedOffsetYOffsetTextbox.Text = "0"
        Me.uiTextPositionFixedOffsetYOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionFixedOffsetYOffsetLabel
        '
        Me.uiTextPositionFixedOffsetYOffsetLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionFixedOffsetYOffsetLabel.Location = New System.Drawing.Point(100, 73)
        Me.uiTextPositionFixedOffsetYOffsetLabel.Name = "uiTextPositionFixedOffsetYOffsetLabel"
        Me.uiTextPositionFixedOffsetYOffsetLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiTextPositionFixedOffsetYOffsetLabel.TabIndex = 11
        Me.uiTextPositionFixedOffsetYOffsetLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiTextPositionFixedOffsetXOffsetTextbox
        '
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Location = New System.Drawing.Point(100, 47)
        Me.uiTextPositionFixedOffsetXOffsetTextbox.MaxLength = 4
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Name = "uiTextPositionFixedOffsetXOffsetTextbox"
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiTextPositionFixedOffsetXOffsetTextbox.TabIndex = 10
        Me.uiTextPositionFixedOffsetXOffsetTextbox.TabStop = False
        Me.uiTextPositionFixedOffsetXOffsetTextbox.Text = "0"
        Me.uiTextPositionFixedOffsetXOffsetTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextPositionFixedOffsetXOffsetLabel
        '
        Me.uiTextPositionFixedOffsetXOffsetLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiTextPositionFixedOffsetXOffsetLabel.Location = New System.Drawing.Point(100, 23)
        Me.uiTextPositionFixedOffsetXOffsetLabel.Name = "uiTextPositionFixedOffsetXOffsetLabel"
        Me.uiTextPositionFixedOffsetXOffsetLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiTextPositionFixedOffsetXOffsetLabel.TabIndex = 9
        Me.uiTextPositionFixedOffsetXOffsetLabel.Text = "X Coordinate (Pixels)"
        '
        'uiTextOrientationGroupbox
        '
        Me.uiTextOrientationGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationRotateAngleTextBox)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationRotateRadiobutton)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationVerticalRadiobutton)
        Me.uiTextOrientationGroupbox.Controls.Add(Me.uiTextOrientationHorizontalRadiobutton)
        Me.uiTextOrientationGroupbox.FooterImageIndex = -1
        Me.uiTextOrientationGroupbox.FooterImageKey = ""
        Me.uiTextOrientationGroupbox.HeaderImageIndex = -1
        Me.uiTextOrientationGroupbox.HeaderImageKey = ""
        Me.uiTextOrientationGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextOrientationGroupbox.HeaderText = "Text Orientation"
        Me.uiTextOrientationGroupbox.Location = New System.Drawing.Point(560, 147)
        Me.uiTextOrientationGroupbox.Name = "uiTextOrientationGroupbox"
        Me.uiTextOrientationGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextOrientationGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextOrientationGroupbox.Size = New System.Drawing.Size(147, 132)
        Me.uiTextOrientationGroupbox.TabIndex = 5
        Me.uiTextOrientationGroupbox.Text = "Text Orientation"
        '
        'uiTextOrientationRotateAngleTextBox
        '
        Me.uiTextOrientationRotateAngleTextBox.Location = New System.Drawing.Point(36, 104)
        Me.uiTextOrientationRotateAngleTextBox.MaxLength = 3
        Me.uiTextOrientationRotateAngleTextBox.Name = "uiTextOrientationRotateAngleTextBox"
        Me.uiTextOrientationRotateAngleTextBox.Size = New System.Drawing.Size(63, 20)
        Me.uiTextOrientationRotateAngleTextBox.TabIndex = 3
        Me.uiTextOrientationRotateAngleTextBox.TabStop = False
        Me.uiTextOrientationRotateAngleTextBox.Text = "0"
        Me.uiTextOrientationRotateAngleTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiTextOrientationRotateRadiobutton
        '
        Me.uiTextOrientationRotateRadiobutton.AutoSize = True
        Me.uiTextOrientationRotateRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextOrientationRotateRadiobutton.Location = New System.Drawing.Point(13, 80)
        Me.uiTextOrientationRotateRadiobutton.Name = "uiTextOrientationRotateRadiobutton"
        Me.uiTextOrientationRotateRadiobutton.Size = New System.Drawing.Size(104, 18)
        Me.uiTextOrientationRotateRadiobutton.TabIndex = 2
        Me.uiTextOrientationRotateRadiobutton.Text = "Rotate (Degrees)"
        '
        'uiTextOrientationVerticalRadiobutton
        '
        Me.uiTextOrientationVerticalRadiobutton.AutoSize = True
        Me.uiTextOrientationVerticalRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextOrientationVerticalRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiTextOrientationVerticalRadiobutton.Name = "uiTextOrientationVerticalRadiobutton"
        Me.uiTextOrientationVerticalRadiobutton.Size = New System.Drawing.Size(57, 18)
        Me.uiTextOrientationVerticalRadiobutton.TabIndex = 1
        Me.uiTextOrientationVerticalRadiobutton.Text = "Vertical"
        '
        'uiTextOrientationHorizontalRadiobutton
        '
        Me.uiTextOrientationHorizontalRadiobutton.AutoSize = True
        Me.uiTextOrientationHorizontalRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextOrientationHorizontalRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiTextOrientationHorizontalRadiobutton.Name = "uiTextOrientationHorizontalRadiobutton"
        Me.uiTextOrientationHorizontalRadiobutton.Size = New System.Drawing.Size(72, 18)
        Me.uiTextOrientationHorizontalRadiobutton.TabIndex = 0
        Me.uiTextOrientationHorizontalRadiobutton.TabStop = True
        Me.uiTextOrientationHorizontalRadiobutton.Text = "Horizontal"
        Me.uiTextOrientationHorizontalRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiTextAlignmentGroupbox
        '
        Me.uiTextAlignmentGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentRightRadiobutton)
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentCenterRadiobutton)
        Me.uiTextAlignmentGroupbox.Controls.Add(Me.uiTextAlignmentLeftRadiobutton)
        Me.uiTextAlignmentGroupbox.FooterImageIndex = -1
        Me.uiTextAlignmentGroupbox.FooterImageKey = ""
        Me.uiTextAlignmentGroupbox.HeaderImageIndex = -1
        Me.uiTextAlignmentGroupbox.HeaderImageKey = ""
        Me.uiTextAlignmentGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextAlignmentGroupbox.HeaderText = "Text Alignment"
        Me.uiTextAlignmentGroupbox.Location = New System.Drawing.Point(3, 285)
        Me.uiTextAlignmentGroupbox.Name = "uiTextAlignmentGroupbox"
        Me.uiTextAlignmentGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextAlignmentGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextAlignmentGroupbox.Size = New System.Drawing.Size(131, 112)
        Me.uiTextAlignmentGroupbox.TabIndex = 6
        Me.uiTextAlignmentGroupbox.Text = "Text Alignment"
        '
        'uiTextAlignmentRightRadiobutton
        '
        Me.uiTextAlignmentRightRadiobutton.AutoSize = True
        Me.uiTextAlignmentRightRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextAlignmentRightRadiobutton.Location = New System.Drawing.Point(13, 80)
        Me.uiTextAlignmentRightRadiobutton.Name = "uiTextAlignmentRightRadiobutton"
        Me.uiTextAlignmentRightRadiobutton.Size = New System.Drawing.Size(47, 18)
        Me.uiTextAlignmentRightRadiobutton.TabIndex = 2
        Me.uiTextAlignmentRightRadiobutton.Text = "Right"
        '
        'uiTextAlignmentCenterRadiobutton
        '
        Me.uiTextAlignmentCenterRadiobutton.AutoSize = True
        Me.uiTextAlignmentCenterRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextAlignmentCenterRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiTextAlignmentCenterRadiobutton.Name = "uiTextAlignmentCenterRadiobutton"
        Me.uiTextAlignmentCenterRadiobutton.Size = New System.Drawing.Size(53, 18)
        Me.uiTextAlignmentCenterRadiobutton.TabIndex = 1
        Me.uiTextAlignmentCenterRadiobutton.Text = "Center"
        '
        'uiTextAlignmentLeftRadiobutton
        '
        Me.uiTextAlignmentLeftRadiobutton.AutoSize = True
        Me.uiTextAlignmentLeftRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiTextAlignmentLeftRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiTextAlignmentLeftRadiobutton.Name = "uiTextAlignmentLeftRadiobutton"
        Me.uiTextAlignmentLeftRadiobutton.Size = New System.Drawing.Size(39, 18)
        Me.uiTextAlignmentLeftRadiobutton.TabIndex = 0
        Me.uiTextAlignmentLeftRadiobutton.TabStop = True
        Me.uiTextAlignmentLeftRadiobutton.Text = "Left"
        Me.uiTextAlignmentLeftRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiTextTransparencyGroupbox
        '
        Me.uiTextTransparencyGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiTextTransparencyGroupbox.Controls.Add(Me.uiTextTransparencyRadLabel)
        Me.uiTextTransparencyGroupbox.Controls.Add(Me.uiTextTransparencyRadSpinEditor)
        Me.uiTextTransparencyGroupbox.FooterImageIndex = -1
        Me.uiTextTransparencyGroupbox.FooterImageKey = ""
        Me.uiTextTransparencyGroupbox.HeaderImageIndex = -1
        Me.uiTextTransparencyGroupbox.HeaderImageKey = ""
        Me.uiTextTransparencyGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiTextTransparencyGroupbox.HeaderText = "Text Transparency"
        Me.uiTextTransparencyGroupbox.Location = New System.Drawing.Point(140, 285)
        Me.uiTextTransparencyGroupbox.Name = "uiTextTransparencyGroupbox"
        Me.uiTextTransparencyGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextTransparencyGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiTextTransparencyGroupbox.Size = New System.Drawing.Size(151, 74)
        Me.uiTextTransparencyGroupbox.TabIndex = 7
        Me.uiTextTransparencyGroupbox.Text = "Text Transparency"
        '
        'uiTextTransparencyRadLabel
        '
        Me.uiTextTransparencyRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiTextTransparencyRadLabel.Location = New System.Drawing.Point(119, 31)
        Me.uiTextTransparencyRadLabel.Name = "uiTextTransparencyRadLabel"
        Me.uiTextTransparencyRadLabel.Size = New System.Drawing.Size(15, 18)
        Me.uiTextTransparencyRadLabel.TabIndex = 1
        Me.uiTextTransparencyRadLabel.Text = "%"
        '
        'uiTextTransparencyRadSpinEditor
        '
        Me.uiTextTransparencyRadSpinEditor.Location = New System.Drawing.Point(13, 29)
        Me.uiTextTransparencyRadSpinEditor.Name = "uiTextTransparencyRadSpinEditor"
        Me.uiTextTransparencyRadSpinEditor.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uiTextTransparencyRadSpinEditor.ShowBorder = True
        Me.uiTextTransparencyRadSpinEditor.Size = New System.Drawing.Size(100, 20)
        Me.uiTextTransparencyRadSpinEditor.TabIndex = 0
        Me.uiTextTransparencyRadSpinEditor.TabStop = False
        Me.uiTextTransparencyRadSpinEditor.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.uiBackRadPanel.Size = New System.Drawing.Size(758, 410)
        Me.uiBackRadPanel.TabIndex = 1
        '
        'TextOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "TextOptionsControl"
        Me.Size = New System.Drawing.Size(758, 410)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiTextToAddToImageGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextToAddToImageGroupbox.ResumeLayout(False)
        Me.uiTextToAddToImageGroupbox.PerformLayout()
        CType(Me.uiTextToAddToImageTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextFontSelectionGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextFontSelectionGroupbox.ResumeLayout(False)
        Me.uiTextFontSelectionGroupbox.PerformLayout()
        CType(Me.uiTextFontChooseFontColourButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextFontChooseFontButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextPositionMethodGroupbox.ResumeLayout(False)
        Me.uiTextPositionMethodGroupbox.PerformLayout()
        CType(Me.uiTextPositionMethodFixedPostionWithOffsetRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionMethodXAndYRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionXAndYGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextPositionXAndYGroupbox.ResumeLayout(False)
        Me.uiTextPositionXAndYGroupbox.PerformLayout()
        CType(Me.uiTextPositionXAndYYCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionXAndYYCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionXAndYXCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionXAndYXCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextPositionFixedOffsetGroupbox.ResumeLayout(False)
        Me.uiTextPositionFixedOffsetGroupbox.PerformLayout()
        CType(Me.uiTextPositionFixedOffsetBottomRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetBottomMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetBottomLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetMiddleRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetMiddleMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetMiddleLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetTopRightRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetTopMiddleRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetTopLeftRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetYOffsetTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetYOffsetLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetXOffsetTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextPositionFixedOffsetXOffsetLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextOrientationGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextOrientationGroupbox.ResumeLayout(False)
        Me.uiTextOrientationGroupbox.PerformLayout()
        CType(Me.uiTextOrientationRotateAngleTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextOrientationRotateRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextOrientationVerticalRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextOrientationHorizontalRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextAlignmentGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextAlignmentGroupbox.ResumeLayout(False)
        Me.uiTextAlignmentGroupbox.PerformLayout()
        CType(Me.uiTextAlignmentRightRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextAlignmentCenterRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextAlignmentLeftRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextTransparencyGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiTextTransparencyGroupbox.ResumeLayout(False)
        Me.uiTextTransparencyGroupbox.PerformLayout()
        CType(Me.uiTextTransparencyRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiTextTransparencyRadSpinEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiTextToAddToImageGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextToAddToImageTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextFontSelectionGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextFontFillPreviewControl As FontFillPreviewControl
    Friend WithEvents uiTextFontChooseFontColourButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiTextFontChooseFontButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiTextPositionMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextPositionMethodFixedPostionWithOffsetRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionMethodXAndYRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionXAndYGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextPositionXAndYYCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextPositionXAndYYCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiTextPositionXAndYXCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextPositionXAndYXCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiTextPositionFixedOffsetGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextPositionFixedOffsetBottomRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetBottomMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetBottomLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetMiddleLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetTopRightRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetTopMiddleRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetTopLeftRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextPositionFixedOffsetYOffsetTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextPositionFixedOffsetYOffsetLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiTextPositionFixedOffsetXOffsetTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextPositionFixedOffsetXOffsetLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiTextOrientationGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextOrientationRotateAngleTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiTextOrientationRotateRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextOrientationVerticalRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextOrientationHorizontalRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextAlignmentGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextAlignmentRightRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextAlignmentCenterRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextAlignmentLeftRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiTextTransparencyGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiTextTransparencyRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiTextTransparencyRadSpinEditor As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
End Class
