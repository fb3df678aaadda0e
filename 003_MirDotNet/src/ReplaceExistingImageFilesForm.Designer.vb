<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReplaceExistingImageFilesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReplaceExistingImageFilesForm))
        Me.uiImageFilesToReplaceRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uiReplaceFilesQuestionRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiReplaceFilesInformationRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiReplaceAllFilesRadButton = New Telerik.WinControls.UI.RadButton()
        Me.uiDoNotReplaceFilesRadButton = New Telerik.WinControls.UI.RadButton()
        Me.uiReplaceSelectedFilesRadButton = New Telerik.WinControls.UI.RadButton()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.uiImageFilesToReplaceRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiReplaceFilesQuestionRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiReplaceFilesInformationRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiReplaceAllFilesRadButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDoNotReplaceFilesRadButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiReplaceSelectedFilesRadButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiImageFilesToReplaceRadGridView
        '
        Me.uiImageFilesToReplaceRadGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uiImageFilesToReplaceRadGridView.Location = New System.Drawing.Point(12, 36)
        Me.uiImageFilesToReplaceRadGridView.Name = "uiImageFilesToReplaceRadGridView"
        Me.uiImageFilesToReplaceRadGridView.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFilesToReplaceRadGridView.RootElement.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.uiImageFilesToReplaceRadGridView.Size = New System.Drawing.Size(501, 252)
        Me.uiImageFilesToReplaceRadGridView.TabIndex = 1
        '
        'uiReplaceFilesQuestionRadLabel
        '
        Me.uiReplaceFilesQuestionRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiReplaceFilesQuestionRadLabel.Location = New System.Drawing.Point(12, 12)
        Me.uiReplaceFilesQuestionRadLabel.Name = "uiReplaceFilesQuestionRadLabel"
        Me.uiReplaceFilesQuestionRadLabel.Size = New System.Drawing.Size(306, 18)
        Me.uiReplaceFilesQuestionRadLabel.TabIndex = 0
        Me.uiReplaceFilesQuestionRadLabel.Text = "Would you like to replace the following existing image files?"
        '
        'uiReplaceFilesInformationRadLabel
        '
        Me.uiReplaceFilesInformationRadLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uiReplaceFilesInformationRadLabel.AutoSize = False
        Me.uiReplaceFilesInformationRadLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiReplaceFilesInformationRadLabel.Location = New System.Drawing.Point(12, 294)
        Me.uiReplaceFilesInformationRadLabel.Name = "uiReplaceFilesInformationRadLabel"
        Me.uiReplaceFilesInformationRadLabel.Size = New System.Drawing.Size(501, 37)
        Me.uiReplaceFilesInformationRadLabel.TabIndex = 2
        Me.uiReplaceFilesInformationRadLabel.Text = "Note: if you do not want to see this warning then untick 'File Replace Warning' i" & _
    "n 'Save Options'."
        '
        'uiReplaceAllFilesRadButton
        '
        Me.uiReplaceAllFilesRadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiReplaceAllFilesRadButton.Location = New System.Drawing.Point(527, 82)
        Me.uiReplaceAllFilesRadButton.Name = "uiReplaceAllFilesRadButton"
        Me.uiReplaceAllFilesRadButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiReplaceAllFilesRadButton.Size = New System.Drawing.Size(153, 40)
        Me.uiReplaceAllFilesRadButton.TabIndex = 4
        Me.uiReplaceAllFilesRadButton.Text = "Replace All Files"
        Me.uiReplaceAllFilesRadButton.TextWrap = True
        '
        'uiDoNotReplaceFilesRadButton
        '
        Me.uiDoNotReplaceFilesRadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiDoNotReplaceFilesRadButton.Location = New System.Drawing.Point(527, 128)
        Me.uiDoNotReplaceFilesRadButton.Name = "uiDoNotReplaceFilesRadButton"
        Me.uiDoNotReplaceFilesRadButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiDoNotReplaceFilesRadButton.Size = New System.Drawing.Size(153, 40)
        Me.uiDoNotReplaceFilesRadButton.TabIndex = 5
        Me.uiDoNotReplaceFilesRadButton.Text = "Do Not Replace Files"
        Me.uiDoNotReplaceFilesRadButton.TextWrap = True
        '
        'uiReplaceSelectedFilesRadButton
        '
        Me.uiReplaceSelectedFilesRadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiReplaceSelectedFilesRadButton.Location = New System.Drawing.Point(527, 36)
        Me.uiReplaceSelectedFilesRadButton.Name = "uiReplaceSelectedFilesRadButton"
        Me.uiReplaceSelectedFilesRadButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiReplaceSelectedFilesRadButton.Size = New System.Drawing.Size(153, 40)
        Me.uiReplaceSelectedFilesRadButton.TabIndex = 3
        Me.uiReplaceSelectedFilesRadButton.Text = "Replace Selected Files"
        Me.uiReplaceSelectedFilesRadButton.TextWrap = True
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(527, 174)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uiCancelButton.Size = New System.Drawing.Size(153, 40)
        Me.uiCancelButton.TabIndex = 6
        Me.uiCancelButton.Text = "Cancel"
        Me.uiCancelButton.TextWrap = True
        '
        'ReplaceExistingImageFilesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 334)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiReplaceSelectedFilesRadButton)
        Me.Controls.Add(Me.uiDoNotReplaceFilesRadButton)
        Me.Controls.Add(Me.uiReplaceAllFilesRadButton)
        Me.Controls.Add(Me.uiReplaceFilesInformationRadLabel)
        Me.Controls.Add(Me.uiReplaceFilesQuestionRadLabel)
        Me.Controls.Add(Me.uiImageFilesToReplaceRadGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 360)
        Me.Name = "ReplaceExistingImageFilesForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Replace Existing Image Files?"
        CType(Me.uiImageFilesToReplaceRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiReplaceFilesQuestionRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiReplaceFilesInformationRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiReplaceAllFilesRadButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDoNotReplaceFilesRadButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiReplaceSelectedFilesRadButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiImageFilesToReplaceRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uiReplaceFilesQuestionRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiReplaceFilesInformationRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiReplaceAllFilesRadButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiDoNotReplaceFilesRadButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiReplaceSelectedFilesRadButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider
End Class
