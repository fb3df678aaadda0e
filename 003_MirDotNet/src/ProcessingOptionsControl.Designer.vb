<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProcessingOptionsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessingOptionsControl))
        Me.uiFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiSelectProcessingOptionGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiResetProcessingOptionOrderButton = New Telerik.WinControls.UI.RadButton()
        Me.uiButtonImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiMoveProcessingOptionDownButton = New Telerik.WinControls.UI.RadButton()
        Me.uiMoveProcessingOptionUpButton = New Telerik.WinControls.UI.RadButton()
        Me.uiProcessingOptionsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uiErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.uiBackRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiFlowLayoutPanel.SuspendLayout()
        CType(Me.uiSelectProcessingOptionGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSelectProcessingOptionGroupbox.SuspendLayout()
        CType(Me.uiResetProcessingOptionOrderButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMoveProcessingOptionDownButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMoveProcessingOptionUpButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProcessingOptionsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackRadPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiFlowLayoutPanel
        '
        Me.uiFlowLayoutPanel.AutoScroll = True
        Me.uiFlowLayoutPanel.Controls.Add(Me.uiSelectProcessingOptionGroupbox)
        Me.uiFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiFlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.uiFlowLayoutPanel.Name = "uiFlowLayoutPanel"
        Me.uiFlowLayoutPanel.Size = New System.Drawing.Size(585, 271)
        Me.uiFlowLayoutPanel.TabIndex = 0
        '
        'uiSelectProcessingOptionGroupbox
        '
        Me.uiSelectProcessingOptionGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiResetProcessingOptionOrderButton)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiMoveProcessingOptionDownButton)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiMoveProcessingOptionUpButton)
        Me.uiSelectProcessingOptionGroupbox.Controls.Add(Me.uiProcessingOptionsRadGridView)
        Me.uiSelectProcessingOptionGroupbox.FooterImageIndex = -1
        Me.uiSelectProcessingOptionGroupbox.FooterImageKey = ""
        Me.uiSelectProcessingOptionGroupbox.HeaderImageIndex = -1
        Me.uiSelectProcessingOptionGroupbox.HeaderImageKey = ""
        Me.uiSelectProcessingOptionGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiSelectProcessingOptionGroupbox.HeaderText = "Processing Options"
        Me.uiSelectProcessingOptionGroupbox.Location = New System.Drawing.Point(3, 3)
        Me.uiSelectProcessingOptionGroupbox.Name = "uiSelectProcessingOptionGroupbox"
        Me.uiSelectProcessingOptionGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessingOptionGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiSelectProcessingOptionGroupbox.Size = New System.Drawing.Size(361, 211)
        Me.uiSelectProcessingOptionGroupbox.TabIndex = 0
        Me.uiSelectProcessingOptionGroupbox.Text = "Processing Options"
        '
        'uiResetProcessingOptionOrderButton
        '
        Me.uiResetProcessingOptionOrderButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiResetProcessingOptionOrderButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uiResetProcessingOptionOrderButton.ImageKey = "defaults.ico"
        Me.uiResetProcessingOptionOrderButton.ImageList = Me.uiButtonImageList
        Me.uiResetProcessingOptionOrderButton.Location = New System.Drawing.Point(318, 165)
        Me.uiResetProcessingOptionOrderButton.Name = "uiResetProcessingOptionOrderButton"
        Me.uiResetProcessingOptionOrderButton.Size = New System.Drawing.Size(30, 30)
        Me.uiResetProcessingOptionOrderButton.TabIndex = 3
        '
        'uiButtonImageList
        '
        Me.uiButtonImageList.ImageStream = CType(resources.GetObject("uiButtonImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.uiButtonImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.uiButtonImageList.Images.SetKeyName(0, "uparrow16x16.ico")
        Me.uiButtonImageList.Images.SetKeyName(1, "downarrow16x16.ico")
        Me.uiButtonImageList.Images.SetKeyName(2, "defaults.ico")
        '
        'uiMoveProcessingOptionDownButton
        '
        Me.uiMoveProcessingOptionDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiMoveProcessingOptionDownButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uiMoveProcessingOptionDownButton.ImageKey = "downarrow16x16.ico"
        Me.uiMoveProcessingOptionDownButton.ImageList = Me.uiButtonImageList
        Me.uiMoveProcessingOptionDownButton.Location = New System.Drawing.Point(318, 66)
        Me.uiMoveProcessingOptionDownButton.Name = "uiMoveProcessingOptionDownButton"
        Me.uiMoveProcessingOptionDownButton.Size = New System.Drawing.Size(30, 30)
        Me.uiMoveProcessingOptionDownButton.TabIndex = 2
        '
        'uiMoveProcessingOptionUpButton
        '
        Me.uiMoveProcessingOptionUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiMoveProcessingOptionUpButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uiMoveProcessingOptionUpButton.ImageKey = "uparrow16x16.ico"
        Me.uiMoveProcessingOptionUpButton.ImageList = Me.uiButtonImageList
        Me.uiMoveProcessingOptionUpButton.Location = New System.Drawing.Point(318, 30)
        Me.uiMoveProcessingOptionUpButton.Name = "uiMoveProcessingOptionUpButton"
        Me.uiMoveProcessingOptionUpButton.Size = New System.Drawing.Size(30, 30)
        Me.uiMoveProcessingOptionUpButton.TabIndex = 1
        '
        'uiProcessingOptionsRadGridView
        '
        Me.uiProcessingOptionsRadGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiProcessingOptionsRadGridView.Location = New System.Drawing.Point(13, 30)
        Me.uiProcessingOptionsRadGridView.Name = "uiProcessingOptionsRadGridView"
        Me.uiProcessingOptionsRadGridView.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiProcessingOptionsRadGridView.RootElement.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiProcessingOptionsRadGridView.Size = New System.Drawing.Size(299, 165)
        Me.uiProcessingOptionsRadGridView.TabIndex = 0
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
        Me.uiBackRadPanel.Size = New System.Drawing.Size(585, 271)
        Me.uiBackRadPanel.TabIndex = 1
        '
        'ProcessingOptionsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackRadPanel)
        Me.Name = "ProcessingOptionsControl"
        Me.Size = New System.Drawing.Size(585, 271)
        Me.uiFlowLayoutPanel.ResumeLayout(False)
        CType(Me.uiSelectProcessingOptionGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSelectProcessingOptionGroupbox.ResumeLayout(False)
        CType(Me.uiResetProcessingOptionOrderButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMoveProcessingOptionDownButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMoveProcessingOptionUpButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProcessingOptionsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackRadPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiSelectProcessingOptionGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiProcessingOptionsRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uiMoveProcessingOptionUpButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiResetProcessingOptionOrderButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiMoveProcessingOptionDownButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents uiButtonImageList As System.Windows.Forms.ImageList
    Friend WithEvents uiBackRadPanel As Telerik.WinControls.UI.RadPanel
End Class
