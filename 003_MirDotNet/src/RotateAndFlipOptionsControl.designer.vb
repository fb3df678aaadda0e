<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotateAndFlipOptionsControl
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
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiRotationMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiRotationTwoSeventyRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiRotationOneEightyRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiRotationNinetyRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiRotationNoneRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFlipMethodGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFlipHorizontalVerticalRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFlipVerticalRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFlipHorizontalRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiFlipNoneRadiobutton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiRotationMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiRotationMethodGroupbox.SuspendLayout()
        CType(Me.uiRotationTwoSeventyRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRotationOneEightyRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRotationNinetyRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRotationNoneRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFlipMethodGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFlipMethodGroupbox.SuspendLayout()
        CType(Me.uiFlipHorizontalVerticalRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFlipVerticalRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFlipHorizontalRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFlipNoneRadiobutton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiRotationMethodGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiFlipMethodGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(678, 263)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiRotationMethodGroupbox
        '
        Me.uiRotationMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationTwoSeventyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationOneEightyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationNinetyRadiobutton)
        Me.uiRotationMethodGroupbox.Controls.Add(Me.uiRotationNoneRadiobutton)
        Me.uiRotationMethodGroupbox.FooterImageIndex = -1
        Me.uiRotationMethodGroupbox.FooterImageKey = ""
        Me.uiRotationMethodGroupbox.HeaderImageIndex = -1
        Me.uiRotationMethodGroupbox.HeaderImageKey = ""
        Me.uiRotationMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiRotationMethodGroupbox.HeaderText = "Rotation Method"
        Me.uiRotationMethodGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiRotationMethodGroupbox.Name = "uiRotationMethodGroupbox"
        Me.uiRotationMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiRotationMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiRotationMethodGroupbox.Size = New System.Drawing.Size(196, 145)
        Me.uiRotationMethodGroupbox.TabIndex = 0
        Me.uiRotationMethodGroupbox.Text = "Rotation Method"
        '
        'uiRotationTwoSeventyRadiobutton
        '
        Me.uiRotationTwoSeventyRadiobutton.AutoSize = True
        Me.uiRotationTwoSeventyRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiRotationTwoSeventyRadiobutton.Location = New System.Drawing.Point(13, 104)
        Me.uiRotationTwoSeventyRadiobutton.Name = "uiRotationTwoSeventyRadiobutton"
        Me.uiRotationTwoSeventyRadiobutton.Size = New System.Drawing.Size(83, 18)
        Me.uiRotationTwoSeventyRadiobutton.TabIndex = 3
        Me.uiRotationTwoSeventyRadiobutton.Text = "270 Degrees"
        '
        'uiRotationOneEightyRadiobutton
        '
        Me.uiRotationOneEightyRadiobutton.AutoSize = True
        Me.uiRotationOneEightyRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiRotationOneEightyRadiobutton.Location = New System.Drawing.Point(13, 80)
        Me.uiRotationOneEightyRadiobutton.Name = "uiRotationOneEightyRadiobutton"
        Me.uiRotationOneEightyRadiobutton.Size = New System.Drawing.Size(83, 18)
        Me.uiRotationOneEightyRadiobutton.TabIndex = 2
        Me.uiRotationOneEightyRadiobutton.Text = "180 Degrees"
        '
        'uiRotationNinetyRadiobutton
        '
        Me.uiRotationNinetyRadiobutton.AutoSize = True
        Me.uiRotationNinetyRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiRotationNinetyRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiRotationNinetyRadiobutton.Name = "uiRotationNinetyRadiobutton"
        Me.uiRotationNinetyRadiobutton.Size = New System.Drawing.Size(77, 18)
        Me.uiRotationNinetyRadiobutton.TabIndex = 1
        Me.uiRotationNinetyRadiobutton.Text = "90 Degrees"
        '
        'uiRotationNoneRadiobutton
        '
        Me.uiRotationNoneRadiobutton.AutoSize = True
        Me.uiRotationNoneRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiRotationNoneRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiRotationNoneRadiobutton.Name = "uiRotationNoneRadiobutton"
        Me.uiRotationNoneRadiobutton.Size = New System.Drawing.Size(48, 18)
        Me.uiRotationNoneRadiobutton.TabIndex = 0
        Me.uiRotationNoneRadiobutton.TabStop = True
        Me.uiRotationNoneRadiobutton.Text = "None"
        Me.uiRotationNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uiFlipMethodGroupbox
        '
        Me.uiFlipMethodGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipHorizontalVerticalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipVerticalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipHorizontalRadiobutton)
        Me.uiFlipMethodGroupbox.Controls.Add(Me.uiFlipNoneRadiobutton)
        Me.uiFlipMethodGroupbox.FooterImageIndex = -1
        Me.uiFlipMethodGroupbox.FooterImageKey = ""
        Me.uiFlipMethodGroupbox.HeaderImageIndex = -1
        Me.uiFlipMethodGroupbox.HeaderImageKey = ""
        Me.uiFlipMethodGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFlipMethodGroupbox.HeaderText = "Flip Method"
        Me.uiFlipMethodGroupbox.Location = New System.Drawing.Point(205, 3)
        Me.uiFlipMethodGroupbox.Name = "uiFlipMethodGroupbox"
        Me.uiFlipMethodGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFlipMethodGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFlipMethodGroupbox.Size = New System.Drawing.Size(196, 145)
        Me.uiFlipMethodGroupbox.TabIndex = 1
        Me.uiFlipMethodGroupbox.Text = "Flip Method"
        '
        'uiFlipHorizontalVerticalRadiobutton
        '
        Me.uiFlipHorizontalVerticalRadiobutton.AutoSize = True
        Me.uiFlipHorizontalVerticalRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFlipHorizontalVerticalRadiobutton.Location = New System.Drawing.Point(13, 104)
        Me.uiFlipHorizontalVerticalRadiobutton.Name = "uiFlipHorizontalVerticalRadiobutton"
        Me.uiFlipHorizontalVerticalRadiobutton.Size = New System.Drawing.Size(134, 18)
        Me.uiFlipHorizontalVerticalRadiobutton.TabIndex = 3
        Me.uiFlipHorizontalVerticalRadiobutton.Text = "Horizontal and Vertical"
        '
        'uiFlipVerticalRadiobutton
        '
        Me.uiFlipVerticalRadiobutton.AutoSize = True
        Me.uiFlipVerticalRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFlipVerticalRadiobutton.Location = New System.Drawing.Point(13, 80)
        Me.uiFlipVerticalRadiobutton.Name = "uiFlipVerticalRadiobutton"
        Me.uiFlipVerticalRadiobutton.Size = New System.Drawing.Size(57, 18)
        Me.uiFlipVerticalRadiobutton.TabIndex = 2
        Me.uiFlipVerticalRadiobutton.Text = "Vertical"
        '
        'uiFlipHorizontalRadiobutton
        '
        Me.uiFlipHorizontalRadiobutton.AutoSize = True
        Me.uiFlipHorizontalRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFlipHorizontalRadiobutton.Location = New System.Drawing.Point(13, 56)
        Me.uiFlipHorizontalRadiobutton.Name = "uiFlipHorizontalRadiobutton"
        Me.uiFlipHorizontalRadiobutton.Size = New System.Drawing.Size(72, 18)
        Me.uiFlipHorizontalRadiobutton.TabIndex = 1
        Me.uiFlipHorizontalRadiobutton.Text = "Horizontal"
        '
        'uiFlipNoneRadiobutton
        '
        Me.uiFlipNoneRadiobutton.AutoSize = True
        Me.uiFlipNoneRadiobutton.BackColor = System.Drawing.Color.Transparent
        Me.uiFlipNoneRadiobutton.Location = New System.Drawing.Point(13, 32)
        Me.uiFlipNoneRadiobutton.Name = "uiFlipNoneRadiobutton"
        Me.uiFlipNoneRadiobutton.Size = New System.Drawing.Size(48, 18)
        Me.uiFlipNoneRadiobutton.TabIndex = 0
        Me.uiFlipNoneRadiobutton.TabStop = True
        Me.uiFlipNoneRadiobutton.Text = "None"
        Me.uiFlipNoneRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(678, 263)
        Me.uiBackRadPanel.TabIndex = 1
        '
        'RotateAndFlipOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "RotateAndFlipOptionsControl"
        Me.Size = New System.Drawing.Size(678, 263)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiRotationMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiRotationMethodGroupbox.ResumeLayout(False)
        Me.uiRotationMethodGroupbox.PerformLayout()
        CType(Me.uiRotationTwoSeventyRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRotationOneEightyRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRotationNinetyRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRotationNoneRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFlipMethodGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFlipMethodGroupbox.ResumeLayout(False)
        Me.uiFlipMethodGroupbox.PerformLayout()
        CType(Me.uiFlipHorizontalVerticalRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFlipVerticalRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFlipHorizontalRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFlipNoneRadiobutton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiRotationMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiRotationTwoSeventyRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiRotationOneEightyRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiRotationNinetyRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiRotationNoneRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFlipMethodGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFlipHorizontalVerticalRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFlipVerticalRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFlipHorizontalRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiFlipNoneRadiobutton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel

End Class
