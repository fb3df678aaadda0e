<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorForm))
        Me.uiErrorLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uiErrorLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uiEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSupportEmailLinklabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiErrorMessageTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.uiCopyErrorToClipboardButton = New Telerik.WinControls.UI.RadButton()
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uiRestoreDefaultSettingsButton = New Telerik.WinControls.UI.RadButton()
        Me.uiErrorLabel3 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uiErrorLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSupportEmailLinklabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorMessageTextbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCopyErrorToClipboardButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRestoreDefaultSettingsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiErrorLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiErrorLabel1
        '
        Me.uiErrorLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorLabel1.AutoSize = False
        Me.uiErrorLabel1.BackColor = System.Drawing.Color.Transparent
        Me.uiErrorLabel1.Location = New System.Drawing.Point(12, 12)
        Me.uiErrorLabel1.Name = "uiErrorLabel1"
        Me.uiErrorLabel1.Size = New System.Drawing.Size(642, 39)
        Me.uiErrorLabel1.TabIndex = 0
        Me.uiErrorLabel1.Text = "Sorry but an unexpected error has occured in the software"
        '
        'uiErrorLabel2
        '
        Me.uiErrorLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorLabel2.AutoSize = False
        Me.uiErrorLabel2.BackColor = System.Drawing.Color.Transparent
        Me.uiErrorLabel2.Location = New System.Drawing.Point(12, 57)
        Me.uiErrorLabel2.Name = "uiErrorLabel2"
        Me.uiErrorLabel2.Size = New System.Drawing.Size(642, 43)
        Me.uiErrorLabel2.TabIndex = 1
        Me.uiErrorLabel2.Text = "Please copy the error message below and report it to Multiple Image Resizer .NET t" & _
            "echnical support for investigation"
        '
        'uiEmailLabel
        '
        Me.uiEmailLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiEmailLabel.Location = New System.Drawing.Point(12, 107)
        Me.uiEmailLabel.Name = "uiEmailLabel"
        Me.uiEmailLabel.Size = New System.Drawing.Size(35, 18)
        Me.uiEmailLabel.TabIndex = 2
        Me.uiEmailLabel.Text = "Email:"
        '
        'uiSupportEmailLinklabel
        '
        Me.uiSupportEmailLinklabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiSupportEmailLinklabel.ForeColor = System.Drawing.Color.Blue
        Me.uiSupportEmailLinklabel.Location = New System.Drawing.Point(78, 107)
        Me.uiSupportEmailLinklabel.Name = "uiSupportEmailLinklabel"
        Me.uiSupportEmailLinklabel.Size = New System.Drawing.Size(125, 17)
        Me.uiSupportEmailLinklabel.TabIndex = 3
        Me.uiSupportEmailLinklabel.Text = "<html><u><b>SUPPORT EMAIL HERE</b></u>"
        '
        'uiErrorMessageTextbox
        '
        Me.uiErrorMessageTextbox.AcceptsReturn = True
        Me.uiErrorMessageTextbox.AcceptsTab = True
        Me.uiErrorMessageTextbox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorMessageTextbox.Location = New System.Drawing.Point(12, 131)
        Me.uiErrorMessageTextbox.Multiline = True
        Me.uiErrorMessageTextbox.Name = "uiErrorMessageTextbox"
        Me.uiErrorMessageTextbox.ReadOnly = True
        Me.uiErrorMessageTextbox.RootElement.StretchVertically = True
        Me.uiErrorMessageTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uiErrorMessageTextbox.Size = New System.Drawing.Size(642, 283)
        Me.uiErrorMessageTextbox.TabIndex = 4
        Me.uiErrorMessageTextbox.TabStop = False
        '
        'uiCopyErrorToClipboardButton
        '
        Me.uiCopyErrorToClipboardButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCopyErrorToClipboardButton.Location = New System.Drawing.Point(289, 460)
        Me.uiCopyErrorToClipboardButton.Name = "uiCopyErrorToClipboardButton"
        Me.uiCopyErrorToClipboardButton.Size = New System.Drawing.Size(214, 28)
        Me.uiCopyErrorToClipboardButton.TabIndex = 7
        Me.uiCopyErrorToClipboardButton.Text = "Copy Error To Clipboard"
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(509, 460)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(145, 28)
        Me.uiOkButton.TabIndex = 8
        Me.uiOkButton.Text = "OK"
        '
        'uiRestoreDefaultSettingsButton
        '
        Me.uiRestoreDefaultSettingsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uiRestoreDefaultSettingsButton.AutoSize = True
        Me.uiRestoreDefaultSettingsButton.Location = New System.Drawing.Point(12, 460)
        Me.uiRestoreDefaultSettingsButton.MinimumSize = New System.Drawing.Size(178, 28)
        Me.uiRestoreDefaultSettingsButton.Name = "uiRestoreDefaultSettingsButton"
        Me.uiRestoreDefaultSettingsButton.RootElement.MinSize = New System.Drawing.Size(178, 28)
        Me.uiRestoreDefaultSettingsButton.Size = New System.Drawing.Size(178, 28)
        Me.uiRestoreDefaultSettingsButton.TabIndex = 6
        Me.uiRestoreDefaultSettingsButton.Text = "Restore Default Settings"
        '
        'uiErrorLabel3
        '
        Me.uiErrorLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiErrorLabel3.AutoSize = False
        Me.uiErrorLabel3.BackColor = System.Drawing.Color.Transparent
        Me.uiErrorLabel3.Location = New System.Drawing.Point(12, 420)
        Me.uiErrorLabel3.Name = "uiErrorLabel3"
        Me.uiErrorLabel3.Size = New System.Drawing.Size(642, 39)
        Me.uiErrorLabel3.TabIndex = 5
        Me.uiErrorLabel3.Text = "Note when you click the OK button the software will close"
        '
        'ErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 501)
        Me.Controls.Add(Me.uiErrorLabel3)
        Me.Controls.Add(Me.uiRestoreDefaultSettingsButton)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiCopyErrorToClipboardButton)
        Me.Controls.Add(Me.uiErrorMessageTextbox)
        Me.Controls.Add(Me.uiSupportEmailLinklabel)
        Me.Controls.Add(Me.uiEmailLabel)
        Me.Controls.Add(Me.uiErrorLabel2)
        Me.Controls.Add(Me.uiErrorLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(601, 535)
        Me.Name = "ErrorForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MinSize = New System.Drawing.Size(601, 535)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Error"
        CType(Me.uiErrorLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSupportEmailLinklabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorMessageTextbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCopyErrorToClipboardButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRestoreDefaultSettingsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiErrorLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiErrorLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiErrorLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiEmailLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSupportEmailLinklabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiErrorMessageTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uiCopyErrorToClipboardButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiRestoreDefaultSettingsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiErrorLabel3 As Telerik.WinControls.UI.RadLabel
End Class
