<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupportForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SupportForm))
        Me.uiOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uiMultipleImageResizerLogoPicturebox = New System.Windows.Forms.PictureBox()
        Me.uiRadPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uiWebSiteLinklabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiWebLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiSupportEmailLinklabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiAddressLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiVersionNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiVersionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiDevelopedByPicturebox = New System.Windows.Forms.PictureBox()
        Me.uiSupportInformationLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiProductLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRadPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiRadPanel.SuspendLayout()
        CType(Me.uiWebSiteLinklabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiWebLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSupportEmailLinklabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiVersionNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiVersionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiSupportInformationLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiProductLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiOkButton
        '
        Me.uiOkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiOkButton.Location = New System.Drawing.Point(425, 459)
        Me.uiOkButton.Name = "uiOkButton"
        Me.uiOkButton.Size = New System.Drawing.Size(64, 28)
        Me.uiOkButton.TabIndex = 7
        Me.uiOkButton.Text = "OK"
        '
        'uiMultipleImageResizerLogoPicturebox
        '
        Me.uiMultipleImageResizerLogoPicturebox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiMultipleImageResizerLogoPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiMultipleImageResizerLogoPicturebox.Image = CType(resources.GetObject("uiMultipleImageResizerLogoPicturebox.Image"), System.Drawing.Image)
        Me.uiMultipleImageResizerLogoPicturebox.Location = New System.Drawing.Point(425, 12)
        Me.uiMultipleImageResizerLogoPicturebox.Name = "uiMultipleImageResizerLogoPicturebox"
        Me.uiMultipleImageResizerLogoPicturebox.Size = New System.Drawing.Size(64, 64)
        Me.uiMultipleImageResizerLogoPicturebox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiMultipleImageResizerLogoPicturebox.TabIndex = 6
        Me.uiMultipleImageResizerLogoPicturebox.TabStop = False
        '
        'uiRadPanel
        '
        Me.uiRadPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiRadPanel.Controls.Add(Me.uiWebSiteLinklabel)
        Me.uiRadPanel.Controls.Add(Me.uiWebLabel)
        Me.uiRadPanel.Controls.Add(Me.uiSupportEmailLinklabel)
        Me.uiRadPanel.Controls.Add(Me.uiEmailLabel)
        Me.uiRadPanel.Controls.Add(Me.uiAddressLabel)
        Me.uiRadPanel.Controls.Add(Me.uiVersionNumberLabel)
        Me.uiRadPanel.Controls.Add(Me.uiVersionLabel)
        Me.uiRadPanel.Controls.Add(Me.uiDevelopedByPicturebox)
        Me.uiRadPanel.Controls.Add(Me.uiSupportInformationLabel)
        Me.uiRadPanel.Controls.Add(Me.uiProductLabel)
        Me.uiRadPanel.Location = New System.Drawing.Point(12, 12)
        Me.uiRadPanel.Name = "uiRadPanel"
        Me.uiRadPanel.Size = New System.Drawing.Size(400, 475)
        Me.uiRadPanel.TabIndex = 5
        '
        'uiWebSiteLinklabel
        '
        Me.uiWebSiteLinklabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiWebSiteLinklabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.uiWebSiteLinklabel.ForeColor = System.Drawing.Color.Blue
        Me.uiWebSiteLinklabel.Location = New System.Drawing.Point(93, 438)
        Me.uiWebSiteLinklabel.Name = "uiWebSiteLinklabel"
        Me.uiWebSiteLinklabel.Size = New System.Drawing.Size(142, 18)
        Me.uiWebSiteLinklabel.TabIndex = 12
        Me.uiWebSiteLinklabel.Text = "SUPPORT WEB SITE HERE"
        '
        'uiWebLabel
        '
        Me.uiWebLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiWebLabel.Location = New System.Drawing.Point(13, 438)
        Me.uiWebLabel.Name = "uiWebLabel"
        Me.uiWebLabel.Size = New System.Drawing.Size(29, 18)
        Me.uiWebLabel.TabIndex = 11
        Me.uiWebLabel.Text = "Web"
        '
        'uiSupportEmailLinklabel
        '
        Me.uiSupportEmailLinklabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiSupportEmailLinklabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.uiSupportEmailLinklabel.ForeColor = System.Drawing.Color.Blue
        Me.uiSupportEmailLinklabel.Location = New System.Drawing.Point(93, 405)
        Me.uiSupportEmailLinklabel.Name = "uiSupportEmailLinklabel"
        Me.uiSupportEmailLinklabel.Size = New System.Drawing.Size(126, 18)
        Me.uiSupportEmailLinklabel.TabIndex = 10
        Me.uiSupportEmailLinklabel.Text = "SUPPORT EMAIL HERE"
        '
        'uiEmailLabel
        '
        Me.uiEmailLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiEmailLabel.Location = New System.Drawing.Point(13, 405)
        Me.uiEmailLabel.Name = "uiEmailLabel"
        Me.uiEmailLabel.Size = New System.Drawing.Size(33, 18)
        Me.uiEmailLabel.TabIndex = 9
        Me.uiEmailLabel.Text = "Email"
        '
        'uiAddressLabel
        '
        Me.uiAddressLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiAddressLabel.Location = New System.Drawing.Point(13, 266)
        Me.uiAddressLabel.Name = "uiAddressLabel"
        Me.uiAddressLabel.Size = New System.Drawing.Size(129, 18)
        Me.uiAddressLabel.TabIndex = 8
        Me.uiAddressLabel.Text = "ADDRESS LOADED HERE"
        '
        'uiVersionNumberLabel
        '
        Me.uiVersionNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiVersionNumberLabel.Location = New System.Drawing.Point(93, 143)
        Me.uiVersionNumberLabel.Name = "uiVersionNumberLabel"
        Me.uiVersionNumberLabel.Size = New System.Drawing.Size(40, 18)
        Me.uiVersionNumberLabel.TabIndex = 7
        Me.uiVersionNumberLabel.Text = "X.X.X.X"
        '
        'uiVersionLabel
        '
        Me.uiVersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiVersionLabel.Location = New System.Drawing.Point(13, 143)
        Me.uiVersionLabel.Name = "uiVersionLabel"
        Me.uiVersionLabel.Size = New System.Drawing.Size(44, 18)
        Me.uiVersionLabel.TabIndex = 6
        Me.uiVersionLabel.Text = "Version"
        '
        'uiDevelopedByPicturebox
        '
        Me.uiDevelopedByPicturebox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.uiDevelopedByPicturebox.Image = CType(resources.GetObject("uiDevelopedByPicturebox.Image"), System.Drawing.Image)
        Me.uiDevelopedByPicturebox.Location = New System.Drawing.Point(13, 15)
        Me.uiDevelopedByPicturebox.Name = "uiDevelopedByPicturebox"
        Me.uiDevelopedByPicturebox.Size = New System.Drawing.Size(374, 88)
        Me.uiDevelopedByPicturebox.TabIndex = 5
        Me.uiDevelopedByPicturebox.TabStop = False
        '
        'uiSupportInformationLabel
        '
        Me.uiSupportInformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiSupportInformationLabel.AutoSize = False
        Me.uiSupportInformationLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiSupportInformationLabel.Location = New System.Drawing.Point(13, 181)
        Me.uiSupportInformationLabel.Name = "uiSupportInformationLabel"
        Me.uiSupportInformationLabel.Size = New System.Drawing.Size(374, 79)
        Me.uiSupportInformationLabel.TabIndex = 2
        Me.uiSupportInformationLabel.Text = "For support or product information please contact Example Software Ltd by " & _
            "email, mail, or through the Multiple Image Resizer .NET website."
        '
        'uiProductLabel
        '
        Me.uiProductLabel.BackColor = System.Drawing.Color.Transparent
        Me.uiProductLabel.Location = New System.Drawing.Point(13, 112)
        Me.uiProductLabel.Name = "uiProductLabel"
        Me.uiProductLabel.Size = New System.Drawing.Size(146, 18)
        Me.uiProductLabel.TabIndex = 0
        Me.uiProductLabel.Text = "Multiple Image Resizer .NET"
        '
        'SupportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 499)
        Me.Controls.Add(Me.uiOkButton)
        Me.Controls.Add(Me.uiMultipleImageResizerLogoPicturebox)
        Me.Controls.Add(Me.uiRadPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SupportForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Support"
        CType(Me.uiOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMultipleImageResizerLogoPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRadPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiRadPanel.ResumeLayout(False)
        Me.uiRadPanel.PerformLayout()
        CType(Me.uiWebSiteLinklabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiWebLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSupportEmailLinklabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiVersionNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiVersionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDevelopedByPicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiSupportInformationLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiProductLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiMultipleImageResizerLogoPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiRadPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uiDevelopedByPicturebox As System.Windows.Forms.PictureBox
    Friend WithEvents uiSupportInformationLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiProductLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiVersionNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiVersionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiAddressLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiWebSiteLinklabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiWebLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiSupportEmailLinklabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiEmailLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiToolTip As System.Windows.Forms.ToolTip
End Class
