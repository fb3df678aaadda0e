<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartialProcessingSuccessForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartialProcessingSuccessForm))
        Me.uiFailedToProcessImageMessageRadLabel = New Telerik.WinControls.UI.RadLabel
        Me.uiImageFilesFailedToProcessRadGridView = New Telerik.WinControls.UI.RadGridView
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton
        CType(Me.uiFailedToProcessImageMessageRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiImageFilesFailedToProcessRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFailedToProcessImageMessageRadLabel
        '
        Me.uiFailedToProcessImageMessageRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiFailedToProcessImageMessageRadLabel.Location = New System.Drawing.Point(15, 11)
        Me.uiFailedToProcessImageMessageRadLabel.Name = "uiFailedToProcessImageMessageRadLabel"
        Me.uiFailedToProcessImageMessageRadLabel.Size = New System.Drawing.Size(395, 18)
        Me.uiFailedToProcessImageMessageRadLabel.TabIndex = 0
        Me.uiFailedToProcessImageMessageRadLabel.Text = "Failed to process all the images, the following images could not be processed:"
        '
        'uiImageFilesFailedToProcessRadGridView
        '
        Me.uiImageFilesFailedToProcessRadGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uiImageFilesFailedToProcessRadGridView.Location = New System.Drawing.Point(15, 35)
        Me.uiImageFilesFailedToProcessRadGridView.Name = "uiImageFilesFailedToProcessRadGridView"
        Me.uiImageFilesFailedToProcessRadGridView.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFilesFailedToProcessRadGridView.RootElement.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFilesFailedToProcessRadGridView.Size = New System.Drawing.Size(501, 293)
        Me.uiImageFilesFailedToProcessRadGridView.TabIndex = 1
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(527, 35)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiOkButton.Size = New System.Drawing.Size(153, 28)
        Me.uiOkButton.TabIndex = 2
        Me.uiOkButton.Text = "OK"
        Me.uiOkButton.TextWrap = True
        '
        'PartialProcessingSuccessForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 340)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiFailedToProcessImageMessageRadLabel)
        Me.Controls.Add(Me.uiImageFilesFailedToProcessRadGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 340)
        Me.Name = "PartialProcessingSuccessForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image processing complete"
        CType(Me.uiFailedToProcessImageMessageRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiImageFilesFailedToProcessRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiFailedToProcessImageMessageRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiImageFilesFailedToProcessRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
End Class
