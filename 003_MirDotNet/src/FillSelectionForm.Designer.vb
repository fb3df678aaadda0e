<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FillSelectionForm
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FillSelectionForm))
        Me.uiFillStyleGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFillStyleRadialGradientRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFillStyleLinearGradientRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFillStyleHatchedRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFillStyleSolidRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiHatchStyleGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiHatchStyleListbox = New Telerik.WinControls.UI.RadListControl()
        Me.uiLinearGradientStyleGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiLinearGradientStyleGradientAngleNumericUpDown = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiLinearGradientStyleGradientAngleLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uiColourOneGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiColourOnePickColourButton = New Telerik.WinControls.UI.RadButton()
        Me.uiColourOnePreviewLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiColourTwoGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiColourTwoPickColourButton = New Telerik.WinControls.UI.RadButton()
        Me.uiColourTwoPreviewLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiFillPreviewGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFillPreviewControl = New MirDotNet.FillPreviewControl()
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.uiFillStyleGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFillStyleGroupbox.SuspendLayout()
        CType(Me.uiFillStyleRadialGradientRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFillStyleLinearGradientRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFillStyleHatchedRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFillStyleSolidRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiHatchStyleGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiHatchStyleGroupbox.SuspendLayout()
        CType(Me.uiHatchStyleListbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiLinearGradientStyleGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiLinearGradientStyleGroupbox.SuspendLayout()
        CType(Me.uiLinearGradientStyleGradientAngleNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiLinearGradientStyleGradientAngleLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiColourOneGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiColourOneGroupbox.SuspendLayout()
        CType(Me.uiColourOnePickColourButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiColourOnePreviewLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiColourTwoGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiColourTwoGroupbox.SuspendLayout()
        CType(Me.uiColourTwoPickColourButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiColourTwoPreviewLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFillPreviewGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFillPreviewGroupbox.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFillStyleGroupbox
        '
        Me.uiFillStyleGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleRadialGradientRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleLinearGradientRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleHatchedRadiobutton)
        Me.uiFillStyleGroupbox.Controls.Add(Me.uiFillStyleSolidRadiobutton)
        Me.uiFillStyleGroupbox.FooterImageIndex = -1
        Me.uiFillStyleGroupbox.FooterImageKey = ""
        Me.uiFillStyleGroupbox.HeaderImageIndex = -1
        Me.uiFillStyleGroupbox.HeaderImageKey = ""
        Me.uiFillStyleGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFillStyleGroupbox.HeaderText = "Fill Style"
        Me.uiFillStyleGroupbox.Location = New System.Drawing.Point(13, 13)
        Me.uiFillStyleGroupbox.Name = "uiFillStyleGroupbox"
        Me.uiFillStyleGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFillStyleGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFillStyleGroupbox.Size = New System.Drawing.Size(192, 127)
        Me.uiFillStyleGroupbox.TabIndex = 0
        Me.uiFillStyleGroupbox.Text = "Fill Style"
        '
        'uiFillStyleRadialGradientRadiobutton
        '
        Me.uiFillStyleRadialGradientRadiobutton.AutoSize = True
        Me.uiFillStyleRadialGradientRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFillStyleRadialGradientRadiobutton.Location = New System.Drawing.Point(13, 95)
        Me.uiFillStyleRadialGradientRadiobutton.Name = "uiFillStyleRadialGradientRadiobutton"
        Me.uiFillStyleRadialGradientRadiobutton.Size = New System.Drawing.Size(97, 18)
        Me.uiFillStyleRadialGradientRadiobutton.TabIndex = 1
        Me.uiFillStyleRadialGradientRadiobutton.Text = "Radial Gradient"
        Me.uiFillStyleRadialGradientRadiobutton.Visible = False
        '
        'uiFillStyleLinearGradientRadiobutton
        '
        Me.uiFillStyleLinearGradientRadiobutton.AutoSize = True
        Me.uiFillStyleLinearGradientRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFillStyleLinearGradientRadiobutton.Location = New System.Drawing.Point(13, 71)
        Me.uiFillStyleLinearGradientRadiobutton.Name = "uiFillStyleLinearGradientRadiobutton"
        Me.uiFillStyleLinearGradientRadiobutton.Size = New System.Drawing.Size(96, 18)
        Me.uiFillStyleLinearGradientRadiobutton.TabIndex = 1
        Me.uiFillStyleLinearGradientRadiobutton.Text = "Linear Gradient"
        '
        'uiFillStyleHatchedRadiobutton
        '
        Me.uiFillStyleHatchedRadiobutton.AutoSize = True
        Me.uiFillStyleHatchedRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFillStyleHatchedRadiobutton.Location = New System.Drawing.Point(13, 47)
        Me.uiFillStyleHatchedRadiobutton.Name = "uiFillStyleHatchedRadiobutton"
        Me.uiFillStyleHatchedRadiobutton.Size = New System.Drawing.Size(62, 18)
        Me.uiFillStyleHatchedRadiobutton.TabIndex = 1
        Me.uiFillStyleHatchedRadiobutton.Text = "Hatched"
        '
        'uiFillStyleSolidRadiobutton
        '
        Me.uiFillStyleSolidRadiobutton.AutoSize = True
        Me.uiFillStyleSolidRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFillStyleSolidRadiobutton.Location = New System.Drawing.Point(13, 23)
        Me.uiFillStyleSolidRadiobutton.Name = "uiFillStyleSolidRadiobutton"
        Me.uiFillStyleSolidRadiobutton.Size = New System.Drawing.Size(45, 18)
        Me.uiFillStyleSolidRadiobutton.TabIndex = 0
        Me.uiFillStyleSolidRadiobutton.TabStop = True
        Me.uiFillStyleSolidRadiobutton.Text = "Solid"
        Me.uiFillStyleSolidRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uiHatchStyleGroupbox
        '
        Me.uiHatchStyleGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiHatchStyleGroupbox.Controls.Add(Me.uiHatchStyleListbox)
        Me.uiHatchStyleGroupbox.FooterImageIndex = -1
        Me.uiHatchStyleGroupbox.FooterImageKey = ""
        Me.uiHatchStyleGroupbox.HeaderImageIndex = -1
        Me.uiHatchStyleGroupbox.HeaderImageKey = ""
        Me.uiHatchStyleGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiHatchStyleGroupbox.HeaderText = "Hatch Style"
        Me.uiHatchStyleGroupbox.Location = New System.Drawing.Point(211, 13)
        Me.uiHatchStyleGroupbox.Name = "uiHatchStyleGroupbox"
        Me.uiHatchStyleGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiHatchStyleGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiHatchStyleGroupbox.Size = New System.Drawing.Size(211, 127)
        Me.uiHatchStyleGroupbox.TabIndex = 1
        Me.uiHatchStyleGroupbox.Text = "Hatch Style"
        '
        'uiHatchStyleListbox
        '
        Me.uiHatchStyleListbox.CaseSensitiveSort = True
        Me.uiHatchStyleListbox.ItemHeight = 18
        Me.uiHatchStyleListbox.Location = New System.Drawing.Point(13, 23)
        Me.uiHatchStyleListbox.Name = "uiHatchStyleListbox"
        Me.uiHatchStyleListbox.Size = New System.Drawing.Size(185, 91)
        Me.uiHatchStyleListbox.TabIndex = 0
        '
        'uiLinearGradientStyleGroupbox
        '
        Me.uiLinearGradientStyleGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiLinearGradientStyleGroupbox.Controls.Add(Me.uiLinearGradientStyleGradientAngleNumericUpDown)
        Me.uiLinearGradientStyleGroupbox.Controls.Add(Me.uiLinearGradientStyleGradientAngleLabel)
        Me.uiLinearGradientStyleGroupbox.FooterImageIndex = -1
        Me.uiLinearGradientStyleGroupbox.FooterImageKey = ""
        Me.uiLinearGradientStyleGroupbox.HeaderImageIndex = -1
        Me.uiLinearGradientStyleGroupbox.HeaderImageKey = ""
        Me.uiLinearGradientStyleGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiLinearGradientStyleGroupbox.HeaderText = "Linear Gradient Style"
        Me.uiLinearGradientStyleGroupbox.Location = New System.Drawing.Point(428, 13)
        Me.uiLinearGradientStyleGroupbox.Name = "uiLinearGradientStyleGroupbox"
        Me.uiLinearGradientStyleGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiLinearGradientStyleGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiLinearGradientStyleGroupbox.Size = New System.Drawing.Size(170, 127)
        Me.uiLinearGradientStyleGroupbox.TabIndex = 2
        Me.uiLinearGradientStyleGroupbox.Text = "Linear Gradient Style"
        '
        'uiLinearGradientStyleGradientAngleNumericUpDown
        '
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Location = New System.Drawing.Point(13, 47)
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Name = "uiLinearGradientStyleGradientAngleNumericUpDown"
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.ShowBorder = True
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.Size = New System.Drawing.Size(100, 20)
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.TabIndex = 1
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.TabStop = False
        Me.uiLinearGradientStyleGradientAngleNumericUpDown.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiLinearGradientStyleGradientAngleLabel
        '
        Me.uiLinearGradientStyleGradientAngleLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiLinearGradientStyleGradientAngleLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiLinearGradientStyleGradientAngleLabel.Name = "uiLinearGradientStyleGradientAngleLabel"
        Me.uiLinearGradientStyleGradientAngleLabel.Size = New System.Drawing.Size(81, 18)
        Me.uiLinearGradientStyleGradientAngleLabel.TabIndex = 0
        Me.uiLinearGradientStyleGradientAngleLabel.Text = "Gradient Angle"
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(613, 13)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(130, 28)
        Me.uiOkButton.TabIndex = 3
        Me.uiOkButton.Text = "OK"
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(613, 47)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(130, 28)
        Me.uiCancelButton.TabIndex = 4
        Me.uiCancelButton.Text = "Cancel"
        '
        'uiColourOneGroupbox
        '
        Me.uiColourOneGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiColourOneGroupbox.Controls.Add(Me.uiColourOnePickColourButton)
        Me.uiColourOneGroupbox.Controls.Add(Me.uiColourOnePreviewLabel)
        Me.uiColourOneGroupbox.FooterImageIndex = -1
        Me.uiColourOneGroupbox.FooterImageKey = ""
        Me.uiColourOneGroupbox.HeaderImageIndex = -1
        Me.uiColourOneGroupbox.HeaderImageKey = ""
        Me.uiColourOneGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiColourOneGroupbox.HeaderText = "Colour 1"
        Me.uiColourOneGroupbox.Location = New System.Drawing.Point(13, 146)
        Me.uiColourOneGroupbox.Name = "uiColourOneGroupbox"
        Me.uiColourOneGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiColourOneGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiColourOneGroupbox.Size = New System.Drawing.Size(192, 190)
        Me.uiColourOneGroupbox.TabIndex = 5
        Me.uiColourOneGroupbox.Text = "Colour 1"
        '
        'uiColourOnePickColourButton
        '
        Me.uiColourOnePickColourButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiColourOnePickColourButton.Location = New System.Drawing.Point(13, 126)
        Me.uiColourOnePickColourButton.Name = "uiColourOnePickColourButton"
        Me.uiColourOnePickColourButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiColourOnePickColourButton.Size = New System.Drawing.Size(163, 51)
        Me.uiColourOnePickColourButton.TabIndex = 2
        Me.uiColourOnePickColourButton.Text = "Pick Colour"
        Me.uiColourOnePickColourButton.TextWrap = True
        '
        'uiColourOnePreviewLabel
        '
        Me.uiColourOnePreviewLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiColourOnePreviewLabel.AutoSize = False
        Me.uiColourOnePreviewLabel.BackColor = System.Drawing.Color.White
        Me.uiColourOnePreviewLabel.BorderVisible = True
        Me.uiColourOnePreviewLabel.Location = New System.Drawing.Point(14, 24)
        Me.uiColourOnePreviewLabel.Name = "uiColourOnePreviewLabel"
        Me.uiColourOnePreviewLabel.Size = New System.Drawing.Size(165, 96)
        Me.uiColourOnePreviewLabel.TabIndex = 0
        '
        'uiColourTwoGroupbox
        '
        Me.uiColourTwoGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiColourTwoGroupbox.Controls.Add(Me.uiColourTwoPickColourButton)
        Me.uiColourTwoGroupbox.Controls.Add(Me.uiColourTwoPreviewLabel)
        Me.uiColourTwoGroupbox.FooterImageIndex = -1
        Me.uiColourTwoGroupbox.FooterImageKey = ""
        Me.uiColourTwoGroupbox.HeaderImageIndex = -1
        Me.uiColourTwoGroupbox.HeaderImageKey = ""
        Me.uiColourTwoGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiColourTwoGroupbox.HeaderText = "Colour 2"
        Me.uiColourTwoGroupbox.Location = New System.Drawing.Point(211, 146)
        Me.uiColourTwoGroupbox.Name = "uiColourTwoGroupbox"
        Me.uiColourTwoGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiColourTwoGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiColourTwoGroupbox.Size = New System.Drawing.Size(192, 190)
        Me.uiColourTwoGroupbox.TabIndex = 6
        Me.uiColourTwoGroupbox.Text = "Colour 2"
        '
        'uiColourTwoPickColourButton
        '
        Me.uiColourTwoPickColourButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiColourTwoPickColourButton.Location = New System.Drawing.Point(14, 126)
        Me.uiColourTwoPickColourButton.Name = "uiColourTwoPickColourButton"
        Me.uiColourTwoPickColourButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiColourTwoPickColourButton.Size = New System.Drawing.Size(165, 51)
        Me.uiColourTwoPickColourButton.TabIndex = 2
        Me.uiColourTwoPickColourButton.Text = "Pick Colour"
        Me.uiColourTwoPickColourButton.TextWrap = True
        '
        'uiColourTwoPreviewLabel
        '
        Me.uiColourTwoPreviewLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiColourTwoPreviewLabel.AutoSize = False
        Me.uiColourTwoPreviewLabel.BackColor = System.Drawing.Color.White
        Me.uiColourTwoPreviewLabel.BorderVisible = True
        Me.uiColourTwoPreviewLabel.Location = New System.Drawing.Point(14, 24)
        Me.uiColourTwoPreviewLabel.Name = "uiColourTwoPreviewLabel"
        Me.uiColourTwoPreviewLabel.Size = New System.Drawing.Size(165, 96)
        Me.uiColourTwoPreviewLabel.TabIndex = 0
        '
        'uiFillPreviewGroupbox
        '
        Me.uiFillPreviewGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFillPreviewGroupbox.Controls.Add(Me.uiFillPreviewControl)
        Me.uiFillPreviewGroupbox.FooterImageIndex = -1
        Me.uiFillPreviewGroupbox.FooterImageKey = ""
        Me.uiFillPreviewGroupbox.HeaderImageIndex = -1
        Me.uiFillPreviewGroupbox.HeaderImageKey = ""
        Me.uiFillPreviewGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFillPreviewGroupbox.HeaderText = "Preview"
        Me.uiFillPreviewGroupbox.Location = New System.Drawing.Point(409, 146)
        Me.uiFillPreviewGroupbox.Name = "uiFillPreviewGroupbox"
        Me.uiFillPreviewGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFillPreviewGroupbox.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiFillPreviewGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFillPreviewGroupbox.Size = New System.Drawing.Size(189, 190)
        Me.uiFillPreviewGroupbox.TabIndex = 7
        Me.uiFillPreviewGroupbox.Text = "Preview"
        '
        'uiFillPreviewControl
        '
        Me.uiFillPreviewControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiFillPreviewControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiFillPreviewControl.Location = New System.Drawing.Point(13, 23)
        Me.uiFillPreviewControl.Name = "uiFillPreviewControl"
        Me.uiFillPreviewControl.SelectedFill = Nothing
        Me.uiFillPreviewControl.Size = New System.Drawing.Size(163, 154)
        Me.uiFillPreviewControl.TabIndex = 0
        '
        'FillSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 348)
        Me.Controls.Add(Me.uiFillPreviewGroupbox)
        Me.Controls.Add(Me.uiColourTwoGroupbox)
        Me.Controls.Add(Me.uiColourOneGroupbox)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiLinearGradientStyleGroupbox)
        Me.Controls.Add(Me.uiHatchStyleGroupbox)
        Me.Controls.Add(Me.uiFillStyleGroupbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FillSelectionForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Fill"
        CType(Me.uiFillStyleGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFillStyleGroupbox.ResumeLayout(False)
        Me.uiFillStyleGroupbox.PerformLayout()
        CType(Me.uiFillStyleRadialGradientRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFillStyleLinearGradientRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFillStyleHatchedRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFillStyleSolidRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiHatchStyleGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiHatchStyleGroupbox.ResumeLayout(False)
        CType(Me.uiHatchStyleListbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiLinearGradientStyleGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiLinearGradientStyleGroupbox.ResumeLayout(False)
        Me.uiLinearGradientStyleGroupbox.PerformLayout()
        CType(Me.uiLinearGradientStyleGradientAngleNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiLinearGradientStyleGradientAngleLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiColourOneGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiColourOneGroupbox.ResumeLayout(False)
        CType(Me.uiColourOnePickColourButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiColourOnePreviewLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiColourTwoGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiColourTwoGroupbox.ResumeLayout(False)
        CType(Me.uiColourTwoPickColourButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiColourTwoPreviewLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFillPreviewGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFillPreviewGroupbox.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFillStyleGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFillStyleSolidRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFillStyleRadialGradientRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFillStyleLinearGradientRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFillStyleHatchedRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiHatchStyleGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiHatchStyleListbox As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uiLinearGradientStyleGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiLinearGradientStyleGradientAngleLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiLinearGradientStyleGradientAngleNumericUpDown As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiColourOneGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiColourOnePreviewLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiColourOnePickColourButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiColourTwoGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiColourTwoPickColourButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiColourTwoPreviewLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiFillPreviewGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFillPreviewControl As FillPreviewControl
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider
End Class
