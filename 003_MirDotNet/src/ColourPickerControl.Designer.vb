Partial Class ColourPickerControl
    Inherits Telerik.WinControls.UI.RadColorSelector

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ColourPickerControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Name = "ColourPickerControl"
        Me.Size = New System.Drawing.Size(509, 396)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
