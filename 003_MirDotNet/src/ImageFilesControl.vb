' Keeps a collection of image files and shows it in a grid that is bound to that collection. The
' user can add images by picking a folder, scanning a folder tree, picking individual files, or
' dragging files and folders onto the grid. Every add path keeps only names whose lowered
' extension is in the supported load list, appends ImageFile objects to the shared collection, and
' then rebinds the grid through LoadImageFilesGrid. The selected row is read back as its bound
' ImageFile and reported to the host through events, along with requests to view the image or its
' properties. InitializeControl has to run first, because it sets menu texts, configures the grid
' and binds it for the first time.
Imports System.IO

Friend Class ImageFilesControl

#Region "Class Level Variables"

    ''' <summary>
    ''' Holds the data cell whose context menu is opening. It is reset to Nothing each time, and
    ''' stays Nothing when the menu was opened from anything other than a data cell.
    ''' </summary>
    Private _currentImageFileGridCell As Telerik.WinControls.UI.GridDataCellElement = Nothing

    '-- Occasionally when we display the context menu via right clicking on the control
    '-- a seperate mousedown event fires from the control after we finish the context menu
    '-- we toggle this flag so that it only fires once and the context menu still displays
    '-- otherwise it disappears.
    Private _showingContextMenuSuppressMouseDownRightClick As Boolean = False

    ''' <summary>
    ''' This is the one collection the grid is bound to, and every add, remove and clear goes
    ''' through it. Rows only change after LoadImageFilesGrid rebinds the grid.
    ''' </summary>
    Private _imageFiles As New RennoRix.ImageFileCollection

#End Region

#Region "Public Events"

    ''' <summary>
    ''' The next three request events are raised only from their menu items, and only when a row is
    ''' selected, so TheImageFile is never Nothing for them.
    ''' </summary>
    Public Event RequestToViewProcessedImage As EventHandler(Of ImageFilesControlEventArgs)

    Public Event RequestToViewUnProcessedImage As EventHandler(Of ImageFilesControlEventArgs)

    Public Event RequestToDisplayImageProperties As EventHandler(Of ImageFilesControlEventArgs)

    ''' <summary>
    ''' Raised on grid selection changes, after a removal and after a clear. TheImageFile may be
    ''' Nothing, which means no file is selected or the list is empty.
    ''' </summary>
    Public Event SelectedImageFileChanged As EventHandler(Of ImageFilesControlEventArgs)

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Hands out the live collection instance. Assigning a new one does not refresh the grid; the
    ''' new contents appear only after the next load, for example through InitializeControl.
    ''' </summary>
    Public Property SelectedImageFiles() As RennoRix.ImageFileCollection
        Get
            Return _imageFiles
        End Get
        Set(value As RennoRix.ImageFileCollection)
            _imageFiles = value
        End Set
    End Property

#End Region

#Region ".NET Generated Control Events"

    Private Sub ImageFilesControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' GetSelectedImageFile returns Nothing when the list is empty or no row is selected, so
    ''' listeners must handle a Nothing file here.
    ''' </summary>
    Private Sub uiImageFileRadGridView_SelectionChanged(sender As Object, e As EventArgs) Handles uiImageFileRadGridView.SelectionChanged
        '-- a selection has changed in image files listing
        Dim imageFile As RennoRix.ImageFile = GetSelectedImageFile()
        Dim selectionArgs As New ImageFilesControlEventArgs
        selectionArgs.TheImageFile = imageFile
        RaiseEvent SelectedImageFileChanged(Me, selectionArgs)
    End Sub

    Private Sub uiImageFileRadGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles uiImageFileRadGridView.KeyUp
        ' Delete takes the same path as the Remove menu item, including raising the follow-up
        ' selection event.
        If (e.KeyCode = Keys.Delete) Then
            RemoveSelectedImage()
        End If
    End Sub

    Private Sub uiAddFolderOfImagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiAddFolderOfImagesToolStripMenuItem.Click
        AddFolderOfImages()
    End Sub

    Private Sub uiScanForImagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiScanForImagesToolStripMenuItem.Click
        ScanForImages()
    End Sub

    Private Sub uiAddIndividualImagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiAddIndividualImagesToolStripMenuItem.Click
        AddIndividualImages()
    End Sub

    Private Sub uiRemoveSelectedImageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiRemoveSelectedImageToolStripMenuItem.Click
        RemoveSelectedImage()
    End Sub

    Private Sub uiClearAllImagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiClearAllImagesToolStripMenuItem.Click
        ClearAllImages()
    End Sub

    ''' <summary>
    ''' The three view and properties handlers share one pattern: they do nothing without a selected
    ''' row, otherwise they wrap the bound ImageFile and leave the actual viewing to the host.
    ''' </summary>
    Private Sub uiViewUnprocessedImageFullSizeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiViewUnprocessedImageFullSizeToolStripMenuItem.Click

        Dim imageFile As RennoRix.ImageFile = GetSelectedImageFile()
        If (imageFile IsNot Nothing) Then
            Dim eventArgs As New ImageFilesControlEventArgs()
            eventArgs.TheImageFile = imageFile
            RaiseEvent RequestToViewUnProcessedImage(Me, eventArgs)
        End If

    End Sub

    Private Sub uiViewProcessedImageFullSizeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiViewProcessedImageFullSizeToolStripMenuItem.Click

        Dim imageFile As RennoRix.ImageFile = GetSelectedImageFile()
        If (imageFile IsNot Nothing) Then
            Dim eventArgs As New ImageFilesControlEventArgs()
            eventArgs.TheImageFile = imageFile
            RaiseEvent RequestToViewProcessedImage(Me, eventArgs)
        End If

    End Sub

    Private Sub uiPropertiesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles uiPropertiesToolStripMenuItem.Click

        Dim imageFile As RennoRix.ImageFile = GetSelectedImageFile()
        If (imageFile IsNot Nothing) Then
            Dim eventArgs As New ImageFilesControlEventArgs()
            eventArgs.TheImageFile = imageFile
            RaiseEvent RequestToDisplayImageProperties(Me, eventArgs)
        End If

    End Sub

    Private Sub uiImageFileRadGridView_DragEnter(sender As Object, e As DragEventArgs) Handles uiImageFileRadGridView.DragEnter
        '-- some data is being dragged onto the control, find out what it is (if anything suitable)
        Dim dropData As DataObject = CType(e.Data, DataObject)
        ' The drop data is scanned here, including listing the files of any dropped folder, and
        ' scanned again on drop. The Copy effect is offered only when at least one supported file
        ' is found; otherwise the effect is left as it was.
        If (GetDropDataSupportedImageFiles(dropData).Count > 0) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub uiImageFileRadGridView_DragDrop(sender As Object, e As DragEventArgs) Handles uiImageFileRadGridView.DragDrop
        '-- found out what is being dragged into this control is of use, find it out again and get it
        Dim dropData As DataObject = CType(e.Data, DataObject)
        Dim dropImages As List(Of String) = GetDropDataSupportedImageFiles(dropData)
        ' Each path becomes its own ImageFile inside a try block, so a file whose construction
        ' throws is skipped and the rest are still added. The grid is rebound once, after the
        ' loop.
        If (dropImages.Count > 0) Then
            '-- function returns a list of files/folders to add, load grid of files from these
            For Each theFileToAdd As String In dropImages
                Try
                    Dim thisImage As New RennoRix.ImageFile(theFileToAdd)
                    _imageFiles.Add(thisImage)
                Catch ex As Exception
                    '-- suppress any error
                End Try
            Next
            LoadImageFilesGrid()
        End If
    End Sub

    Private Sub uiImageFileRadGridView_ContextMenuOpening(sender As Object, e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uiImageFileRadGridView.ContextMenuOpening

        Dim provider As Telerik.WinControls.UI.IContextMenuProvider = e.ContextMenuProvider
        _currentImageFileGridCell = Nothing

        ' Only a data cell keeps the menu open. Opening from a header, the empty area or any other
        ' element is cancelled here.
        _currentImageFileGridCell = TryCast(e.ContextMenuProvider, Telerik.WinControls.UI.GridDataCellElement)
        If (_currentImageFileGridCell Is Nothing) Then
            e.Cancel = True
            Exit Sub
        End If

        ' On a cell every item starts enabled, because a row is under the pointer. Clear is turned
        ' off again when the collection is empty.
        uiAddFolderOfImagesToolStripMenuItem.Enabled = True
        uiScanForImagesToolStripMenuItem.Enabled = True
        uiAddIndividualImagesToolStripMenuItem.Enabled = True
        uiRemoveSelectedImageToolStripMenuItem.Enabled = True
        uiClearAllImagesToolStripMenuItem.Enabled = True
        uiViewUnprocessedImageFullSizeToolStripMenuItem.Enabled = True
        uiViewProcessedImageFullSizeToolStripMenuItem.Enabled = True
        uiPropertiesToolStripMenuItem.Enabled = True

        If (_imageFiles.Count = 0) Then
            uiClearAllImagesToolStripMenuItem.Enabled = False
        End If


        e.ContextMenu = uiImageFileWindowRadContextMenu.DropDown
        ' The cell menu has just been set up, so the flag makes the right MouseDown that follows
        ' return early instead of showing the menu a second time.
        _showingContextMenuSuppressMouseDownRightClick = True

    End Sub

    Private Sub uiImageFileRadGridView_MouseDown(sender As Object, e As MouseEventArgs) Handles uiImageFileRadGridView.MouseDown
        '-- this may not be enough, depending on what actually causes the context menus to work
        '-- better than it should. We will have to override their own to get the correct one.
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            ' The flag is consumed by exactly one right click. That lets the next plain right
            ' click, for example on the empty area under the rows, reach the fallback below.
            If (_showingContextMenuSuppressMouseDownRightClick = True) Then
                _showingContextMenuSuppressMouseDownRightClick = False
                Exit Sub
            End If
            ' Test for correct RightClick component
            Dim testGrid As Telerik.WinControls.UI.RadGridView = DirectCast(sender, Telerik.WinControls.UI.RadGridView)
            ' The point is relative to the grid. If the header is 30 pixels tall, a click at Y =
            ' 12 falls in the header and shows no menu, while Y = 45 shows it.
            Dim headerHeight As Integer = testGrid.TableElement.TableHeaderHeight
            Dim safeHit As Boolean = False
            If (e.Y < headerHeight) Then
                safeHit = True
            End If

            ' The fallback menu does not assume a row under the pointer, so the remove, view and
            ' properties items are disabled and only the add, scan and clear actions are offered.
            uiAddFolderOfImagesToolStripMenuItem.Enabled = True
            uiScanForImagesToolStripMenuItem.Enabled = True
            uiAddIndividualImagesToolStripMenuItem.Enabled = True
            uiRemoveSelectedImageToolStripMenuItem.Enabled = False
            uiClearAllImagesToolStripMenuItem.Enabled = True
            uiViewUnprocessedImageFullSizeToolStripMenuItem.Enabled = False
            uiViewProcessedImageFullSizeToolStripMenuItem.Enabled = False
            uiPropertiesToolStripMenuItem.Enabled = False

            If (_imageFiles.Count = 0) Then
                uiClearAllImagesToolStripMenuItem.Enabled = False
            End If

            If (safeHit = False) Then
                ' Show takes screen coordinates, so the click location is converted from grid
                ' coordinates first.
                Dim screenCoords As Point = (TryCast(sender, Control).PointToScreen(e.Location))
                ' Display the ContextMenu
                uiImageFileWindowRadContextMenu.Show(screenCoords.X, screenCoords.Y)
            End If

        End If

    End Sub

#End Region

#Region "Public Functions and Subs for External Caller"

    ''' <summary>
    ''' The order matters: menu texts first, then grid options, then the first bind of the
    ''' collection, which creates the columns LoadImageFilesGrid renames and moves.
    ''' </summary>
    Public Sub InitializeControl()
        ResourceControl()
        ConfigureImageFilesGrid()
        LoadImageFilesGrid()
    End Sub

    ''' <summary>
    ''' Only the menu texts come from resources here; the grid header texts are set on every load in
    ''' LoadImageFilesGrid.
    ''' </summary>
    Public Sub ResourceControl()
        uiAddFolderOfImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiAddFolderOfImagesToolStripMenuItem
        uiAddIndividualImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiAddIndividualImagesToolStripMenuItem
        uiClearAllImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiClearAllImagesToolStripMenuItem
        uiPropertiesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiPropertiesToolStripMenuItem
        uiRemoveSelectedImageToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiRemoveSelectedImageToolStripMenuItem
        uiScanForImagesToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiScanForImagesToolStripMenuItem
        uiViewProcessedImageFullSizeToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiViewProcessedImageFullSizeToolStripMenuItem
        uiViewUnprocessedImageFullSizeToolStripMenuItem.Text = My.Resources.Resource.ImageFilesControl_uiViewUnprocessedImageFullSizeToolStripMenuItem
    End Sub

    ''' <summary>
    ''' Only the top level of the chosen folder is read, with no subfolders. An
    ''' UnauthorizedAccessException anywhere inside the try block shows the error box and skips the
    ''' dialog disposal and the grid reload.
    ''' </summary>
    Public Sub AddFolderOfImages()

        Try
            Dim foundFiles As Boolean = False

            Dim fileChooserDialog As New FolderBrowserDialog
            fileChooserDialog.Description = My.Resources.Resource.ImageFilesControl_BrowseAddFolderOfImages
            ' The dialog starts at the last folder used by any add path, and after OK the
            ' remembered folder is updated for the next add or scan.
            fileChooserDialog.SelectedPath = Helper.LastFolderForAddImages

            Dim dialogResult As DialogResult = fileChooserDialog.ShowDialog(Me)
            If dialogResult = DialogResult.OK Then
                ' The grid is rebound whenever the dialog returns OK, even if no file in the
                ' folder matched.
                foundFiles = True

                Dim acceptExtensions As System.Collections.Specialized.StringCollection = RennoRix.SupportedImageFormat.GetImageFormats.GetSupportedLoadExtensions
                Dim foldernameSelected As String = fileChooserDialog.SelectedPath
                Dim result() As String = Directory.GetFiles(foldernameSelected)
                For Each s As String In result
                    ' The match is exact and case sensitive, so a name like A.JPG gives .JPG,
                    ' which is lowered to .jpg before the lookup in the supported list. Any
                    ' exception from the ImageFile constructor is not caught here.
                    If (acceptExtensions.IndexOf(Path.GetExtension(s).ToLower(System.Globalization.CultureInfo.InvariantCulture)) >= 0) Then
                        Dim thisImage As New RennoRix.ImageFile(s)
                        _imageFiles.Add(thisImage)
                    End If
                Next

                Helper.LastFolderForAddImages = fileChooserDialog.SelectedPath

            End If

            fileChooserDialog.Dispose()
            fileChooserDialog = Nothing

            If foundFiles = True Then
                LoadImageFilesGrid()
            End If

        Catch ex As UnauthorizedAccessException
            MessageBox.Show(Me,
                            My.Resources.Resource.ImageFilesControl_AddFolderOfImagesError_Message,
                            My.Resources.Resource.ImageFilesControl_AddFolderOfImagesError_Title,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Works like AddFolderOfImages but searches every subfolder, and an empty selected path means
    ''' the dialog was cancelled.
    ''' </summary>
    Public Sub ScanForImages()

        Dim theFilesFound As Boolean = False

        Dim theFolderBrowserDialog As New FolderBrowserDialog()
        theFolderBrowserDialog.Description = My.Resources.Resource.ImageFilesControl_BrowseScanForImages
        theFolderBrowserDialog.SelectedPath = Helper.LastFolderForAddImages
        Dim selectedPathName As String = ""
        If (theFolderBrowserDialog.ShowDialog(Me) = DialogResult.OK) Then
            selectedPathName = theFolderBrowserDialog.SelectedPath
            Helper.LastFolderForAddImages = theFolderBrowserDialog.SelectedPath
        End If

        theFolderBrowserDialog.Dispose()
        theFolderBrowserDialog = Nothing

        If Not selectedPathName = "" Then
            theFilesFound = True
            Dim acceptExtensions As System.Collections.Specialized.StringCollection = RennoRix.SupportedImageFormat.GetImageFormats.GetSupportedLoadExtensions
            Try

                ' AllDirectories makes one GetFiles call walk the whole tree. An
                ' UnauthorizedAccessException in any subfolder aborts the scan before anything is
                ' added, yet the grid is still reloaded afterwards.
                Dim result() As String = Directory.GetFiles(selectedPathName, "*.*", System.IO.SearchOption.AllDirectories)
                For Each s As String In result
                    If (acceptExtensions.IndexOf(Path.GetExtension(s).ToLower(System.Globalization.CultureInfo.InvariantCulture)) >= 0) Then
                        Dim thisImage As New RennoRix.ImageFile(s)
                        _imageFiles.Add(thisImage)
                    End If
                Next

            Catch ex As UnauthorizedAccessException

                MessageBox.Show(Me,
                                My.Resources.Resource.ImageFilesControl_ScanForImages_Message,
                                My.Resources.Resource.ImageFilesControl_ScanForImages_Title,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

            End Try
        End If

        If (theFilesFound = True) Then
            LoadImageFilesGrid()
        End If

    End Sub

    ''' <summary>
    ''' The dialog filter comes from the same supported format list as the extension check, and
    ''' Multiselect lets one OK add many files.
    ''' </summary>
    Public Sub AddIndividualImages()
        Dim foundFiles As Boolean = False

        Dim fileChooserDialog As New OpenFileDialog()
        fileChooserDialog.CheckFileExists = True
        fileChooserDialog.CheckPathExists = True
        fileChooserDialog.Multiselect = True
        fileChooserDialog.Title = My.Resources.Resource.ImageFilesControl_OpenDialogAddIndividualImages
        fileChooserDialog.Filter = RennoRix.SupportedImageFormat.GetImageFormats.CreateSupportedImageFormatOpenFilter(True)
        fileChooserDialog.InitialDirectory = Helper.LastFolderForAddImages

        Dim dialogResult As DialogResult = fileChooserDialog.ShowDialog(Me)
        If dialogResult = DialogResult.OK Then
            foundFiles = True
            Dim acceptExtensions As System.Collections.Specialized.StringCollection = RennoRix.SupportedImageFormat.GetImageFormats.GetSupportedLoadExtensions

            '-- load the images here, check want extensions available
            Dim result() As String = fileChooserDialog.FileNames
            ' Every returned name is checked again against the load extensions, so a name outside
            ' the list is skipped even if the dialog let it through.
            For Each s As String In result
                If (acceptExtensions.IndexOf(Path.GetExtension(s).ToLower(System.Globalization.CultureInfo.InvariantCulture)) >= 0) Then
                    Dim individualImage As New RennoRix.ImageFile(s)
                    _imageFiles.Add(individualImage)
                End If
            Next

            ' With Multiselect, FileName is the first chosen file, so the remembered folder
            ' becomes that file's directory.
            Helper.LastFolderForAddImages = System.IO.Path.GetDirectoryName(fileChooserDialog.FileName)

        End If

        fileChooserDialog.Dispose()
        fileChooserDialog = Nothing

        If foundFiles = True Then
            LoadImageFilesGrid()
        End If
    End Sub

    ''' <summary>
    ''' The selected item is removed from the collection and its row is deleted directly, without a
    ''' full rebind. The selection is then read again, so listeners get the row the grid selects
    ''' next, or Nothing when the list is now empty.
    ''' </summary>
    Public Sub RemoveSelectedImage()
        Dim selectedImageFile As RennoRix.ImageFile = GetSelectedImageFile()
        If (selectedImageFile IsNot Nothing) Then
            _imageFiles.Remove(selectedImageFile)
            ' With full row selection, SelectedRows(0) is the same row GetSelectedImageFile read
            ' the item from.
            uiImageFileRadGridView.Rows(uiImageFileRadGridView.SelectedRows(0).Index).Delete()

            selectedImageFile = GetSelectedImageFile()
            Dim selectionArgs As New ImageFilesControlEventArgs
            selectionArgs.TheImageFile = selectedImageFile
            RaiseEvent SelectedImageFileChanged(Me, selectionArgs)

        End If
    End Sub

    Public Sub ClearAllImages()
        ' Nothing happens on an empty list. Otherwise only Yes clears; No and Cancel both leave
        ' the list as it is.
        If (_imageFiles.Count > 0) Then
            Dim result As DialogResult = MessageBox.Show(Me,
                                                         My.Resources.Resource.ImageFilesControl_ClearImageList_Message,
                                                         My.Resources.Resource.ImageFilesControl_ClearImageList_Title,
                                                         MessageBoxButtons.YesNoCancel,
                                                         MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                _imageFiles.Clear()

                LoadImageFilesGrid()

                ' An explicit Nothing file tells listeners that nothing is selected any more,
                ' because clearing leaves no row to report.
                Dim emptyFileArgs As New ImageFilesControlEventArgs
                emptyFileArgs.TheImageFile = Nothing
                RaiseEvent SelectedImageFileChanged(Me, emptyFileArgs)

            End If
        End If
    End Sub

    ''' <summary>
    ''' The bound item is cast back to ImageFile, which works only while the grid's data source is
    ''' the ImageFile collection set by LoadImageFilesGrid. With full row selection, the first
    ''' selected row stands for the whole selection.
    ''' </summary>
    Public Function GetSelectedImageFile() As RennoRix.ImageFile
        '-- are there any images currently?
        If (_imageFiles.Count = 0) Then
            Return Nothing
        End If
        '-- is one selected, i.e. are any in selected state
        If (uiImageFileRadGridView.SelectedRows.Count = 0) Then
            Return Nothing
        End If
        Dim selectedImageFile As RennoRix.ImageFile = DirectCast(uiImageFileRadGridView.SelectedRows(0).DataBoundItem, RennoRix.ImageFile)
        Return selectedImageFile
    End Function

#End Region

#Region "Private Functions and Subs"

    ''' <summary>
    ''' The grid's own add, edit and delete are turned off, so the collection changes only through
    ''' this control's methods. AllowDrop must be on for the drag handlers to fire.
    ''' </summary>
    Private Sub ConfigureImageFilesGrid()

        With uiImageFileRadGridView
            .ShowGroupPanel = False
            .MasterTemplate.AllowAddNewRow = False
            .MasterTemplate.AllowEditRow = False
            .MasterTemplate.AllowDeleteRow = False
            .MasterTemplate.AllowColumnReorder = False
            .MasterTemplate.EnableFiltering = False
            .MasterTemplate.EnableSorting = True
            .AllowDrop = True
            .SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
            .MasterTemplate.ShowRowHeaderColumn = False
            uiImageFileRadGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        End With
    End Sub

    Private Sub LoadImageFilesGrid()
        ' Clearing the data source before reassigning the same collection forces a rebind, so
        ' items added since the last bind show up.
        uiImageFileRadGridView.DataSource = Nothing
        uiImageFileRadGridView.DataSource = _imageFiles

        With uiImageFileRadGridView
            ' Columns are looked up by ImageFile property name, so these strings must match the
            ' property names that binding generates columns for.
            .Columns("FullPath").IsVisible = False
            .Columns("Extension").IsVisible = False
            .Columns("Format").IsVisible = False
            .Columns("Size").IsVisible = False

            .Columns("Name").HeaderText = My.Resources.Resource.ImageFilesControl_GridHeader_FileName
            .Columns("Folder").HeaderText = My.Resources.Resource.ImageFilesControl_GridHeader_FolderName
            .Columns("SizeInKiloBytes").HeaderText = My.Resources.Resource.ImageFilesControl_GridHeader_FileSize
            .Columns("FormatDescription").HeaderText = My.Resources.Resource.ImageFilesControl_GridHeader_ImageType

            ' Each move uses the column's current index, and the moves run from position 0
            ' upwards. The final order is Name, Folder, FormatDescription, SizeInKiloBytes, with
            ' any other visible columns after them.
            .Columns.Move(.Columns("Name").Index, 0)
            .Columns.Move(.Columns("Folder").Index, 1)
            .Columns.Move(.Columns("FormatDescription").Index, 2)
            .Columns.Move(.Columns("SizeInKiloBytes").Index, 3)
        End With
    End Sub

    '-- drag file event works one file/directory at a time
    Private Function GetDropDataSupportedImageFiles(ByVal dropData As DataObject) As List(Of String)
        ' Returns file paths only; a dropped folder is expanded into its matching top-level files.
        ' The result may be empty, and both drag handlers treat an empty list as nothing to
        ' accept.
        Dim returnFilesAndFolders As New List(Of String)

        If (dropData.GetDataPresent(DataFormats.FileDrop) = True) Then
            '-- what is being dragged in?

            Dim fileCollectionArray As Array = DirectCast(dropData.GetData(DataFormats.FileDrop), Array)
            Dim acceptExtensions As System.Collections.Specialized.StringCollection = RennoRix.SupportedImageFormat.GetImageFormats.GetSupportedLoadExtensions

            For Each fileSystemEntry As String In fileCollectionArray

                Dim dropThing As Boolean = False

                '-- check if its a folder or file, test each routine under a try routine to handle user security access to files/folders
                Try
                    ' File.Exists is false for folders and for missing paths, so both fall into
                    ' the directory branch below.
                    If File.Exists(fileSystemEntry) = True Then
                        dropThing = True
                    End If
                Catch ex As UnauthorizedAccessException
                    Continue For
                End Try

                If dropThing = True Then
                    '-- the drop thing is a file
                    '-- are the files we want to load
                    If (acceptExtensions.IndexOf(Path.GetExtension(fileSystemEntry).ToLower(System.Globalization.CultureInfo.InvariantCulture)) >= 0) Then
                        returnFilesAndFolders.Add(fileSystemEntry)
                    End If
                Else
                    '-- the drop thing is a directory
                    '-- try/catch security error with user access to the folder and/or files inside
                    Dim result() As String
                    Try
                        ' A missing path throws DirectoryNotFoundException, which is an
                        ' IOException, so it is skipped like a folder that cannot be read.
                        ' Subfolders are not searched.
                        result = Directory.GetFiles(fileSystemEntry)
                    Catch ex As UnauthorizedAccessException
                        Continue For
                    Catch ex As IOException
                        Continue For
                    End Try
                    '-- the files we get back are all we have access to
                    '-- the files are from the specified directory only
                    For Each thisFile As String In result
                        '-- are extensions we want
                        If (acceptExtensions.IndexOf(Path.GetExtension(thisFile).ToLower(System.Globalization.CultureInfo.InvariantCulture)) >= 0) Then
                            returnFilesAndFolders.Add(thisFile)
                        End If
                    Next

                End If

            Next
        End If

        Return returnFilesAndFolders
    End Function

    ''' <summary>
    ''' Hides every item of the given menu by collapsing it, so a collapsed item takes up no space
    ''' in the menu.
    ''' </summary>
    Private Sub CollapseAllMenuItems(ByVal theRadMenu As Telerik.WinControls.UI.RadContextMenu)
        For Each item As Telerik.WinControls.RadItem In theRadMenu.Items
            item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Next
    End Sub

#End Region

End Class
