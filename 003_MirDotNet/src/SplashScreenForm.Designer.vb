<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreenForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreenForm))
        Me.uiApplicationNameLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiVersionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiLogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.uiCopyrightLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uiApplicationNameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiVersionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCopyrightLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiApplicationNameLabel
        '
        Me.uiApplicationNameLabel.AutoSize = False
        Me.uiApplicationNameLabel.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiApplicationNameLabel.Location = New System.Drawing.Point(12, 8)
        Me.uiApplicationNameLabel.Name = "uiApplicationNameLabel"
        Me.uiApplicationNameLabel.Size = New System.Drawing.Size(345, 31)
        Me.uiApplicationNameLabel.TabIndex = 0
        Me.uiApplicationNameLabel.Text = "Multiple Image Resizer .NET"
        Me.uiApplicationNameLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiVersionLabel
        '
        Me.uiVersionLabel.AutoSize = False
        Me.uiVersionLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiVersionLabel.Location = New System.Drawing.Point(12, 45)
        Me.uiVersionLabel.Name = "uiVersionLabel"
        Me.uiVersionLabel.Size = New System.Drawing.Size(345, 25)
        Me.uiVersionLabel.TabIndex = 1
        Me.uiVersionLabel.Text = "Version"
        Me.uiVersionLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiLogoPictureBox
        '
        Me.uiLogoPictureBox.Image = CType(resources.GetObject("uiLogoPictureBox.Image"), System.Drawing.Image)
        Me.uiLogoPictureBox.Location = New System.Drawing.Point(93, 85)
        Me.uiLogoPictureBox.Name = "uiLogoPictureBox"
        Me.uiLogoPictureBox.Size = New System.Drawing.Size(170, 171)
        Me.uiLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.uiLogoPictureBox.TabIndex = 2
        Me.uiLogoPictureBox.TabStop = False
        '
        'uiCopyrightLabel
        '
        Me.uiCopyrightLabel.AutoSize = False
        Me.uiCopyrightLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiCopyrightLabel.Location = New System.Drawing.Point(12, 270)
        Me.uiCopyrightLabel.Name = "uiCopyrightLabel"
        Me.uiCopyrightLabel.Size = New System.Drawing.Size(345, 29)
        Me.uiCopyrightLabel.TabIndex = 3
        Me.uiCopyrightLabel.Text = "Copyright"
        Me.uiCopyrightLabel.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'SplashScreenForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(369, 311)
        Me.ControlBox = False
        Me.Controls.Add(Me.uiCopyrightLabel)
        Me.Controls.Add(Me.uiLogoPictureBox)
        Me.Controls.Add(Me.uiVersionLabel)
        Me.Controls.Add(Me.uiApplicationNameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreenForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.uiApplicationNameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiVersionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCopyrightLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiApplicationNameLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiVersionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiLogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents uiCopyrightLabel As Telerik.WinControls.UI.RadLabel

End Class
