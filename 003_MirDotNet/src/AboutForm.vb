Imports Telerik.WinControls.UI

''' <summary>
''' Help > About: the version, copyright and what the program is made with. The labels with a
''' web address open it when clicked.
''' </summary>
Friend Class AboutForm
    Inherits RadForm

    ''' <summary>
    ''' Its DialogResult is set to OK further down, so a click closes the form when it is shown with
    ''' ShowDialog.
    ''' </summary>
    Private WithEvents uiOkButton As New RadButton
    ''' <summary>
    ''' One tooltip holder serves every link label. Field initializers run before the constructor
    ''' body, so it already exists when CreateLabel registers tips on it.
    ''' </summary>
    Private ReadOnly uiToolTip As New ToolTip

    Public Sub New()
        Me.Text = My.Resources.Resource.AboutForm_Text
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        ' GrowAndShrink lets the form size itself to the auto-sized flow panel, so it fits the
        ' labels and the button without a fixed size.
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink

        ' TopDown flow stacks the controls in the order they are added, so the OK button sits at
        ' the bottom.
        Dim uiLayoutPanel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(12)}
        With uiLayoutPanel.Controls
            .Add(CreateLabel("Multiple Image Resizer .NET", "http://www.product.example", My.Resources.Resource.AboutForm_ClickHereToVisitMultipleImageResizer))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiVersionLabel & Space(1) & My.Application.Info.Version.ToString, "", ""))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiCopyrightLabel, "", ""))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiDevelopedByLabel, "http://www.vendor.example", My.Resources.Resource.AboutForm_ClickHereToVisitIxvalio))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiDevelopedUsingLabel, "http://www.microsoft.com/visualstudio", My.Resources.Resource.AboutForm_ClickHereToVisitMicrosoftVisualStudio))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiDevelopedWithLabel, "", ""))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiFreeImageFIPLLabel, "http://freeimage.sourceforge.net", My.Resources.Resource.AboutForm_ClickHereToVisitFreeImage))
            .Add(CreateLabel(My.Resources.Resource.AboutForm_uiWarningLabel, "", ""))
            .Add(uiOkButton)
        End With
        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
        uiOkButton.DialogResult = Windows.Forms.DialogResult.OK
        ' With AcceptButton set, pressing Enter closes the dialog the same way as clicking OK.
        Me.AcceptButton = uiOkButton
        Me.Controls.Add(uiLayoutPanel)
    End Sub

    ''' <summary>
    ''' An empty url gives a plain label. Any other url is kept in Tag, the label is styled as a
    ''' link and the click handler is attached. A maximum height of 0 leaves the height unbounded,
    ''' so text wider than 420 pixels wraps.
    ''' </summary>
    Private Function CreateLabel(ByVal text As String, ByVal url As String, ByVal toolTip As String) As RadLabel
        Dim theLabel As New RadLabel With {.Text = text, .AutoSize = True, .MaximumSize = New Size(420, 0)}
        If url <> "" Then
            theLabel.Tag = url
            theLabel.Cursor = Cursors.Hand
            theLabel.ForeColor = Color.Blue
            uiToolTip.SetToolTip(theLabel, toolTip)
            AddHandler theLabel.Click, AddressOf LinkLabel_Click
        End If
        Return theLabel
    End Function

    Private Sub LinkLabel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only labels given a url have this handler, so Tag always holds the non-empty url stored
        ' by CreateLabel.
        StartExternalProcessByFileName(CStr(CType(sender, Control).Tag), True, False, "")
    End Sub

End Class
