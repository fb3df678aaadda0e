Partial Class PartialProcessingSuccessForm


#Region "Form constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Public properties"
    ''' <summary>
    ''' Fill this before the form is shown. The grid binds once in Shown, and List(Of T) raises no
    ''' change events, so later additions do not appear.
    ''' </summary>
    Private _failedToProcessImageFiles As New List(Of PartialProcessingSuccessImageFile)
    Public ReadOnly Property FailedToProcessImageFiles() As List(Of PartialProcessingSuccessImageFile)
        Get
            Return _failedToProcessImageFiles
        End Get
    End Property
#End Region

#Region "Form event handlers"

    ''' <summary>
    ''' Columns exist only after the data source is set, so loading must come after grid
    ''' configuration and last.
    ''' </summary>
    Private Sub PartialProcessingSuccessForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ResourceForm()
        ConfigureImageFilesFailedToProcessGrid()
        LoadImageFilesFailedToProcessGrid()
    End Sub

    Private Sub uiImageFilesFailedToProcessRadGridView_ContextMenuOpening(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uiImageFilesFailedToProcessRadGridView.ContextMenuOpening
        ' Cancelling suppresses the grid's built-in context menu.
        e.Cancel = True
    End Sub

    Private Sub uiOkButton_Click(sender As Object, e As EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

#End Region

#Region "Form functions"
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.MeterForm_ImageProcessingPartialSuccess_Title

        Me.uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK

        Me.uiFailedToProcessImageMessageRadLabel.Text = My.Resources.Resource.zm4PartialProcessingSuccessForm_ImageProcessingPartialSuccess_Message
    End Sub

    Private Sub ConfigureImageFilesFailedToProcessGrid()
        With Me.uiImageFilesFailedToProcessRadGridView

            'General properties
            .ShowGroupPanel = False

            'Can user add new rows
            .MasterTemplate.AllowAddNewRow = False

            'Can user delete rows
            .MasterTemplate.AllowDeleteRow = False

            'Can user edit rows
            .MasterTemplate.AllowEditRow = False

            'Can user reorder column headers
            .MasterTemplate.AllowColumnReorder = False

            'Can user filter column values
            .MasterTemplate.EnableFiltering = False

            'Can user sort column values
            .MasterTemplate.EnableSorting = False

            .SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect

            'Vertical row headers next to row data which shows which row clicked
            .MasterTemplate.ShowRowHeaderColumn = False

        End With
    End Sub

    Private Sub LoadImageFilesFailedToProcessGrid()
        ' Fixes issue with System.IndexOutOfRangeException when changing data source to another
        ' generic list with less items in it.
        Me.uiImageFilesFailedToProcessRadGridView.DataSource = Nothing
        Me.uiImageFilesFailedToProcessRadGridView.DataSource = Me._failedToProcessImageFiles

        With Me.uiImageFilesFailedToProcessRadGridView
            ' Column names come from the property names of PartialProcessingSuccessImageFile, so
            ' renaming those properties breaks these lookups. Only the path is shown.
            .Columns("ErrorReason").IsVisible = False
            .Columns("ImageFilePath").HeaderText = My.Resources.Resource.zm4ReplaceExistingImageFilesForm_GridHeader_ImageFilePath
            .MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        End With
    End Sub

#End Region

End Class
