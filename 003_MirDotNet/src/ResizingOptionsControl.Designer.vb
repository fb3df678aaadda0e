<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResizingOptionsControl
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
        Me.uiResizingMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodWithinDimensionsRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodMaximumSizeRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodScaleWidthRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodScaleHeightRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodPercentageRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingMethodHeightWidthRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiResizingSizeGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiSizeDimensionTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizePercentageTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeDimensionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizePercentageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeHeightTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeHeightLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeWidthTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeWidthLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiResizingBackgroundColorGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiResizingBackgroundColorChooseColorButton = New Telerik.WinControls.UI.RadButton()
        Me.uiResizingBackgroundColorFillPreviewControl = New MirDotNet.FillPreviewControl()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiResizingMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiResizingMethodGroupbox.SuspendLayout()
        CType(Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodScaleByLargestDimensionRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodWithinDimensionsRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodMaximumSizeRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodScaleWidthRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodScaleHeightRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodPercentageRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingMethodHeightWidthRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingSizeGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiResizingSizeGroupbox.SuspendLayout()
        CType(Me.uiSizeDimensionTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizePercentageTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeDimensionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizePercentageLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeHeightTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeHeightLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeWidthTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeWidthLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiResizingBackgroundColorGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiResizingBackgroundColorGroupbox.SuspendLayout()
        CType(Me.uiResizingBackgroundColorChooseColorButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingSizeGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiResizingBackgroundColorGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(643, 275)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiResizingMethodGroupbox
        '
        Me.uiResizingMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleByLargestDimensionRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodWithinDimensionsRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodMaximumSizeRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleWidthRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodScaleHeightRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodPercentageRadiobutton)
        Me.uiResizingMethodGroupbox.Controls.Add(Me.uiResizingMethodHeightWidthRadiobutton)
        Me.uiResizingMethodGroupbox.FooterImageIndex = -1
        Me.uiResizingMethodGroupbox.FooterImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingMethodGroupbox.HeaderImageIndex = -1
        Me.uiResizingMethodGroupbox.HeaderImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiResizingMethodGroupbox.HeaderText = "Resizing Method"
        Me.uiResizingMethodGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiResizingMethodGroupbox.Name = "uiResizingMethodGroupbox"
        Me.uiResizingMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingMethodGroupbox.Size = New System.Drawing.Size(236, 228)
        Me.uiResizingMethodGroupbox.TabIndex = 0
        Me.uiResizingMethodGroupbox.Text = "Resizing Method"
        '
        'uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        '
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.AutoSize = True
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Location = New System.Drawing.Point(13, 200)
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Name = "uiResizingMethodWithinDimensionsAddBackgroundRadiobutton"
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Size = New System.Drawing.Size(201, 18)
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.TabIndex = 7
        Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton.Text = "Within Dimensions Add Background"
        '
        'uiResizingMethodScaleByLargestDimensionRadiobutton
        '
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.AutoSize = True
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Location = New System.Drawing.Point(13, 176)
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Name = "uiResizingMethodScaleByLargestDimensionRadiobutton"
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Size = New System.Drawing.Size(157, 18)
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.TabIndex = 6
        Me.uiResizingMethodScaleByLargestDimensionRadiobutton.Text = "Scale by Largest Dimension"
        '
        'uiResizingMethodWithinDimensionsRadiobutton
        '
        Me.uiResizingMethodWithinDimensionsRadiobutton.AutoSize = True
        Me.uiResizingMethodWithinDimensionsRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodWithinDimensionsRadiobutton.Location = New System.Drawing.Point(13, 152)
        Me.uiResizingMethodWithinDimensionsRadiobutton.Name = "uiResizingMethodWithinDimensionsRadiobutton"
        Me.uiResizingMethodWithinDimensionsRadiobutton.Size = New System.Drawing.Size(114, 18)
        Me.uiResizingMethodWithinDimensionsRadiobutton.TabIndex = 5
        Me.uiResizingMethodWithinDimensionsRadiobutton.Text = "Within Dimensions"
        '
        'uiResizingMethodMaximumSizeRadiobutton
        '
        Me.uiResizingMethodMaximumSizeRadiobutton.AutoSize = True
        Me.uiResizingMethodMaximumSizeRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodMaximumSizeRadiobutton.Location = New System.Drawing.Point(13, 128)
        Me.uiResizingMethodMaximumSizeRadiobutton.Name = "uiResizingMethodMaximumSizeRadiobutton"
        Me.uiResizingMethodMaximumSizeRadiobutton.Size = New System.Drawing.Size(93, 18)
        Me.uiResizingMethodMaximumSizeRadiobutton.TabIndex = 4
        Me.uiResizingMethodMaximumSizeRadiobutton.Text = "Maximum Size"
        '
        'uiResizingMethodScaleWidthRadiobutton
        '
        Me.uiResizingMethodScaleWidthRadiobutton.AutoSize = True
        Me.uiResizingMethodScaleWidthRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodScaleWidthRadiobutton.Location = New System.Drawing.Point(13, 104)
        Me.uiResizingMethodScaleWidthRadiobutton.Name = "uiResizingMethodScaleWidthRadiobutton"
        Me.uiResizingMethodScaleWidthRadiobutton.Size = New System.Drawing.Size(93, 18)
        Me.uiResizingMethodScaleWidthRadiobutton.TabIndex = 3
        Me.uiResizingMethodScaleWidthRadiobutton.Text = "Scale to Width"
        '
        'uiResizingMethodScaleHeightRadiobutton
        '
        Me.uiResizingMethodScaleHeightRadiobutton.AutoSize = True
        Me.uiResizingMethodScaleHeightRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodScaleHeightRadiobutton.Location = New System.Drawing.Point(13, 80)
        Me.uiResizingMethodScaleHeightRadiobutton.Name = "uiResizingMethodScaleHeightRadiobutton"
        Me.uiResizingMethodScaleHeightRadiobutton.Size = New System.Drawing.Size(96, 18)
        Me.uiResizingMethodScaleHeightRadiobutton.TabIndex = 2
        Me.uiResizingMethodScaleHeightRadiobutton.Text = "Scale to Height"
        '
        'uiResizingMethodPercentageRadiobutton
        '
        Me.uiResizingMethodPercentageRadiobutton.AutoSize = True
        Me.uiResizingMethodPercentageRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodPercentageRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiResizingMethodPercentageRadiobutton.Name = "uiResizingMethodPercentageRadiobutton"
        Me.uiResizingMethodPercentageRadiobutton.Size = New System.Drawing.Size(76, 18)
        Me.uiResizingMethodPercentageRadiobutton.TabIndex = 1
        Me.uiResizingMethodPercentageRadiobutton.Text = "Percentage"
        '
        'uiResizingMethodHeightWidthRadiobutton
        '
        Me.uiResizingMethodHeightWidthRadiobutton.AutoSize = True
        Me.uiResizingMethodHeightWidthRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiResizingMethodHeightWidthRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiResizingMethodHeightWidthRadiobutton.Name = "uiResizingMethodHeightWidthRadiobutton"
        Me.uiResizingMethodHeightWidthRadiobutton.Size = New System.Drawing.Size(109, 18)
        Me.uiResizingMethodHeightWidthRadiobutton.TabIndex = 0
        Me.uiResizingMethodHeightWidthRadiobutton.TabStop = True
        Me.uiResizingMethodHeightWidthRadiobutton.Text = "Height and Width"
        Me.uiResizingMethodHeightWidthRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uiResizingSizeGroupbox
        '
        Me.uiResizingSizeGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeDimensionTextbox)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizePercentageTextbox)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeDimensionLabel)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizePercentageLabel)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeHeightTextbox)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeHeightLabel)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeWidthTextbox)
        Me.uiResizingSizeGroupbox.Controls.Add(Me.uiSizeWidthLabel)
        Me.uiResizingSizeGroupbox.FooterImageIndex = -1
        Me.uiResizingSizeGroupbox.FooterImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingSizeGroupbox.HeaderImageIndex = -1
        Me.uiResizingSizeGroupbox.HeaderImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingSizeGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiResizingSizeGroupbox.HeaderText = "Enter Image Size"
        Me.uiResizingSizeGroupbox.Location = New System.Drawing.Point(245, 3)
        Me.uiResizingSizeGroupbox.Name = "uiResizingSizeGroupbox"
        Me.uiResizingSizeGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingSizeGroupbox.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiResizingSizeGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingSizeGroupbox.Size = New System.Drawing.Size(139, 228)
        Me.uiResizingSizeGroupbox.TabIndex = 1
        Me.uiResizingSizeGroupbox.Text = "Enter Image Size"
        '
        'uiSizeDimensionTextbox
        '
        Me.uiSizeDimensionTextbox.Location = New System.Drawing.Point(13, 197)
        Me.uiSizeDimensionTextbox.MaxLength = 4
        Me.uiSizeDimensionTextbox.Name = "uiSizeDimensionTextbox"
        Me.uiSizeDimensionTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeDimensionTextbox.TabIndex = 7
        Me.uiSizeDimensionTextbox.TabStop = False
        Me.uiSizeDimensionTextbox.Text = "100"
        Me.uiSizeDimensionTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizePercentageTextbox
        '
        Me.uiSizePercentageTextbox.Location = New System.Drawing.Point(13, 147)
        Me.uiSizePercentageTextbox.MaxLength = 3
        Me.uiSizePercentageTextbox.Name = "uiSizePercentageTextbox"
        Me.uiSizePercentageTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizePercentageTextbox.TabIndex = 5
        Me.uiSizePercentageTextbox.TabStop = False
        Me.uiSizePercentageTextbox.Text = "50"
        Me.uiSizePercentageTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeDimensionLabel
        '
        Me.uiSizeDimensionLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeDimensionLabel.Location = New System.Drawing.Point(13, 173)
        Me.uiSizeDimensionLabel.Name = "uiSizeDimensionLabel"
        Me.uiSizeDimensionLabel.Size = New System.Drawing.Size(97, 18)
        Me.uiSizeDimensionLabel.TabIndex = 6
        Me.uiSizeDimensionLabel.Text = "Dimension (Pixels)"
        '
        'uiSizePercentageLabel
        '
        Me.uiSizePercentageLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizePercentageLabel.Location = New System.Drawing.Point(13, 123)
        Me.uiSizePercentageLabel.Name = "uiSizePercentageLabel"
        Me.uiSizePercentageLabel.Size = New System.Drawing.Size(81, 18)
        Me.uiSizePercentageLabel.TabIndex = 4
        Me.uiSizePercentageLabel.Text = "Percentage (%)"
        '
        'uiSizeHeightTextbox
        '
        Me.uiSizeHeightTextbox.Location = New System.Drawing.Point(13, 97)
        Me.uiSizeHeightTextbox.MaxLength = 4
        Me.uiSizeHeightTextbox.Name = "uiSizeHeightTextbox"
        Me.uiSizeHeightTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeHeightTextbox.TabIndex = 3
        Me.uiSizeHeightTextbox.TabStop = False
        Me.uiSizeHeightTextbox.Text = "100"
        Me.uiSizeHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeHeightLabel
        '
        Me.uiSizeHeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeHeightLabel.Location = New System.Drawing.Point(13, 73)
        Me.uiSizeHeightLabel.Name = "uiSizeHeightLabel"
        Me.uiSizeHeightLabel.Size = New System.Drawing.Size(78, 18)
        Me.uiSizeHeightLabel.TabIndex = 2
        Me.uiSizeHeightLabel.Text = "Height (Pixels)"
        '
        'uiSizeWidthTextbox
        '
        Me.uiSizeWidthTextbox.Location = New System.Drawing.Point(13, 47)
        Me.uiSizeWidthTextbox.MaxLength = 4
        Me.uiSizeWidthTextbox.Name = "uiSizeWidthTextbox"
        Me.uiSizeWidthTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeWidthTextbox.TabIndex = 1
        Me.uiSizeWidthTextbox.TabStop = False
        Me.uiSizeWidthTextbox.Text = "100"
        Me.uiSizeWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeWidthLabel
        '
        Me.uiSizeWidthLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeWidthLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiSizeWidthLabel.Name = "uiSizeWidthLabel"
        Me.uiSizeWidthLabel.Size = New System.Drawing.Size(74, 18)
        Me.uiSizeWidthLabel.TabIndex = 0
        Me.uiSizeWidthLabel.Text = "Width (Pixels)"
        '
        'uiResizingBackgroundColorGroupbox
        '
        Me.uiResizingBackgroundColorGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiResizingBackgroundColorGroupbox.Controls.Add(Me.uiResizingBackgroundColorChooseColorButton)
        Me.uiResizingBackgroundColorGroupbox.Controls.Add(Me.uiResizingBackgroundColorFillPreviewControl)
        Me.uiResizingBackgroundColorGroupbox.FooterImageIndex = -1
        Me.uiResizingBackgroundColorGroupbox.FooterImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingBackgroundColorGroupbox.HeaderImageIndex = -1
        Me.uiResizingBackgroundColorGroupbox.HeaderImageKey = My.Resources.Resource.zm4ResizingOptionsControl_uiResizingMethodWithinDimensionsAddBackgroundRadiobutton
        Me.uiResizingBackgroundColorGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiResizingBackgroundColorGroupbox.HeaderText = "Background Colour"
        Me.uiResizingBackgroundColorGroupbox.Location = New System.Drawing.Point(390, 3)
        Me.uiResizingBackgroundColorGroupbox.MinimumSize = New System.Drawing.Size(179, 141)
        Me.uiResizingBackgroundColorGroupbox.Name = "uiResizingBackgroundColorGroupbox"
        Me.uiResizingBackgroundColorGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingBackgroundColorGroupbox.RootElement.MinSize = New System.Drawing.Size(179, 141)
        Me.uiResizingBackgroundColorGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiResizingBackgroundColorGroupbox.Size = New System.Drawing.Size(179, 194)
        Me.uiResizingBackgroundColorGroupbox.TabIndex = 2
        Me.uiResizingBackgroundColorGroupbox.Text = "Background Colour"
        '
        'uiResizingBackgroundColorChooseColorButton
        '
        Me.uiResizingBackgroundColorChooseColorButton.Location = New System.Drawing.Point(13, 132)
        Me.uiResizingBackgroundColorChooseColorButton.MinimumSize = New System.Drawing.Size(152, 24)
        Me.uiResizingBackgroundColorChooseColorButton.Name = "uiResizingBackgroundColorChooseColorButton"
        Me.uiResizingBackgroundColorChooseColorButton.RootElement.MinSize = New System.Drawing.Size(152, 24)
        Me.uiResizingBackgroundColorChooseColorButton.Size = New System.Drawing.Size(153, 51)
        Me.uiResizingBackgroundColorChooseColorButton.TabIndex = 1
        Me.uiResizingBackgroundColorChooseColorButton.Text = "Choose Background Colour"
        Me.uiResizingBackgroundColorChooseColorButton.TextWrap = True
        '
        'uiResizingBackgroundColorFillPreviewControl
        '
        Me.uiResizingBackgroundColorFillPreviewControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiResizingBackgroundColorFillPreviewControl.Location = New System.Drawing.Point(13, 32)
        Me.uiResizingBackgroundColorFillPreviewControl.Name = "uiResizingBackgroundColorFillPreviewControl"
        Me.uiResizingBackgroundColorFillPreviewControl.SelectedFill = Nothing
        Me.uiResizingBackgroundColorFillPreviewControl.Size = New System.Drawing.Size(153, 94)
        Me.uiResizingBackgroundColorFillPreviewControl.TabIndex = 0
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
        Me.uiBackRadPanel.Size = New System.Drawing.Size(643, 275)
        Me.uiBackRadPanel.TabIndex = 1
        '
        'ResizingOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "ResizingOptionsControl"
        Me.Size = New System.Drawing.Size(643, 275)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiResizingMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiResizingMethodGroupbox.ResumeLayout(False)
        Me.uiResizingMethodGroupbox.PerformLayout()
        CType(Me.uiResizingMethodWithinDimensionsAddBackgroundRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodScaleByLargestDimensionRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodWithinDimensionsRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodMaximumSizeRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodScaleWidthRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodScaleHeightRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodPercentageRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingMethodHeightWidthRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingSizeGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiResizingSizeGroupbox.ResumeLayout(False)
        Me.uiResizingSizeGroupbox.PerformLayout()
        CType(Me.uiSizeDimensionTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizePercentageTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeDimensionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizePercentageLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeHeightTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeHeightLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeWidthTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeWidthLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiResizingBackgroundColorGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiResizingBackgroundColorGroupbox.ResumeLayout(False)
        CType(Me.uiResizingBackgroundColorChooseColorButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiResizingMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiResizingMethodPercentageRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodHeightWidthRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodScaleByLargestDimensionRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodWithinDimensionsRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodMaximumSizeRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodScaleWidthRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingMethodScaleHeightRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingSizeGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSizeDimensionTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizePercentageTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeDimensionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizePercentageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeHeightTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeHeightLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeWidthTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeWidthLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiResizingMethodWithinDimensionsAddBackgroundRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiResizingBackgroundColorGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiResizingBackgroundColorChooseColorButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiResizingBackgroundColorFillPreviewControl As MirDotNet.FillPreviewControl
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel

End Class
