<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageFilesControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageFilesControl))
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiImageFileRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uiImageFileWindowRadContextMenu = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.uiAddFolderOfImagesToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiScanForImagesToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiAddIndividualImagesToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiSep1ToolStripMenuItem = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiRemoveSelectedImageToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiClearAllImagesToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiSep2ToolStripMenuItem = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiViewUnprocessedImageFullSizeToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiViewProcessedImageFullSizeToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiSep4ToolStripMenuItem = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uiPropertiesToolStripMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.uiContextMenuImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        CType(Me.uiImageFileRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackRadPanel
        '
        Me.uiBackRadPanel.Controls.Add(Me.uiImageFileRadGridView)
        Me.uiBackRadPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiBackRadPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiBackRadPanel.Name = "uiBackRadPanel"
        Me.uiBackRadPanel.Size = New System.Drawing.Size(716, 400)
        Me.uiBackRadPanel.TabIndex = 0
        '
        'uiImageFileRadGridView
        '
        Me.uiImageFileRadGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiImageFileRadGridView.Location = New System.Drawing.Point(0, 0)
        Me.uiImageFileRadGridView.Name = "uiImageFileRadGridView"
        Me.uiImageFileRadGridView.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFileRadGridView.RootElement.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFileRadGridView.Size = New System.Drawing.Size(716, 400)
        Me.uiImageFileRadGridView.TabIndex = 0
        '
        'uiImageFileWindowRadContextMenu
        '
        Me.uiImageFileWindowRadContextMenu.ImageList = Me.uiContextMenuImageList
        Me.uiImageFileWindowRadContextMenu.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uiAddFolderOfImagesToolStripMenuItem, Me.uiScanForImagesToolStripMenuItem, Me.uiAddIndividualImagesToolStripMenuItem, Me.uiSep1ToolStripMenuItem, Me.uiRemoveSelectedImageToolStripMenuItem, Me.uiClearAllImagesToolStripMenuItem, Me.uiSep2ToolStripMenuItem, Me.uiViewUnprocessedImageFullSizeToolStripMenuItem, Me.uiViewProcessedImageFullSizeToolStripMenuItem, Me.uiSep4ToolStripMenuItem, Me.uiPropertiesToolStripMenuItem})
        '
        'uiAddFolderOfImagesToolStripMenuItem
        '
        Me.uiAddFolderOfImagesToolStripMenuItem.Image = CType(resources.GetObject("uiAddFolderOfImagesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiAddFolderOfImagesToolStripMenuItem.ImageKey = "addfolder.ico"
        Me.uiAddFolderOfImagesToolStripMenuItem.Name = "uiAddFolderOfImagesToolStripMenuItem"
        Me.uiAddFolderOfImagesToolStripMenuItem.Text = "Add Folder of Images"
        '
        'uiScanForImagesToolStripMenuItem
        '
        Me.uiScanForImagesToolStripMenuItem.Image = CType(resources.GetObject("uiScanForImagesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiScanForImagesToolStripMenuItem.ImageKey = "scanforimages.ico"
        Me.uiScanForImagesToolStripMenuItem.Name = "uiScanForImagesToolStripMenuItem"
        Me.uiScanForImagesToolStripMenuItem.Text = "Scan for Images"
        '
        'uiAddIndividualImagesToolStripMenuItem
        '
        Me.uiAddIndividualImagesToolStripMenuItem.Image = CType(resources.GetObject("uiAddIndividualImagesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiAddIndividualImagesToolStripMenuItem.ImageKey = "addindividual.ico"
        Me.uiAddIndividualImagesToolStripMenuItem.Name = "uiAddIndividualImagesToolStripMenuItem"
        Me.uiAddIndividualImagesToolStripMenuItem.Text = "Add Individual Images"
        '
        'uiSep1ToolStripMenuItem
        '
        Me.uiSep1ToolStripMenuItem.Name = "uiSep1ToolStripMenuItem"
        Me.uiSep1ToolStripMenuItem.Text = ""
        '
        'uiRemoveSelectedImageToolStripMenuItem
        '
        Me.uiRemoveSelectedImageToolStripMenuItem.Image = CType(resources.GetObject("uiRemoveSelectedImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiRemoveSelectedImageToolStripMenuItem.ImageKey = "removeimage.ico"
        Me.uiRemoveSelectedImageToolStripMenuItem.Name = "uiRemoveSelectedImageToolStripMenuItem"
        Me.uiRemoveSelectedImageToolStripMenuItem.Text = "Remove Selected Image"
        '
        'uiClearAllImagesToolStripMenuItem
        '
        Me.uiClearAllImagesToolStripMenuItem.Image = CType(resources.GetObject("uiClearAllImagesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiClearAllImagesToolStripMenuItem.ImageKey = "clearimages.ico"
        Me.uiClearAllImagesToolStripMenuItem.Name = "uiClearAllImagesToolStripMenuItem"
        Me.uiClearAllImagesToolStripMenuItem.Text = "Clear All Images"
        '
        'uiSep2ToolStripMenuItem
        '
        Me.uiSep2ToolStripMenuItem.Name = "uiSep2ToolStripMenuItem"
        Me.uiSep2ToolStripMenuItem.Text = ""
        '
        'uiViewUnprocessedImageFullSizeToolStripMenuItem
        '
        Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Image = CType(resources.GetObject("uiViewUnprocessedImageFullSizeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.ImageKey = "magnifier.ico"
        Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Name = "uiViewUnprocessedImageFullSizeToolStripMenuItem"
        Me.uiViewUnprocessedImageFullSizeToolStripMenuItem.Text = "View Unprocessed Image (Full Size)"
        '
        'uiViewProcessedImageFullSizeToolStripMenuItem
        '
        Me.uiViewProcessedImageFullSizeToolStripMenuItem.Image = CType(resources.GetObject("uiViewProcessedImageFullSizeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiViewProcessedImageFullSizeToolStripMenuItem.ImageKey = "magnifier.ico"
        Me.uiViewProcessedImageFullSizeToolStripMenuItem.Name = "uiViewProcessedImageFullSizeToolStripMenuItem"
        Me.uiViewProcessedImageFullSizeToolStripMenuItem.Text = "View Processed Image (Full Size)"
        '
        'uiSep4ToolStripMenuItem
        '
        Me.uiSep4ToolStripMenuItem.Name = "uiSep4ToolStripMenuItem"
        Me.uiSep4ToolStripMenuItem.Text = ""
        '
        'uiPropertiesToolStripMenuItem
        '
        Me.uiPropertiesToolStripMenuItem.Image = CType(resources.GetObject("uiPropertiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.uiPropertiesToolStripMenuItem.ImageKey = "properties.ico"
        Me.uiPropertiesToolStripMenuItem.Name = "uiPropertiesToolStripMenuItem"
        Me.uiPropertiesToolStripMenuItem.Text = "Properties"
        '
        'uiContextMenuImageList
        '
        Me.uiContextMenuImageList.ImageStream = CType(resources.GetObject("uiContextMenuImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.uiContextMenuImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.uiContextMenuImageList.Images.SetKeyName(0, "magnifier.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(1, "addfolder.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(2, "addindividual.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(3, "scanforimages.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(4, "clearimages.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(5, "removeimage.ico")
        Me.uiContextMenuImageList.Images.SetKeyName(6, "properties.ico")
        '
        'ImageFilesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "ImageFilesControl"
        Me.Size = New System.Drawing.Size(716, 400)
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        CType(Me.uiImageFileRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiImageFileRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uiImageFileWindowRadContextMenu As Telerik.WinControls.UI.RadContextMenu
    Friend WithEvents uiAddFolderOfImagesToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiScanForImagesToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiAddIndividualImagesToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiSep1ToolStripMenuItem As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiRemoveSelectedImageToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiClearAllImagesToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiSep2ToolStripMenuItem As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiViewUnprocessedImageFullSizeToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiViewProcessedImageFullSizeToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiSep4ToolStripMenuItem As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uiPropertiesToolStripMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uiContextMenuImageList As System.Windows.Forms.ImageList
End Class
