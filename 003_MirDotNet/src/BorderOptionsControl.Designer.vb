<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderOptionsControl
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
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiBorderOptionsGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiBorderOptionsTwoBordersRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiBorderOptionsOneBorderRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiBorderOneGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiBorderColorChooseColorButton = New Telerik.WinControls.UI.RadButton()
        Me.uiSizeRightTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiBorderColorFillPreviewControl = New FillPreviewControl()
        Me.uiSizeLeftTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeRightLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeLeftLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeBottomTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeBottomLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeTopTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeTopLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiBorderTwoGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiBorderColorChooseColorButton2 = New Telerik.WinControls.UI.RadButton()
        Me.uiSizeRightTextbox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.uiBorderColorFillPreviewControl2 = New FillPreviewControl()
        Me.uiSizeLeftTextbox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeRightLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeLeftLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeBottomTextbox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeBottomLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uiSizeTopTextbox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.uiSizeTopLabel2 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiBorderOptionsGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBorderOptionsGroupbox.SuspendLayout()
        CType(Me.uiBorderOptionsTwoBordersRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBorderOptionsOneBorderRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBorderOneGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBorderOneGroupbox.SuspendLayout()
        CType(Me.uiBorderColorChooseColorButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeRightTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeLeftTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeRightLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeLeftLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeBottomTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeBottomLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeTopTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeTopLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBorderTwoGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBorderTwoGroupbox.SuspendLayout()
        CType(Me.uiBorderColorChooseColorButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeRightTextbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeLeftTextbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeRightLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeLeftLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeBottomTextbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeBottomLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeTopTextbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSizeTopLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.uiBackRadPanel.Size = New System.Drawing.Size(817, 248)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiBorderOptionsGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiBorderOneGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiBorderTwoGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(817, 248)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiBorderOptionsGroupbox
        '
        Me.uiBorderOptionsGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiBorderOptionsGroupbox.Controls.Add(Me.uiBorderOptionsTwoBordersRadiobutton)
        Me.uiBorderOptionsGroupbox.Controls.Add(Me.uiBorderOptionsOneBorderRadiobutton)
        Me.uiBorderOptionsGroupbox.FooterImageIndex = -1
        Me.uiBorderOptionsGroupbox.FooterImageKey = ""
        Me.uiBorderOptionsGroupbox.HeaderImageIndex = -1
        Me.uiBorderOptionsGroupbox.HeaderImageKey = ""
        Me.uiBorderOptionsGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiBorderOptionsGroupbox.HeaderText = "Border Method"
        Me.uiBorderOptionsGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiBorderOptionsGroupbox.Name = "uiBorderOptionsGroupbox"
        Me.uiBorderOptionsGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderOptionsGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderOptionsGroupbox.Size = New System.Drawing.Size(174, 100)
        Me.uiBorderOptionsGroupbox.TabIndex = 0
        Me.uiBorderOptionsGroupbox.Text = "Border Method"
        '
        'uiBorderOptionsTwoBordersRadiobutton
        '
        Me.uiBorderOptionsTwoBordersRadiobutton.AutoSize = True
        Me.uiBorderOptionsTwoBordersRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiBorderOptionsTwoBordersRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiBorderOptionsTwoBordersRadiobutton.Name = "uiBorderOptionsTwoBordersRadiobutton"
        Me.uiBorderOptionsTwoBordersRadiobutton.Size = New System.Drawing.Size(82, 18)
        Me.uiBorderOptionsTwoBordersRadiobutton.TabIndex = 1
        Me.uiBorderOptionsTwoBordersRadiobutton.Text = "Two Borders"
        '
        'uiBorderOptionsOneBorderRadiobutton
        '
        Me.uiBorderOptionsOneBorderRadiobutton.AutoSize = True
        Me.uiBorderOptionsOneBorderRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiBorderOptionsOneBorderRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiBorderOptionsOneBorderRadiobutton.Name = "uiBorderOptionsOneBorderRadiobutton"
        Me.uiBorderOptionsOneBorderRadiobutton.Size = New System.Drawing.Size(78, 18)
        Me.uiBorderOptionsOneBorderRadiobutton.TabIndex = 0
        Me.uiBorderOptionsOneBorderRadiobutton.TabStop = True
        Me.uiBorderOptionsOneBorderRadiobutton.Text = "One Border"
        Me.uiBorderOptionsOneBorderRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uiBorderOneGroupbox
        '
        Me.uiBorderOneGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiBorderColorChooseColorButton)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeRightTextbox)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiBorderColorFillPreviewControl)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeLeftTextbox)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeRightLabel)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeLeftLabel)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeBottomTextbox)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeBottomLabel)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeTopTextbox)
        Me.uiBorderOneGroupbox.Controls.Add(Me.uiSizeTopLabel)
        Me.uiBorderOneGroupbox.FooterImageIndex = -1
        Me.uiBorderOneGroupbox.FooterImageKey = ""
        Me.uiBorderOneGroupbox.HeaderImageIndex = -1
        Me.uiBorderOneGroupbox.HeaderImageKey = ""
        Me.uiBorderOneGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiBorderOneGroupbox.HeaderText = "Border One"
        Me.uiBorderOneGroupbox.Location = New System.Drawing.Point(183, 3)
        Me.uiBorderOneGroupbox.Name = "uiBorderOneGroupbox"
        Me.uiBorderOneGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderOneGroupbox.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiBorderOneGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderOneGroupbox.Size = New System.Drawing.Size(306, 228)
        Me.uiBorderOneGroupbox.TabIndex = 1
        Me.uiBorderOneGroupbox.Text = "Border One"
        '
        'uiBorderColorChooseColorButton
        '
        Me.uiBorderColorChooseColorButton.Location = New System.Drawing.Point(13, 166)
        Me.uiBorderColorChooseColorButton.Name = "uiBorderColorChooseColorButton"
        Me.uiBorderColorChooseColorButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiBorderColorChooseColorButton.Size = New System.Drawing.Size(153, 51)
        Me.uiBorderColorChooseColorButton.TabIndex = 1
        Me.uiBorderColorChooseColorButton.Text = "Choose Border Colour"
        Me.uiBorderColorChooseColorButton.TextWrap = True
        '
        'uiSizeRightTextbox
        '
        Me.uiSizeRightTextbox.Location = New System.Drawing.Point(190, 197)
        Me.uiSizeRightTextbox.MaxLength = 3
        Me.uiSizeRightTextbox.Name = "uiSizeRightTextbox"
        Me.uiSizeRightTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeRightTextbox.TabIndex = 9
        Me.uiSizeRightTextbox.TabStop = False
        Me.uiSizeRightTextbox.Text = "0"
        Me.uiSizeRightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiBorderColorFillPreviewControl
        '
        Me.uiBorderColorFillPreviewControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiBorderColorFillPreviewControl.Location = New System.Drawing.Point(13, 32)
        Me.uiBorderColorFillPreviewControl.Name = "uiBorderColorFillPreviewControl"
        Me.uiBorderColorFillPreviewControl.SelectedFill = Nothing
        Me.uiBorderColorFillPreviewControl.Size = New System.Drawing.Size(153, 126)
        Me.uiBorderColorFillPreviewControl.TabIndex = 0
        '
        'uiSizeLeftTextbox
        '
        Me.uiSizeLeftTextbox.Location = New System.Drawing.Point(190, 147)
        Me.uiSizeLeftTextbox.MaxLength = 3
        Me.uiSizeLeftTextbox.Name = "uiSizeLeftTextbox"
        Me.uiSizeLeftTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeLeftTextbox.TabIndex = 7
        Me.uiSizeLeftTextbox.TabStop = False
        Me.uiSizeLeftTextbox.Text = "0"
        Me.uiSizeLeftTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeRightLabel
        '
        Me.uiSizeRightLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeRightLabel.Location = New System.Drawing.Point(190, 173)
        Me.uiSizeRightLabel.Name = "uiSizeRightLabel"
        Me.uiSizeRightLabel.Size = New System.Drawing.Size(70, 18)
        Me.uiSizeRightLabel.TabIndex = 8
        Me.uiSizeRightLabel.Text = "Right (Pixels)"
        '
        'uiSizeLeftLabel
        '
        Me.uiSizeLeftLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeLeftLabel.Location = New System.Drawing.Point(190, 123)
        Me.uiSizeLeftLabel.Name = "uiSizeLeftLabel"
        Me.uiSizeLeftLabel.Size = New System.Drawing.Size(63, 18)
        Me.uiSizeLeftLabel.TabIndex = 6
        Me.uiSizeLeftLabel.Text = "Left (Pixels)"
        '
        'uiSizeBottomTextbox
        '
        Me.uiSizeBottomTextbox.Location = New System.Drawing.Point(190, 97)
        Me.uiSizeBottomTextbox.MaxLength = 3
        Me.uiSizeBottomTextbox.Name = "uiSizeBottomTextbox"
        Me.uiSizeBottomTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeBottomTextbox.TabIndex = 5
        Me.uiSizeBottomTextbox.TabStop = False
        Me.uiSizeBottomTextbox.Text = "0"
        Me.uiSizeBottomTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeBottomLabel
        '
        Me.uiSizeBottomLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeBottomLabel.Location = New System.Drawing.Point(190, 73)
        Me.uiSizeBottomLabel.Name = "uiSizeBottomLabel"
        Me.uiSizeBottomLabel.Size = New System.Drawing.Size(81, 18)
        Me.uiSizeBottomLabel.TabIndex = 4
        Me.uiSizeBottomLabel.Text = "Bottom (Pixels)"
        '
        'uiSizeTopTextbox
        '
        Me.uiSizeTopTextbox.Location = New System.Drawing.Point(190, 47)
        Me.uiSizeTopTextbox.MaxLength = 3
        Me.uiSizeTopTextbox.Name = "uiSizeTopTextbox"
        Me.uiSizeTopTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeTopTextbox.TabIndex = 3
        Me.uiSizeTopTextbox.TabStop = False
        Me.uiSizeTopTextbox.Text = "0"
        Me.uiSizeTopTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeTopLabel
        '
        Me.uiSizeTopLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeTopLabel.Location = New System.Drawing.Point(190, 23)
        Me.uiSizeTopLabel.Name = "uiSizeTopLabel"
        Me.uiSizeTopLabel.Size = New System.Drawing.Size(63, 18)
        Me.uiSizeTopLabel.TabIndex = 2
        Me.uiSizeTopLabel.Text = "Top (Pixels)"
        '
        'uiBorderTwoGroupbox
        '
        Me.uiBorderTwoGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiBorderColorChooseColorButton2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeRightTextbox2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiBorderColorFillPreviewControl2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeLeftTextbox2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeRightLabel2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeLeftLabel2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeBottomTextbox2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeBottomLabel2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeTopTextbox2)
        Me.uiBorderTwoGroupbox.Controls.Add(Me.uiSizeTopLabel2)
        Me.uiBorderTwoGroupbox.FooterImageIndex = -1
        Me.uiBorderTwoGroupbox.FooterImageKey = ""
        Me.uiBorderTwoGroupbox.HeaderImageIndex = -1
        Me.uiBorderTwoGroupbox.HeaderImageKey = ""
        Me.uiBorderTwoGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiBorderTwoGroupbox.HeaderText = "Border Two"
        Me.uiBorderTwoGroupbox.Location = New System.Drawing.Point(495, 3)
        Me.uiBorderTwoGroupbox.Name = "uiBorderTwoGroupbox"
        Me.uiBorderTwoGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderTwoGroupbox.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiBorderTwoGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiBorderTwoGroupbox.Size = New System.Drawing.Size(299, 228)
        Me.uiBorderTwoGroupbox.TabIndex = 2
        Me.uiBorderTwoGroupbox.Text = "Border Two"
        '
        'uiBorderColorChooseColorButton2
        '
        Me.uiBorderColorChooseColorButton2.Location = New System.Drawing.Point(13, 166)
        Me.uiBorderColorChooseColorButton2.Name = "uiBorderColorChooseColorButton2"
        Me.uiBorderColorChooseColorButton2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiBorderColorChooseColorButton2.Size = New System.Drawing.Size(153, 51)
        Me.uiBorderColorChooseColorButton2.TabIndex = 1
        Me.uiBorderColorChooseColorButton2.Text = "Choose Border Colour"
        Me.uiBorderColorChooseColorButton2.TextWrap = True
        '
        'uiSizeRightTextbox2
        '
        Me.uiSizeRightTextbox2.Location = New System.Drawing.Point(182, 197)
        Me.uiSizeRightTextbox2.MaxLength = 3
        Me.uiSizeRightTextbox2.Name = "uiSizeRightTextbox2"
        Me.uiSizeRightTextbox2.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeRightTextbox2.TabIndex = 9
        Me.uiSizeRightTextbox2.TabStop = False
        Me.uiSizeRightTextbox2.Text = "0"
        Me.uiSizeRightTextbox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiBorderColorFillPreviewControl2
        '
        Me.uiBorderColorFillPreviewControl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiBorderColorFillPreviewControl2.Location = New System.Drawing.Point(13, 32)
        Me.uiBorderColorFillPreviewControl2.Name = "uiBorderColorFillPreviewControl2"
        Me.uiBorderColorFillPreviewControl2.SelectedFill = Nothing
        Me.uiBorderColorFillPreviewControl2.Size = New System.Drawing.Size(153, 126)
        Me.uiBorderColorFillPreviewControl2.TabIndex = 0
        '
        'uiSizeLeftTextbox2
        '
        Me.uiSizeLeftTextbox2.Location = New System.Drawing.Point(182, 147)
        Me.uiSizeLeftTextbox2.MaxLength = 3
        Me.uiSizeLeftTextbox2.Name = "uiSizeLeftTextbox2"
        Me.uiSizeLeftTextbox2.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeLeftTextbox2.TabIndex = 7
        Me.uiSizeLeftTextbox2.TabStop = False
        Me.uiSizeLeftTextbox2.Text = "0"
        Me.uiSizeLeftTextbox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeRightLabel2
        '
        Me.uiSizeRightLabel2.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeRightLabel2.Location = New System.Drawing.Point(182, 173)
        Me.uiSizeRightLabel2.Name = "uiSizeRightLabel2"
        Me.uiSizeRightLabel2.Size = New System.Drawing.Size(70, 18)
        Me.uiSizeRightLabel2.TabIndex = 8
        Me.uiSizeRightLabel2.Text = "Right (Pixels)"
        '
        'uiSizeLeftLabel2
        '
        Me.uiSizeLeftLabel2.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeLeftLabel2.Location = New System.Drawing.Point(182, 123)
        Me.uiSizeLeftLabel2.Name = "uiSizeLeftLabel2"
        Me.uiSizeLeftLabel2.Size = New System.Drawing.Size(63, 18)
        Me.uiSizeLeftLabel2.TabIndex = 6
        Me.uiSizeLeftLabel2.Text = "Left (Pixels)"
        '
        'uiSizeBottomTextbox2
        '
        Me.uiSizeBottomTextbox2.Location = New System.Drawing.Point(182, 97)
        Me.uiSizeBottomTextbox2.MaxLength = 3
        Me.uiSizeBottomTextbox2.Name = "uiSizeBottomTextbox2"
        Me.uiSizeBottomTextbox2.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeBottomTextbox2.TabIndex = 5
        Me.uiSizeBottomTextbox2.TabStop = False
        Me.uiSizeBottomTextbox2.Text = "0"
        Me.uiSizeBottomTextbox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeBottomLabel2
        '
        Me.uiSizeBottomLabel2.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeBottomLabel2.Location = New System.Drawing.Point(182, 73)
        Me.uiSizeBottomLabel2.Name = "uiSizeBottomLabel2"
        Me.uiSizeBottomLabel2.Size = New System.Drawing.Size(81, 18)
        Me.uiSizeBottomLabel2.TabIndex = 4
        Me.uiSizeBottomLabel2.Text = "Bottom (Pixels)"
        '
        'uiSizeTopTextbox2
        '
        Me.uiSizeTopTextbox2.Location = New System.Drawing.Point(182, 47)
        Me.uiSizeTopTextbox2.MaxLength = 3
        Me.uiSizeTopTextbox2.Name = "uiSizeTopTextbox2"
        Me.uiSizeTopTextbox2.Size = New System.Drawing.Size(100, 20)
        Me.uiSizeTopTextbox2.TabIndex = 3
        Me.uiSizeTopTextbox2.TabStop = False
        Me.uiSizeTopTextbox2.Text = "0"
        Me.uiSizeTopTextbox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiSizeTopLabel2
        '
        Me.uiSizeTopLabel2.BackColor = System.Drawing.Color.Transparent
        Me.uiSizeTopLabel2.Location = New System.Drawing.Point(182, 23)
        Me.uiSizeTopLabel2.Name = "uiSizeTopLabel2"
        Me.uiSizeTopLabel2.Size = New System.Drawing.Size(63, 18)
        Me.uiSizeTopLabel2.TabIndex = 2
        Me.uiSizeTopLabel2.Text = "Top (Pixels)"
        '
        'BorderOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "BorderOptionsControl"
        Me.Size = New System.Drawing.Size(817, 248)
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiBorderOptionsGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBorderOptionsGroupbox.ResumeLayout(False)
        Me.uiBorderOptionsGroupbox.PerformLayout()
        CType(Me.uiBorderOptionsTwoBordersRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBorderOptionsOneBorderRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBorderOneGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBorderOneGroupbox.ResumeLayout(False)
        Me.uiBorderOneGroupbox.PerformLayout()
        CType(Me.uiBorderColorChooseColorButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeRightTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeLeftTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeRightLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeLeftLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeBottomTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeBottomLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeTopTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeTopLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBorderTwoGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBorderTwoGroupbox.ResumeLayout(False)
        Me.uiBorderTwoGroupbox.PerformLayout()
        CType(Me.uiBorderColorChooseColorButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeRightTextbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeLeftTextbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeRightLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeLeftLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeBottomTextbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeBottomLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeTopTextbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSizeTopLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiBorderOneGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSizeTopTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeTopLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeRightTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeLeftTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeRightLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeLeftLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeBottomTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeBottomLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiBorderColorChooseColorButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiBorderColorFillPreviewControl As FillPreviewControl
    Friend WithEvents uiBorderTwoGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiSizeRightTextbox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeLeftTextbox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeRightLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeLeftLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeBottomTextbox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeBottomLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSizeTopTextbox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiSizeTopLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiBorderColorChooseColorButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiBorderColorFillPreviewControl2 As FillPreviewControl
    Friend WithEvents uiBorderOptionsGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiBorderOptionsTwoBordersRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiBorderOptionsOneBorderRadiobutton As Telerik.WinControls.UI.RadRadioButton
End Class
