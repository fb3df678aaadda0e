<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CroppingOptionsControl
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
        Me.uiCropAreaGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiAreaHeightTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaWidthTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaHeightLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaWidthLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaYCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaYCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaXCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaXCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiVisuallySetCropAreaButton = New Telerik.WinControls.UI.RadButton()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiCropAreaGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCropAreaGroupbox.SuspendLayout()
        CType(Me.uiAreaHeightTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaWidthTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaHeightLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaWidthLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaYCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaYCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaXCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaXCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiVisuallySetCropAreaButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(577, 242)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiCropAreaGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiVisuallySetCropAreaButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(577, 242)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiCropAreaGroupbox
        '
        Me.uiCropAreaGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaHeightTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaWidthTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaHeightLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaWidthLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaYCoordinateTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaYCoordinateLabel)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaXCoordinateTextbox)
        Me.uiCropAreaGroupbox.Controls.Add(Me.uiAreaXCoordinateLabel)
        Me.uiCropAreaGroupbox.FooterImageIndex = -1
        Me.uiCropAreaGroupbox.FooterImageKey = ""
        Me.uiCropAreaGroupbox.HeaderImageIndex = -1
        Me.uiCropAreaGroupbox.HeaderImageKey = ""
        Me.uiCropAreaGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiCropAreaGroupbox.HeaderText = "Enter Crop Area"
        Me.uiCropAreaGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiCropAreaGroupbox.Name = "uiCropAreaGroupbox"
        Me.uiCropAreaGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiCropAreaGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiCropAreaGroupbox.Size = New System.Drawing.Size(200, 226)
        Me.uiCropAreaGroupbox.TabIndex = 0
        Me.uiCropAreaGroupbox.Text = "Enter Crop Area"
        '
        'uiAreaHeightTextbox
        '
        Me.uiAreaHeightTextbox.Location = New System.Drawing.Point(13, 197)
        Me.uiAreaHeightTextbox.MaxLength = 4
        Me.uiAreaHeightTextbox.Name = "uiAreaHeightTextbox"
        Me.uiAreaHeightTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaHeightTextbox.TabIndex = 7
        Me.uiAreaHeightTextbox.TabStop = False
        Me.uiAreaHeightTextbox.Text = "100"
        Me.uiAreaHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaWidthTextbox
        '
        Me.uiAreaWidthTextbox.Location = New System.Drawing.Point(13, 147)
        Me.uiAreaWidthTextbox.MaxLength = 4
        Me.uiAreaWidthTextbox.Name = "uiAreaWidthTextbox"
        Me.uiAreaWidthTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaWidthTextbox.TabIndex = 5
        Me.uiAreaWidthTextbox.TabStop = False
        Me.uiAreaWidthTextbox.Text = "100"
        Me.uiAreaWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaHeightLabel
        '
        Me.uiAreaHeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaHeightLabel.Location = New System.Drawing.Point(13, 173)
        Me.uiAreaHeightLabel.Name = "uiAreaHeightLabel"
        Me.uiAreaHeightLabel.Size = New System.Drawing.Size(78, 18)
        Me.uiAreaHeightLabel.TabIndex = 6
        Me.uiAreaHeightLabel.Text = "Height (Pixels)"
        '
        'uiAreaWidthLabel
        '
        Me.uiAreaWidthLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaWidthLabel.Location = New System.Drawing.Point(13, 123)
        Me.uiAreaWidthLabel.Name = "uiAreaWidthLabel"
        Me.uiAreaWidthLabel.Size = New System.Drawing.Size(74, 18)
        Me.uiAreaWidthLabel.TabIndex = 4
        Me.uiAreaWidthLabel.Text = "Width (Pixels)"
        '
        'uiAreaYCoordinateTextbox
        '
        Me.uiAreaYCoordinateTextbox.Location = New System.Drawing.Point(13, 97)
        Me.uiAreaYCoordinateTextbox.MaxLength = 4
        Me.uiAreaYCoordinateTextbox.Name = "uiAreaYCoordinateTextbox"
        Me.uiAreaYCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaYCoordinateTextbox.TabIndex = 3
        Me.uiAreaYCoordinateTextbox.TabStop = False
        Me.uiAreaYCoordinateTextbox.Text = "0"
        Me.uiAreaYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaYCoordinateLabel
        '
        Me.uiAreaYCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaYCoordinateLabel.Location = New System.Drawing.Point(13, 73)
        Me.uiAreaYCoordinateLabel.Name = "uiAreaYCoordinateLabel"
        Me.uiAreaYCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiAreaYCoordinateLabel.TabIndex = 2
        Me.uiAreaYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiAreaXCoordinateTextbox
        '
        Me.uiAreaXCoordinateTextbox.Location = New System.Drawing.Point(13, 47)
        Me.uiAreaXCoordinateTextbox.MaxLength = 4
        Me.uiAreaXCoordinateTextbox.Name = "uiAreaXCoordinateTextbox"
        Me.uiAreaXCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaXCoordinateTextbox.TabIndex = 1
        Me.uiAreaXCoordinateTextbox.TabStop = False
        Me.uiAreaXCoordinateTextbox.Text = "0"
        Me.uiAreaXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaXCoordinateLabel
        '
        Me.uiAreaXCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaXCoordinateLabel.Location = New System.Drawing.Point(13, 23)
        Me.uiAreaXCoordinateLabel.Name = "uiAreaXCoordinateLabel"
        Me.uiAreaXCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiAreaXCoordinateLabel.TabIndex = 0
        Me.uiAreaXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiVisuallySetCropAreaButton
        '
        Me.uiVisuallySetCropAreaButton.AutoSize = True
        Me.uiVisuallySetCropAreaButton.Location = New System.Drawing.Point(209, 3)
        Me.uiVisuallySetCropAreaButton.MinimumSize = New System.Drawing.Size(142, 28)
        Me.uiVisuallySetCropAreaButton.Name = "uiVisuallySetCropAreaButton"
        Me.uiVisuallySetCropAreaButton.RootElement.MinSize = New System.Drawing.Size(142, 28)
        Me.uiVisuallySetCropAreaButton.Size = New System.Drawing.Size(142, 28)
        Me.uiVisuallySetCropAreaButton.TabIndex = 1
        Me.uiVisuallySetCropAreaButton.Text = "Visually Set Crop Area"
        '
        'uiErrorProvider
        '
        Me.uiErrorProvider.ContainerControl = Me
        '
        'CroppingOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "CroppingOptionsControl"
        Me.Size = New System.Drawing.Size(577, 242)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        CType(Me.uiCropAreaGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCropAreaGroupbox.ResumeLayout(False)
        Me.uiCropAreaGroupbox.PerformLayout()
        CType(Me.uiAreaHeightTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaWidthTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaHeightLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaWidthLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaYCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaYCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaXCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaXCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiVisuallySetCropAreaButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiCropAreaGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiAreaHeightTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaWidthTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaHeightLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaWidthLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaYCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaYCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaXCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaXCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiErrorProvider As ErrorProvider
    Friend WithEvents uiVisuallySetCropAreaButton As Telerik.WinControls.UI.RadButton

End Class
