<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CropAreaSelectionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CropAreaSelectionForm))
        Me.uiCropInformationPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiAreaHeightTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaWidthTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaYCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaXCoordinateTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiAreaHeightLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaWidthLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaYCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAreaXCoordinateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uiImageAreaPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiImagePictureBox = New System.Windows.Forms.PictureBox()
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.uiCropInformationPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCropInformationPanel.SuspendLayout()
        CType(Me.uiAreaHeightTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaWidthTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaYCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaXCoordinateTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaHeightLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaWidthLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaYCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAreaXCoordinateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiImageAreaPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiImageAreaPanel.SuspendLayout()
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiCropInformationPanel
        '
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaHeightTextbox)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaWidthTextbox)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaYCoordinateTextbox)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaXCoordinateTextbox)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaHeightLabel)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaWidthLabel)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaYCoordinateLabel)
        Me.uiCropInformationPanel.Controls.Add(Me.uiAreaXCoordinateLabel)
        Me.uiCropInformationPanel.Controls.Add(Me.uiCancelButton)
        Me.uiCropInformationPanel.Controls.Add(Me.uiOkButton)
        Me.uiCropInformationPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uiCropInformationPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiCropInformationPanel.Name = "uiCropInformationPanel"
        Me.uiCropInformationPanel.Size = New System.Drawing.Size(780, 61)
        Me.uiCropInformationPanel.TabIndex = 0
        '
        'uiAreaHeightTextbox
        '
        Me.uiAreaHeightTextbox.Location = New System.Drawing.Point(390, 35)
        Me.uiAreaHeightTextbox.Name = "uiAreaHeightTextbox"
        Me.uiAreaHeightTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaHeightTextbox.TabIndex = 7
        Me.uiAreaHeightTextbox.TabStop = False
        Me.uiAreaHeightTextbox.Text = "0"
        Me.uiAreaHeightTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaWidthTextbox
        '
        Me.uiAreaWidthTextbox.Location = New System.Drawing.Point(270, 35)
        Me.uiAreaWidthTextbox.Name = "uiAreaWidthTextbox"
        Me.uiAreaWidthTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaWidthTextbox.TabIndex = 5
        Me.uiAreaWidthTextbox.TabStop = False
        Me.uiAreaWidthTextbox.Text = "0"
        Me.uiAreaWidthTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaYCoordinateTextbox
        '
        Me.uiAreaYCoordinateTextbox.Location = New System.Drawing.Point(144, 35)
        Me.uiAreaYCoordinateTextbox.Name = "uiAreaYCoordinateTextbox"
        Me.uiAreaYCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaYCoordinateTextbox.TabIndex = 3
        Me.uiAreaYCoordinateTextbox.TabStop = False
        Me.uiAreaYCoordinateTextbox.Text = "0"
        Me.uiAreaYCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaXCoordinateTextbox
        '
        Me.uiAreaXCoordinateTextbox.Location = New System.Drawing.Point(13, 35)
        Me.uiAreaXCoordinateTextbox.Name = "uiAreaXCoordinateTextbox"
        Me.uiAreaXCoordinateTextbox.Size = New System.Drawing.Size(100, 20)
        Me.uiAreaXCoordinateTextbox.TabIndex = 1
        Me.uiAreaXCoordinateTextbox.TabStop = False
        Me.uiAreaXCoordinateTextbox.Text = "0"
        Me.uiAreaXCoordinateTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uiAreaHeightLabel
        '
        Me.uiAreaHeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaHeightLabel.Location = New System.Drawing.Point(390, 12)
        Me.uiAreaHeightLabel.Name = "uiAreaHeightLabel"
        Me.uiAreaHeightLabel.Size = New System.Drawing.Size(78, 18)
        Me.uiAreaHeightLabel.TabIndex = 6
        Me.uiAreaHeightLabel.Text = "Height (Pixels)"
        '
        'uiAreaWidthLabel
        '
        Me.uiAreaWidthLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaWidthLabel.Location = New System.Drawing.Point(270, 12)
        Me.uiAreaWidthLabel.Name = "uiAreaWidthLabel"
        Me.uiAreaWidthLabel.Size = New System.Drawing.Size(74, 18)
        Me.uiAreaWidthLabel.TabIndex = 4
        Me.uiAreaWidthLabel.Text = "Width (Pixels)"
        '
        'uiAreaYCoordinateLabel
        '
        Me.uiAreaYCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaYCoordinateLabel.Location = New System.Drawing.Point(144, 12)
        Me.uiAreaYCoordinateLabel.Name = "uiAreaYCoordinateLabel"
        Me.uiAreaYCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiAreaYCoordinateLabel.TabIndex = 2
        Me.uiAreaYCoordinateLabel.Text = "Y Coordinate (Pixels)"
        '
        'uiAreaXCoordinateLabel
        '
        Me.uiAreaXCoordinateLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAreaXCoordinateLabel.Location = New System.Drawing.Point(13, 12)
        Me.uiAreaXCoordinateLabel.Name = "uiAreaXCoordinateLabel"
        Me.uiAreaXCoordinateLabel.Size = New System.Drawing.Size(109, 18)
        Me.uiAreaXCoordinateLabel.TabIndex = 0
        Me.uiAreaXCoordinateLabel.Text = "X Coordinate (Pixels)"
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(502, 27)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(130, 28)
        Me.uiCancelButton.TabIndex = 8
        Me.uiCancelButton.Text = "Cancel"
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(638, 27)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(130, 28)
        Me.uiOkButton.TabIndex = 9
        Me.uiOkButton.Text = "OK"
        '
        'uiImageAreaPanel
        '
        Me.uiImageAreaPanel.Controls.Add(Me.uiImagePictureBox)
        Me.uiImageAreaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageAreaPanel.Location = New System.Drawing.Point(0, 61)
        Me.uiImageAreaPanel.Name = "uiImageAreaPanel"
        Me.uiImageAreaPanel.Size = New System.Drawing.Size(780, 455)
        Me.uiImageAreaPanel.TabIndex = 1
        '
        'uiImagePictureBox
        '
        Me.uiImagePictureBox.Cursor = System.Windows.Forms.Cursors.Cross
        Me.uiImagePictureBox.Location = New System.Drawing.Point(270, 109)
        Me.uiImagePictureBox.Name = "uiImagePictureBox"
        Me.uiImagePictureBox.Size = New System.Drawing.Size(100, 50)
        Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.uiImagePictureBox.TabIndex = 0
        Me.uiImagePictureBox.TabStop = False
        '
        'CropAreaSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 516)
        Me.Controls.Add(Me.uiImageAreaPanel)
        Me.Controls.Add(Me.uiCropInformationPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(788, 550)
        Me.Name = "CropAreaSelectionForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crop Area Selection"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uiCropInformationPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCropInformationPanel.ResumeLayout(False)
        Me.uiCropInformationPanel.PerformLayout()
        CType(Me.uiAreaHeightTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaWidthTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaYCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaXCoordinateTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaHeightLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaWidthLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaYCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAreaXCoordinateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiImageAreaPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiImageAreaPanel.ResumeLayout(False)
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiCropInformationPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiImageAreaPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiAreaXCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaYCoordinateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaXCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaHeightLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaWidthLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAreaHeightTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaWidthTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiAreaYCoordinateTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider
End Class
