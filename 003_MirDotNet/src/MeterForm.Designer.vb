<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeterForm))
        Me.uiRadProgressBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.uiCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.processingBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.uiRadProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiRadProgressBar
        '
        Me.uiRadProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiRadProgressBar.Dash = False
        Me.uiRadProgressBar.Location = New System.Drawing.Point(12, 9)
        Me.uiRadProgressBar.Name = "uiRadProgressBar"
        Me.uiRadProgressBar.Size = New System.Drawing.Size(482, 30)
        Me.uiRadProgressBar.TabIndex = 0
        Me.uiRadProgressBar.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uiCancelButton
        '
        Me.uiCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uiCancelButton.Location = New System.Drawing.Point(500, 9)
        Me.uiCancelButton.Name = "uiCancelButton"
        Me.uiCancelButton.Size = New System.Drawing.Size(130, 28)
        Me.uiCancelButton.TabIndex = 7
        Me.uiCancelButton.Text = "Cancel"
        '
        'processingBackgroundWorker
        '
        Me.processingBackgroundWorker.WorkerSupportsCancellation = True
        '
        'MeterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 51)
        Me.Controls.Add(Me.uiCancelButton)
        Me.Controls.Add(Me.uiRadProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MeterForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Processing Images"
        CType(Me.uiRadProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiRadProgressBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents uiCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents processingBackgroundWorker As System.ComponentModel.BackgroundWorker
End Class
