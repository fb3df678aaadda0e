' Shows a dialog listing image files that would be overwritten, lets the user tick which ones to
' replace, and records which button closed it. The caller fills ReplaceImageFiles before showing
' the form, because the grid binds to that same list when the form is shown. Ticks made in the
' ReplaceFile column are written into those bound objects. After the form closes, the caller reads
' ReplaceExistingDialogResult together with the per-file flags.
Imports Telerik.WinControls.UI
Imports MirDotNet.TelerikHelper.RadGridViewHelper

Partial Friend Class ReplaceExistingImageFilesForm

    ''' <summary>
    ''' The caller reads one of these values from ReplaceExistingDialogResult to decide what to do
    ''' with the listed files.
    ''' </summary>
    Public Enum ReplaceExistingImageFilesDialogResult
        ReplaceSelected = 0
        ReplaceAll = 1
        ReplaceNone = 2
        Cancel = 3
    End Enum

#Region " Private Members "

    ''' <summary>
    ''' This list is the grid's data source, so it must be filled before the Shown event, when
    ''' binding happens.
    ''' </summary>
    Private _replaceImageFiles As New List(Of ReplaceExistingImageFile)

    ''' <summary>
    ''' Starts as Cancel, so closing the window without pressing any of the four buttons reports
    ''' Cancel.
    ''' </summary>
    Private _replaceExistingDialogResult As ReplaceExistingImageFilesDialogResult = ReplaceExistingImageFilesDialogResult.Cancel
#End Region

#Region " Public Properties "

    Public ReadOnly Property ReplaceImageFiles As List(Of ReplaceExistingImageFile)
        Get
            Return _replaceImageFiles
        End Get
    End Property

    Public ReadOnly Property ReplaceExistingDialogResult As ReplaceExistingImageFilesDialogResult
        Get
            Return _replaceExistingDialogResult
        End Get
    End Property

#End Region

#Region "Form Events"

    ''' <summary>
    ''' The grid options are set before binding, and the DPI correction runs last so it measures the
    ''' grid after it has been filled.
    ''' </summary>
    Private Sub ReplaceExistingImageFilesForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ResourceForm()

        ConfigureImageFilesToReplaceGrid()
        LoadImageFilesToReplaceGrid()

        ConfigureHelp()

        Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(uiImageFilesToReplaceRadGridView, Me.CurrentAutoScaleDimensions, True, True)

    End Sub

    Private Sub uiImageFilesToReplaceRadGridView_ContextMenuOpening(sender As Object, e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uiImageFilesToReplaceRadGridView.ContextMenuOpening
        ' Cancelling the event suppresses the grid's built-in context menu entirely.
        e.Cancel = True
    End Sub

    Private Sub uiReplaceSelectedFilesRadButton_Click(sender As System.Object, e As System.EventArgs) Handles uiReplaceSelectedFilesRadButton.Click

        ' Each button stores its choice first and then closes, so the result is already set when
        ' the caller regains control.
        _replaceExistingDialogResult = ReplaceExistingImageFilesDialogResult.ReplaceSelected
        Me.Close()

    End Sub

    Private Sub uiReplaceAllFilesRadButton_Click(sender As System.Object, e As System.EventArgs) Handles uiReplaceAllFilesRadButton.Click

        _replaceExistingDialogResult = ReplaceExistingImageFilesDialogResult.ReplaceAll
        Me.Close()

    End Sub

    Private Sub uiDoNotReplaceFilesRadButton_Click(sender As System.Object, e As System.EventArgs) Handles uiDoNotReplaceFilesRadButton.Click

        _replaceExistingDialogResult = ReplaceExistingImageFilesDialogResult.ReplaceNone
        Me.Close()

    End Sub

    Private Sub uiCancelButton_Click(sender As System.Object, e As System.EventArgs) Handles uiCancelButton.Click

        _replaceExistingDialogResult = ReplaceExistingImageFilesDialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region "Private Methods"

    Private Sub ResourceForm()
        uiReplaceFilesInformationRadLabel.Text = My.Resources.Resource.ImageProcessorHelper_FileReplaceWarning_Message2
        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
        Me.Text = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_Text
        uiReplaceFilesQuestionRadLabel.Text = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_uiReplaceFilesQuestionRadLabel
        uiReplaceSelectedFilesRadButton.Text = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_uiReplaceSelectedFilesRadButton
        uiReplaceAllFilesRadButton.Text = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_uiReplaceAllFilesRadButton
        uiDoNotReplaceFilesRadButton.Text = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_uiDoNotReplaceFilesRadButton
    End Sub

    Private Sub ConfigureImageFilesToReplaceGrid()
        With uiImageFilesToReplaceRadGridView
            .ShowGroupPanel = False
            .MasterTemplate.AllowAddNewRow = False
            .MasterTemplate.AllowDeleteRow = False
            ' Row editing stays enabled only so the ReplaceFile checkbox can be toggled; the path
            ' column is made read-only after binding. Sorting is off, so rows keep the order of
            ' the list.
            .MasterTemplate.AllowEditRow = True
            .MasterTemplate.AllowColumnReorder = False
            .MasterTemplate.EnableFiltering = False
            .MasterTemplate.EnableSorting = False
            .SelectionMode = GridViewSelectionMode.FullRowSelect
            .MasterTemplate.ShowRowHeaderColumn = False
        End With

    End Sub

    Private Sub LoadImageFilesToReplaceGrid()

        ' Clearing the data source first forces the grid to regenerate its columns from the list,
        ' even if it was bound before.
        uiImageFilesToReplaceRadGridView.DataSource = Nothing
        uiImageFilesToReplaceRadGridView.DataSource = _replaceImageFiles

        With uiImageFilesToReplaceRadGridView
            .Columns("ImageFileIndex").IsVisible = False
            .Columns("ImageFileOutputPath").ReadOnly = True
            .Columns("ImageFileOutputPath").HeaderText = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_GridHeader_ImageFilePath
            .Columns("ReplaceFile").HeaderText = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_GridHeader_Replace
            ' The checkbox column gets a fixed width of 100, and Fill mode gives the path column
            ' the remaining width.
            RadGridViewGeneralHelper.SetRadGridColumnFixedWidth(.Columns("ReplaceFile"), 100)
            .MasterTemplate.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        End With

    End Sub

    Private Sub ConfigureHelp()
        uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath()

        uiHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)

        ' With the Topic navigator, pressing F1 on this form opens this page inside the help file.
        uiHelpProvider.SetHelpKeyword(Me, "frmreplacefilewarning.html")
    End Sub

#End Region

End Class
