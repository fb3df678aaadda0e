<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FontForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FontForm))
        Me.uiFontGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFontPreviewControl = New MirDotNet.FontFillPreviewControl()
        Me.uiFontNameRadListControl = New Telerik.WinControls.UI.RadListControl()
        Me.uiFontStyleGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFontStyleComboBox = New Telerik.WinControls.UI.RadDropDownList()
        Me.uiFontEffectsGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFontEffectsUnderlineCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiFontEffectsStrikeoutCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uiFontSizeGroupbox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uiFontSizeRadSpinEditor = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uiHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.uiFontGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFontGroupbox.SuspendLayout()
        CType(Me.uiFontNameRadListControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFontStyleGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFontStyleGroupbox.SuspendLayout()
        CType(Me.uiFontStyleComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFontEffectsGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFontEffectsGroupbox.SuspendLayout()
        CType(Me.uiFontEffectsUnderlineCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFontEffectsStrikeoutCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFontSizeGroupbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFontSizeGroupbox.SuspendLayout()
        CType(Me.uiFontSizeRadSpinEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiFontGroupbox
        '
        Me.uiFontGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFontGroupbox.Controls.Add(Me.uiFontPreviewControl)
        Me.uiFontGroupbox.Controls.Add(Me.uiFontNameRadListControl)
        Me.uiFontGroupbox.FooterImageIndex = -1
        Me.uiFontGroupbox.FooterImageKey = ""
        Me.uiFontGroupbox.HeaderImageIndex = -1
        Me.uiFontGroupbox.HeaderImageKey = ""
        Me.uiFontGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFontGroupbox.HeaderText = "Font"
        Me.uiFontGroupbox.Location = New System.Drawing.Point(12, 12)
        Me.uiFontGroupbox.Name = "uiFontGroupbox"
        Me.uiFontGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontGroupbox.Size = New System.Drawing.Size(300, 275)
        Me.uiFontGroupbox.TabIndex = 0
        Me.uiFontGroupbox.Text = "Font"
        '
        'uiFontPreviewControl
        '
        Me.uiFontPreviewControl.BackColor = System.Drawing.Color.White
        Me.uiFontPreviewControl.Location = New System.Drawing.Point(13, 23)
        Me.uiFontPreviewControl.Name = "uiFontPreviewControl"
        Me.uiFontPreviewControl.SelectedFill = Nothing
        Me.uiFontPreviewControl.SelectedFont = Nothing
        Me.uiFontPreviewControl.SelectedText = Nothing
        Me.uiFontPreviewControl.Size = New System.Drawing.Size(274, 24)
        Me.uiFontPreviewControl.TabIndex = 7
        '
        'uiFontNameRadListControl
        '
        Me.uiFontNameRadListControl.CaseSensitiveSort = True
        Me.uiFontNameRadListControl.ItemHeight = 18
        Me.uiFontNameRadListControl.Location = New System.Drawing.Point(13, 53)
        Me.uiFontNameRadListControl.Name = "uiFontNameRadListControl"
        Me.uiFontNameRadListControl.Size = New System.Drawing.Size(274, 209)
        Me.uiFontNameRadListControl.TabIndex = 2
        Me.uiFontNameRadListControl.Text = "RadListControl1"
        '
        'uiFontStyleGroupbox
        '
        Me.uiFontStyleGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFontStyleGroupbox.Controls.Add(Me.uiFontStyleComboBox)
        Me.uiFontStyleGroupbox.FooterImageIndex = -1
        Me.uiFontStyleGroupbox.FooterImageKey = ""
        Me.uiFontStyleGroupbox.HeaderImageIndex = -1
        Me.uiFontStyleGroupbox.HeaderImageKey = ""
        Me.uiFontStyleGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFontStyleGroupbox.HeaderText = "Font Style"
        Me.uiFontStyleGroupbox.Location = New System.Drawing.Point(318, 76)
        Me.uiFontStyleGroupbox.Name = "uiFontStyleGroupbox"
        Me.uiFontStyleGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontStyleGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontStyleGroupbox.Size = New System.Drawing.Size(200, 58)
        Me.uiFontStyleGroupbox.TabIndex = 1
        Me.uiFontStyleGroupbox.Text = "Font Style"
        '
        'uiFontStyleComboBox
        '
        Me.uiFontStyleComboBox.AutoSize = False
        Me.uiFontStyleComboBox.DropDownAnimationEasing = Telerik.WinControls.RadEasingType.InQuad
        Me.uiFontStyleComboBox.DropDownAnimationEnabled = True
        Me.uiFontStyleComboBox.DropDownAnimationFrames = 4
        Me.uiFontStyleComboBox.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uiFontStyleComboBox.Location = New System.Drawing.Point(13, 23)
        Me.uiFontStyleComboBox.Name = "uiFontStyleComboBox"
        Me.uiFontStyleComboBox.ShowImageInEditorArea = True
        Me.uiFontStyleComboBox.Size = New System.Drawing.Size(174, 20)
        Me.uiFontStyleComboBox.TabIndex = 2
        '
        'uiFontEffectsGroupbox
        '
        Me.uiFontEffectsGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFontEffectsGroupbox.Controls.Add(Me.uiFontEffectsUnderlineCheckbox)
        Me.uiFontEffectsGroupbox.Controls.Add(Me.uiFontEffectsStrikeoutCheckbox)
        Me.uiFontEffectsGroupbox.FooterImageIndex = -1
        Me.uiFontEffectsGroupbox.FooterImageKey = ""
        Me.uiFontEffectsGroupbox.HeaderImageIndex = -1
        Me.uiFontEffectsGroupbox.HeaderImageKey = ""
        Me.uiFontEffectsGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFontEffectsGroupbox.HeaderText = "Font Effects"
        Me.uiFontEffectsGroupbox.Location = New System.Drawing.Point(318, 140)
        Me.uiFontEffectsGroupbox.Name = "uiFontEffectsGroupbox"
        Me.uiFontEffectsGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontEffectsGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontEffectsGroupbox.Size = New System.Drawing.Size(200, 81)
        Me.uiFontEffectsGroupbox.TabIndex = 2
        Me.uiFontEffectsGroupbox.Text = "Font Effects"
        '
        'uiFontEffectsUnderlineCheckbox
        '
        Me.uiFontEffectsUnderlineCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiFontEffectsUnderlineCheckbox.Location = New System.Drawing.Point(14, 49)
        Me.uiFontEffectsUnderlineCheckbox.Name = "uiFontEffectsUnderlineCheckbox"
        Me.uiFontEffectsUnderlineCheckbox.Size = New System.Drawing.Size(69, 18)
        Me.uiFontEffectsUnderlineCheckbox.TabIndex = 1
        Me.uiFontEffectsUnderlineCheckbox.Text = "Underline"
        '
        'uiFontEffectsStrikeoutCheckbox
        '
        Me.uiFontEffectsStrikeoutCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uiFontEffectsStrikeoutCheckbox.Location = New System.Drawing.Point(14, 24)
        Me.uiFontEffectsStrikeoutCheckbox.Name = "uiFontEffectsStrikeoutCheckbox"
        Me.uiFontEffectsStrikeoutCheckbox.Size = New System.Drawing.Size(65, 18)
        Me.uiFontEffectsStrikeoutCheckbox.TabIndex = 0
        Me.uiFontEffectsStrikeoutCheckbox.Text = "Strikeout"
        '
        'uiFontSizeGroupbox
        '
        Me.uiFontSizeGroupbox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uiFontSizeGroupbox.Controls.Add(Me.uiFontSizeRadSpinEditor)
        Me.uiFontSizeGroupbox.FooterImageIndex = -1
        Me.uiFontSizeGroupbox.FooterImageKey = ""
        Me.uiFontSizeGroupbox.HeaderImageIndex = -1
        Me.uiFontSizeGroupbox.HeaderImageKey = ""
        Me.uiFontSizeGroupbox.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.uiFontSizeGroupbox.HeaderText = "Font Size"
        Me.uiFontSizeGroupbox.Location = New System.Drawing.Point(318, 12)
        Me.uiFontSizeGroupbox.Name = "uiFontSizeGroupbox"
        Me.uiFontSizeGroupbox.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontSizeGroupbox.RootElement.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.uiFontSizeGroupbox.Size = New System.Drawing.Size(200, 58)
        Me.uiFontSizeGroupbox.TabIndex = 3
        Me.uiFontSizeGroupbox.Text = "Font Size"
        '
        'uiFontSizeRadSpinEditor
        '
        Me.uiFontSizeRadSpinEditor.Location = New System.Drawing.Point(13, 23)
        Me.uiFontSizeRadSpinEditor.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.uiFontSizeRadSpinEditor.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.uiFontSizeRadSpinEditor.Name = "uiFontSizeRadSpinEditor"
        Me.uiFontSizeRadSpinEditor.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uiFontSizeRadSpinEditor.ShowBorder = True
        Me.uiFontSizeRadSpinEditor.Size = New System.Drawing.Size(91, 20)
        Me.uiFontSizeRadSpinEditor.TabIndex = 3
        Me.uiFontSizeRadSpinEditor.TabStop = False
        Me.uiFontSizeRadSpinEditor.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.uiFontSizeRadSpinEditor.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(532, 46)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(130, 28)
        Me.uiCancelButton.TabIndex = 6
        Me.uiCancelButton.Text = "Cancel"
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(532, 12)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(130, 28)
        Me.uiOkButton.TabIndex = 5
        Me.uiOkButton.Text = "OK"
        '
        'FontForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 299)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiFontSizeGroupbox)
        Me.Controls.Add(Me.uiFontEffectsGroupbox)
        Me.Controls.Add(Me.uiFontStyleGroupbox)
        Me.Controls.Add(Me.uiFontGroupbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FontForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Font"
        CType(Me.uiFontGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFontGroupbox.ResumeLayout(False)
        CType(Me.uiFontNameRadListControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFontStyleGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFontStyleGroupbox.ResumeLayout(False)
        CType(Me.uiFontStyleComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFontEffectsGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFontEffectsGroupbox.ResumeLayout(False)
        Me.uiFontEffectsGroupbox.PerformLayout()
        CType(Me.uiFontEffectsUnderlineCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFontEffectsStrikeoutCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFontSizeGroupbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFontSizeGroupbox.ResumeLayout(False)
        Me.uiFontSizeGroupbox.PerformLayout()
        CType(Me.uiFontSizeRadSpinEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiFontGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFontStyleGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFontEffectsGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiFontEffectsUnderlineCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiFontEffectsStrikeoutCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uiFontSizeGroupbox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiFontStyleComboBox As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uiFontSizeRadSpinEditor As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uiFontNameRadListControl As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uiFontPreviewControl As MirDotNet.FontFillPreviewControl
    Friend WithEvents uiHelpProvider As System.Windows.Forms.HelpProvider
End Class
