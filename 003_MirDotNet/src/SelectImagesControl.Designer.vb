<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectImagesControl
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
        Me.uiAddIndividualImagesButton = New Telerik.WinControls.UI.RadButton()
        Me.uiAddFolderOfImagesButton = New Telerik.WinControls.UI.RadButton()
        Me.uiScanForImagesButton = New Telerik.WinControls.UI.RadButton()
        Me.uiRemoveSelectedImageButton = New Telerik.WinControls.UI.RadButton()
        Me.uiClearAllImagesButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiAddIndividualImagesButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAddFolderOfImagesButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiScanForImagesButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRemoveSelectedImageButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiClearAllImagesButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiFlowLayoutPanel)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(606, 266)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiAddIndividualImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiAddFolderOfImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiScanForImagesButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiRemoveSelectedImageButton)
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiClearAllImagesButton)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(606, 266)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiAddIndividualImagesButton
        '
        Me.uiAddIndividualImagesButton.AutoSize = True
        Me.uiAddIndividualImagesButton.Location = New System.Drawing.Point(3, 3)
        Me.uiAddIndividualImagesButton.MinimumSize = New System.Drawing.Size(160, 28)
        Me.uiAddIndividualImagesButton.Name = "uiAddIndividualImagesButton"
        Me.uiAddIndividualImagesButton.RootElement.MinSize = New System.Drawing.Size(160, 28)
        Me.uiAddIndividualImagesButton.Size = New System.Drawing.Size(160, 28)
        Me.uiAddIndividualImagesButton.TabIndex = 0
        Me.uiAddIndividualImagesButton.Text = "Add Individual Images"
        '
        'uiAddFolderOfImagesButton
        '
        Me.uiAddFolderOfImagesButton.AutoSize = True
        Me.uiAddFolderOfImagesButton.Location = New System.Drawing.Point(169, 3)
        Me.uiAddFolderOfImagesButton.MinimumSize = New System.Drawing.Size(160, 28)
        Me.uiAddFolderOfImagesButton.Name = "uiAddFolderOfImagesButton"
        Me.uiAddFolderOfImagesButton.RootElement.MinSize = New System.Drawing.Size(160, 28)
        Me.uiAddFolderOfImagesButton.Size = New System.Drawing.Size(160, 28)
        Me.uiAddFolderOfImagesButton.TabIndex = 1
        Me.uiAddFolderOfImagesButton.Text = "Add Folder of Images"
        '
        'uiScanForImagesButton
        '
        Me.uiScanForImagesButton.AutoSize = True
        Me.uiScanForImagesButton.Location = New System.Drawing.Point(335, 3)
        Me.uiScanForImagesButton.MinimumSize = New System.Drawing.Size(160, 28)
        Me.uiScanForImagesButton.Name = "uiScanForImagesButton"
        Me.uiScanForImagesButton.RootElement.MinSize = New System.Drawing.Size(160, 28)
        Me.uiScanForImagesButton.Size = New System.Drawing.Size(160, 28)
        Me.uiScanForImagesButton.TabIndex = 2
        Me.uiScanForImagesButton.Text = "Scan for Images"
        '
        'uiRemoveSelectedImageButton
        '
        Me.uiRemoveSelectedImageButton.AutoSize = True
        Me.uiRemoveSelectedImageButton.Location = New System.Drawing.Point(3, 37)
        Me.uiRemoveSelectedImageButton.MinimumSize = New System.Drawing.Size(160, 28)
        Me.uiRemoveSelectedImageButton.Name = "uiRemoveSelectedImageButton"
        Me.uiRemoveSelectedImageButton.RootElement.MinSize = New System.Drawing.Size(160, 28)
        Me.uiRemoveSelectedImageButton.Size = New System.Drawing.Size(160, 28)
        Me.uiRemoveSelectedImageButton.TabIndex = 3
        Me.uiRemoveSelectedImageButton.Text = "Remove Selected Image"
        '
        'uiClearAllImagesButton
        '
        Me.uiClearAllImagesButton.AutoSize = True
        Me.uiClearAllImagesButton.Location = New System.Drawing.Point(169, 37)
        Me.uiClearAllImagesButton.MinimumSize = New System.Drawing.Size(160, 28)
        Me.uiClearAllImagesButton.Name = "uiClearAllImagesButton"
        Me.uiClearAllImagesButton.RootElement.MinSize = New System.Drawing.Size(160, 28)
        Me.uiClearAllImagesButton.Size = New System.Drawing.Size(160, 28)
        Me.uiClearAllImagesButton.TabIndex = 4
        Me.uiClearAllImagesButton.Text = "Clear All Images"
        '
        'SelectImagesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "SelectImagesControl"
        Me.Size = New System.Drawing.Size(606, 266)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        Me.uiFlowLayoutPanel.PerformLayout()
        CType(Me.uiAddIndividualImagesButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAddFolderOfImagesButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiScanForImagesButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRemoveSelectedImageButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiClearAllImagesButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiAddIndividualImagesButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiAddFolderOfImagesButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiScanForImagesButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiRemoveSelectedImageButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiClearAllImagesButton As Telerik.WinControls.UI.RadButton
End Class
