<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewImageControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewImageControl))
        Me.uiErrorPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiErrorClickToRefreshLinkLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiErrorLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiProcessingPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiEndlessProgressPictureBox = New System.Windows.Forms.PictureBox()
        Me.uiProcessingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOptionsChangedPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiOptionsChangedClickToRefreshLinkLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiOptionsChangedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiNoSelectedImagePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiNoSelectedImageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiImagePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiImagePictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.uiErrorPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiErrorPanel.SuspendLayout()
        CType(Me.uiErrorClickToRefreshLinkLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessingPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiProcessingPanel.SuspendLayout()
        CType(Me.uiEndlessProgressPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessingLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOptionsChangedPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiOptionsChangedPanel.SuspendLayout()
        CType(Me.uiOptionsChangedClickToRefreshLinkLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOptionsChangedLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiNoSelectedImagePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiNoSelectedImagePanel.SuspendLayout()
        CType(Me.uiNoSelectedImageLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiImagePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiImagePanel.SuspendLayout()
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiErrorPanel
        '
        Me.uiErrorPanel.Controls.Add(Me.uiErrorClickToRefreshLinkLabel)
        Me.uiErrorPanel.Controls.Add(Me.uiErrorLabel)
        Me.uiErrorPanel.Location = New System.Drawing.Point(16, 18)
        Me.uiErrorPanel.Name = "uiErrorPanel"
        Me.uiErrorPanel.Size = New System.Drawing.Size(222, 243)
        Me.uiErrorPanel.TabIndex = 0
        '
        'uiErrorClickToRefreshLinkLabel
        '
        Me.uiErrorClickToRefreshLinkLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorClickToRefreshLinkLabel.AutoSize = False
        Me.uiErrorClickToRefreshLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiErrorClickToRefreshLinkLabel.ForeColor = System.Drawing.Color.Red
        Me.uiErrorClickToRefreshLinkLabel.Location = New System.Drawing.Point(10, 169)
        Me.uiErrorClickToRefreshLinkLabel.Name = "uiErrorClickToRefreshLinkLabel"
        Me.uiErrorClickToRefreshLinkLabel.RootElement.ForeColor = System.Drawing.Color.Red
        Me.uiErrorClickToRefreshLinkLabel.Size = New System.Drawing.Size(202, 38)
        Me.uiErrorClickToRefreshLinkLabel.TabIndex = 1
        Me.uiErrorClickToRefreshLinkLabel.Text = "Refresh Preview Image"
        Me.uiErrorClickToRefreshLinkLabel.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'uiErrorLabel
        '
        Me.uiErrorLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorLabel.AutoSize = False
        Me.uiErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.uiErrorLabel.Location = New System.Drawing.Point(10, 10)
        Me.uiErrorLabel.Name = "uiErrorLabel"
        Me.uiErrorLabel.RootElement.ForeColor = System.Drawing.Color.Red
        Me.uiErrorLabel.Size = New System.Drawing.Size(202, 153)
        Me.uiErrorLabel.TabIndex = 0
        Me.uiErrorLabel.Text = "Error Message"
        Me.uiErrorLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiProcessingPanel
        '
        Me.uiProcessingPanel.Controls.Add(Me.uiEndlessProgressPictureBox)
        Me.uiProcessingPanel.Controls.Add(Me.uiProcessingLabel)
        Me.uiProcessingPanel.Location = New System.Drawing.Point(259, 18)
        Me.uiProcessingPanel.Name = "uiProcessingPanel"
        Me.uiProcessingPanel.Size = New System.Drawing.Size(222, 243)
        Me.uiProcessingPanel.TabIndex = 1
        '
        'uiEndlessProgressPictureBox
        '
        Me.uiEndlessProgressPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.uiEndlessProgressPictureBox.Image = CType(resources.GetObject("uiEndlessProgressPictureBox.Image"), System.Drawing.Image)
        Me.uiEndlessProgressPictureBox.Location = New System.Drawing.Point(61, 198)
        Me.uiEndlessProgressPictureBox.Name = "uiEndlessProgressPictureBox"
        Me.uiEndlessProgressPictureBox.Size = New System.Drawing.Size(100, 6)
        Me.uiEndlessProgressPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiEndlessProgressPictureBox.TabIndex = 1
        Me.uiEndlessProgressPictureBox.TabStop = False
        '
        'uiProcessingLabel
        '
        Me.uiProcessingLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiProcessingLabel.AutoSize = False
        Me.uiProcessingLabel.Location = New System.Drawing.Point(10, 10)
        Me.uiProcessingLabel.Name = "uiProcessingLabel"
        Me.uiProcessingLabel.Size = New System.Drawing.Size(202, 153)
        Me.uiProcessingLabel.TabIndex = 0
        Me.uiProcessingLabel.Text = "Processing"
        Me.uiProcessingLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiOptionsChangedPanel
        '
        Me.uiOptionsChangedPanel.Controls.Add(Me.uiOptionsChangedClickToRefreshLinkLabel)
        Me.uiOptionsChangedPanel.Controls.Add(Me.uiOptionsChangedLabel)
        Me.uiOptionsChangedPanel.Location = New System.Drawing.Point(16, 267)
        Me.uiOptionsChangedPanel.Name = "uiOptionsChangedPanel"
        Me.uiOptionsChangedPanel.Size = New System.Drawing.Size(222, 243)
        Me.uiOptionsChangedPanel.TabIndex = 2
        '
        'uiOptionsChangedClickToRefreshLinkLabel
        '
        Me.uiOptionsChangedClickToRefreshLinkLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOptionsChangedClickToRefreshLinkLabel.AutoSize = False
        Me.uiOptionsChangedClickToRefreshLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiOptionsChangedClickToRefreshLinkLabel.ForeColor = System.Drawing.Color.Blue
        Me.uiOptionsChangedClickToRefreshLinkLabel.Location = New System.Drawing.Point(10, 169)
        Me.uiOptionsChangedClickToRefreshLinkLabel.Name = "uiOptionsChangedClickToRefreshLinkLabel"
        Me.uiOptionsChangedClickToRefreshLinkLabel.RootElement.ForeColor = System.Drawing.Color.Blue
        Me.uiOptionsChangedClickToRefreshLinkLabel.Size = New System.Drawing.Size(202, 38)
        Me.uiOptionsChangedClickToRefreshLinkLabel.TabIndex = 1
        Me.uiOptionsChangedClickToRefreshLinkLabel.Text = "Refresh Preview Image"
        Me.uiOptionsChangedClickToRefreshLinkLabel.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'uiOptionsChangedLabel
        '
        Me.uiOptionsChangedLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOptionsChangedLabel.AutoSize = False
        Me.uiOptionsChangedLabel.Location = New System.Drawing.Point(10, 10)
        Me.uiOptionsChangedLabel.Name = "uiOptionsChangedLabel"
        Me.uiOptionsChangedLabel.Size = New System.Drawing.Size(202, 153)
        Me.uiOptionsChangedLabel.TabIndex = 0
        Me.uiOptionsChangedLabel.Text = "Processing Options Changed"
        Me.uiOptionsChangedLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiNoSelectedImagePanel
        '
        Me.uiNoSelectedImagePanel.Controls.Add(Me.uiNoSelectedImageLabel)
        Me.uiNoSelectedImagePanel.Location = New System.Drawing.Point(259, 267)
        Me.uiNoSelectedImagePanel.Name = "uiNoSelectedImagePanel"
        Me.uiNoSelectedImagePanel.Size = New System.Drawing.Size(222, 243)
        Me.uiNoSelectedImagePanel.TabIndex = 3
        '
        'uiNoSelectedImageLabel
        '
        Me.uiNoSelectedImageLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiNoSelectedImageLabel.AutoSize = False
        Me.uiNoSelectedImageLabel.Location = New System.Drawing.Point(10, 10)
        Me.uiNoSelectedImageLabel.Name = "uiNoSelectedImageLabel"
        Me.uiNoSelectedImageLabel.Size = New System.Drawing.Size(202, 153)
        Me.uiNoSelectedImageLabel.TabIndex = 0
        Me.uiNoSelectedImageLabel.Text = "No Image Selected"
        Me.uiNoSelectedImageLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiImagePanel
        '
        Me.uiImagePanel.Controls.Add(Me.uiImagePictureBox)
        Me.uiImagePanel.Location = New System.Drawing.Point(497, 267)
        Me.uiImagePanel.Name = "uiImagePanel"
        Me.uiImagePanel.Size = New System.Drawing.Size(222, 243)
        Me.uiImagePanel.TabIndex = 4
        '
        'uiImagePictureBox
        '
        Me.uiImagePictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiImagePictureBox.Location = New System.Drawing.Point(10, 10)
        Me.uiImagePictureBox.Name = "uiImagePictureBox"
        Me.uiImagePictureBox.Size = New System.Drawing.Size(202, 223)
        Me.uiImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.uiImagePictureBox.TabIndex = 0
        Me.uiImagePictureBox.TabStop = False
        '
        'ViewImageControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiImagePanel)
        Me.Controls.Add(Me.uiNoSelectedImagePanel)
        Me.Controls.Add(Me.uiOptionsChangedPanel)
        Me.Controls.Add(Me.uiProcessingPanel)
        Me.Controls.Add(Me.uiErrorPanel)
        Me.Name = "ViewImageControl"
        Me.Size = New System.Drawing.Size(838, 564)
        CType(Me.uiErrorPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiErrorPanel.ResumeLayout(False)
        CType(Me.uiErrorClickToRefreshLinkLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessingPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiProcessingPanel.ResumeLayout(False)
        Me.uiProcessingPanel.PerformLayout()
        CType(Me.uiEndlessProgressPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessingLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOptionsChangedPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiOptionsChangedPanel.ResumeLayout(False)
        CType(Me.uiOptionsChangedClickToRefreshLinkLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOptionsChangedLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiNoSelectedImagePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiNoSelectedImagePanel.ResumeLayout(False)
        CType(Me.uiNoSelectedImageLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiImagePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiImagePanel.ResumeLayout(False)
        CType(Me.uiImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiErrorPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiErrorLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiProcessingPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiOptionsChangedPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiNoSelectedImagePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiImagePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiErrorClickToRefreshLinkLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiProcessingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiEndlessProgressPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents uiOptionsChangedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiOptionsChangedClickToRefreshLinkLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiNoSelectedImageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiImagePictureBox As System.Windows.Forms.PictureBox
End Class
