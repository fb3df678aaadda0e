<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageViewerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageViewerForm))
        Me.uiZoomPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiZoomFactorRadSpinEditor = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiZoomFactorPercentageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiZoomFactorDescriptionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiZoomToFitScreenButton = New Telerik.WinControls.UI.RadButton()
        Me.uiImageAreaPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiImagePictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.uiZoomPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiZoomPanel.SuspendLayout()
        CType(Me.uiZoomFactorRadSpinEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiZoomFactorPercentageLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiZoomFactorDescriptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiZoomToFitScreenButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiImageAreaPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiImageAreaPanel.SuspendLayout()
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiZoomPanel
        '
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorRadSpinEditor)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorPercentageLabel)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomFactorDescriptionLabel)
        Me.uiZoomPanel.Controls.Add(Me.uiZoomToFitScreenButton)
        Me.uiZoomPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uiZoomPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiZoomPanel.Name = "uiZoomPanel"
        Me.uiZoomPanel.Size = New System.Drawing.Size(852, 71)
        Me.uiZoomPanel.TabIndex = 0
        '
        'uiZoomFactorRadSpinEditor
        '
        Me.uiZoomFactorRadSpinEditor.Location = New System.Drawing.Point(12, 36)
        Me.uiZoomFactorRadSpinEditor.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.uiZoomFactorRadSpinEditor.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uiZoomFactorRadSpinEditor.Name = "uiZoomFactorRadSpinEditor"
        '
        '
        '
        Me.uiZoomFactorRadSpinEditor.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uiZoomFactorRadSpinEditor.ShowBorder = True
        Me.uiZoomFactorRadSpinEditor.Size = New System.Drawing.Size(100, 20)
        Me.uiZoomFactorRadSpinEditor.TabIndex = 1
        Me.uiZoomFactorRadSpinEditor.TabStop = False
        Me.uiZoomFactorRadSpinEditor.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.uiZoomFactorRadSpinEditor.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'uiZoomFactorPercentageLabel
        '
        Me.uiZoomFactorPercentageLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiZoomFactorPercentageLabel.Location = New System.Drawing.Point(118, 38)
        Me.uiZoomFactorPercentageLabel.Name = "uiZoomFactorPercentageLabel"
        Me.uiZoomFactorPercentageLabel.Size = New System.Drawing.Size(15, 18)
        Me.uiZoomFactorPercentageLabel.TabIndex = 2
        Me.uiZoomFactorPercentageLabel.Text = "%"
        '
        'uiZoomFactorDescriptionLabel
        '
        Me.uiZoomFactorDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiZoomFactorDescriptionLabel.Location = New System.Drawing.Point(12, 12)
        Me.uiZoomFactorDescriptionLabel.Name = "uiZoomFactorDescriptionLabel"
        Me.uiZoomFactorDescriptionLabel.Size = New System.Drawing.Size(36, 18)
        Me.uiZoomFactorDescriptionLabel.TabIndex = 0
        Me.uiZoomFactorDescriptionLabel.Text = "Zoom"
        '
        'uiZoomToFitScreenButton
        '
        Me.uiZoomToFitScreenButton.AutoSize = True
        Me.uiZoomToFitScreenButton.Location = New System.Drawing.Point(168, 28)
        Me.uiZoomToFitScreenButton.MinimumSize = New System.Drawing.Size(130, 28)
        Me.uiZoomToFitScreenButton.Name = "uiZoomToFitScreenButton"
        Me.uiZoomToFitScreenButton.RootElement.MinSize = New System.Drawing.Size(130, 28)
        Me.uiZoomToFitScreenButton.Size = New System.Drawing.Size(130, 28)
        Me.uiZoomToFitScreenButton.TabIndex = 3
        Me.uiZoomToFitScreenButton.Text = "Zoom To Fit Screen"
        '
        'uiImageAreaPanel
        '
        Me.uiImageAreaPanel.AutoScroll = True
        Me.uiImageAreaPanel.Controls.Add(Me.uiImagePictureBox)
        Me.uiImageAreaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageAreaPanel.Location = New System.Drawing.Point(0, 71)
        Me.uiImageAreaPanel.Name = "uiImageAreaPanel"
        Me.uiImageAreaPanel.Size = New System.Drawing.Size(852, 426)
        Me.uiImageAreaPanel.TabIndex = 1
        '
        'uiImagePictureBox
        '
        Me.uiImagePictureBox.Location = New System.Drawing.Point(376, 188)
        Me.uiImagePictureBox.Name = "uiImagePictureBox"
        Me.uiImagePictureBox.Size = New System.Drawing.Size(100, 50)
        Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.uiImagePictureBox.TabIndex = 1
        Me.uiImagePictureBox.TabStop = False
        '
        'ImageViewerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 497)
        Me.Controls.Add(Me.uiImageAreaPanel)
        Me.Controls.Add(Me.uiZoomPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ImageViewerForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uiZoomPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiZoomPanel.ResumeLayout(False)
        Me.uiZoomPanel.PerformLayout()
        CType(Me.uiZoomFactorRadSpinEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiZoomFactorPercentageLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiZoomFactorDescriptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiZoomToFitScreenButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiImageAreaPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiImageAreaPanel.ResumeLayout(False)
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiZoomPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiZoomFactorDescriptionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiZoomToFitScreenButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiZoomFactorPercentageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiImageAreaPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents uiZoomFactorRadSpinEditor As Telerik.WinControls.UI.RadSpinEditor
End Class
