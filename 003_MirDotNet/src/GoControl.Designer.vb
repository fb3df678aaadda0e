<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GoControl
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
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiActionsGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiImageProcessingActionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiGoButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiActionsGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiActionsGroupbox.SuspendLayout()
        CType(Me.uiImageProcessingActionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiGoButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(506, 208)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiActionsGroupbox)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiGoButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(506, 208)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiActionsGroupbox
        '
        Me.uiActionsGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiActionsGroupbox.Controls.Add(Me.uiImageProcessingActionsLabel)
        Me.uiActionsGroupbox.FooterImageIndex = -1
        Me.uiActionsGroupbox.FooterImageKey = ""
        Me.uiActionsGroupbox.HeaderImageIndex = -1
        Me.uiActionsGroupbox.HeaderImageKey = ""
        Me.uiActionsGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiActionsGroupbox.HeaderText = "Image Processing Actions"
        Me.uiActionsGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiActionsGroupbox.Name = "uiActionsGroupbox"
        Me.uiActionsGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiActionsGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiActionsGroupbox.Size = New System.Drawing.Size(200, 58)
        Me.uiActionsGroupbox.TabIndex = 0
        Me.uiActionsGroupbox.Text = "Image Processing Actions"
        '
        'uiImageProcessingActionsLabel
        '
        Me.uiImageProcessingActionsLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiImageProcessingActionsLabel.Location = New System.Drawing.Point(14, 24)
        Me.uiImageProcessingActionsLabel.Name = "uiImageProcessingActionsLabel"
        Me.uiImageProcessingActionsLabel.Size = New System.Drawing.Size(100, 18)
        Me.uiImageProcessingActionsLabel.TabIndex = 0
        Me.uiImageProcessingActionsLabel.Text = "Processing Actions"
        '
        'uiGoButton
        '
        Me.uiGoButton.AutoSize = True
        Me.uiGoButton.Location = New System.Drawing.Point(209, 3)
        Me.uiGoButton.MinimumSize = New System.Drawing.Size(142, 28)
        Me.uiGoButton.Name = "uiGoButton"
        Me.uiGoButton.RootElement.MinSize = New System.Drawing.Size(142, 28)
        Me.uiGoButton.Size = New System.Drawing.Size(142, 28)
        Me.uiGoButton.TabIndex = 1
        Me.uiGoButton.Text = "GO"
        '
        'GoControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "GoControl"
        Me.Size = New System.Drawing.Size(506, 208)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        CType(Me.uiActionsGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiActionsGroupbox.ResumeLayout(False)
        Me.uiActionsGroupbox.PerformLayout()
        CType(Me.uiImageProcessingActionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiGoButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiActionsGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiImageProcessingActionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiGoButton As Telerik.WinControls.UI.RadButton

End Class
