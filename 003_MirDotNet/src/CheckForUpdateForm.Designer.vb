<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckForUpdateForm
#Region "Windows Form Designer generated code"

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckForUpdateForm))
        Me.uiDownloadRadProgressBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.uiCheckForUpdateBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.uiUpdateInformationRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uiDownloadUpdateBackgroundWorker = New System.ComponentModel.BackgroundWorker
        CType(Me.uiDownloadRadProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiUpdateInformationRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiDownloadRadProgressBar
        '
        Me.uiDownloadRadProgressBar.Dash = False
        Me.uiDownloadRadProgressBar.Location = New System.Drawing.Point(12, 46)
        Me.uiDownloadRadProgressBar.Name = "uiDownloadRadProgressBar"
        Me.uiDownloadRadProgressBar.Size = New System.Drawing.Size(367, 30)
        Me.uiDownloadRadProgressBar.TabIndex = 0
        Me.uiDownloadRadProgressBar.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiCheckForUpdateBackgroundWorker
        '
        Me.uiCheckForUpdateBackgroundWorker.WorkerSupportsCancellation = True
        '
        'uiUpdateInformationRadLabel
        '
        Me.uiUpdateInformationRadLabel.Location = New System.Drawing.Point(12, 12)
        Me.uiUpdateInformationRadLabel.Name = "uiUpdateInformationRadLabel"
        Me.uiUpdateInformationRadLabel.Size = New System.Drawing.Size(2, 2)
        Me.uiUpdateInformationRadLabel.TabIndex = 1
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(394, 46)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(130, 28)
        Me.uiCancelButton.TabIndex = 8
        Me.uiCancelButton.Text = "Cancel"
        '
        'uiDownloadUpdateBackgroundWorker
        '
        Me.uiDownloadUpdateBackgroundWorker.WorkerSupportsCancellation = True
        '
        'CheckForUpdateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 89)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiUpdateInformationRadLabel)
        Me.Controls.Add(Me.uiDownloadRadProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CheckForUpdateForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check for Updates"
        CType(Me.uiDownloadRadProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiUpdateInformationRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uiDownloadRadProgressBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents uiCheckForUpdateBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents uiUpdateInformationRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uiDownloadUpdateBackgroundWorker As System.ComponentModel.BackgroundWorker
#End Region

End Class
