Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports MirDotNet
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI.Docking

' The main window's image jobs: adding and removing images, the previews and the full-size viewer,
' the processing steps and the window layout, each run through the window's own handlers.
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' NonPublic is included so reflection can reach the window's private handlers and the private
    ''' fields and methods of the WinForms dialogs.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "MainWindowTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _form As MainForm

    Public Sub New()
        ' The tree has a.png (400 by 300) at the top, sub/c.bmp (40 by 30) and sub/deeper/d.gif
        ' (20 by 15), since each height is width times 3 integer-divided by 4. A non-image file
        ' sits at each of the two upper levels.
        Directory.CreateDirectory(Path.Combine(_folder, "sub", "deeper"))
        For Each made In {Tuple.Create("a.png", 400, ImageFormat.Png), Tuple.Create("sub/c.bmp", 40, ImageFormat.Bmp), Tuple.Create("sub/deeper/d.gif", 20, ImageFormat.Gif)}
            Using image As New Bitmap(made.Item2, made.Item2 * 3 \ 4)
                image.Save(Path.Combine(_folder, made.Item1), made.Item3)
            End Using
        Next
        File.WriteAllText(Path.Combine(_folder, "notes.txt"), "not an image")
        File.WriteAllText(Path.Combine(_folder, "sub", "e.doc"), "not an image")
        Helper.LoadMirConfiguration()
        _form = New MainForm
        ' The form is shown and messages are pumped so its load handling runs before any handler
        ' is raised.
        _form.Show()
        Application.DoEvents()
        ' Raise passes the sender alone to a one-parameter method, so OpenWindowLayout receives
        ' True as its only argument.
        Raise(_form, "OpenWindowLayout", True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
        Directory.Delete(_folder, True)
    End Sub

    Private Shared Sub Raise(target As Object, handler As String, Optional sender As Object = Nothing)
        ' GetMethod returns Nothing for an unknown name, so a renamed handler makes Invoke fail
        ' with a NullReferenceException.
        Dim method = target.GetType().GetMethod(handler, Flags)
        ' Methods with other parameter counts get (sender, EventArgs.Empty), the shape of an event
        ' handler.
        method.Invoke(target, If(method.GetParameters().Length = 1, {sender}, {sender, EventArgs.Empty}))
    End Sub

    ' Runs the action while a timer answers what it opens: a folder dialog with OK, a file dialog with the
    ' name typed, a question with Yes.
    Private Shared Sub Answering(typed As String, action As Action)
        ' The 100 ms timer ticks inside the modal loop that the action opens and answers every
        ' open dialog on each tick.
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().Name = "MessageBoxForm" Then f.DialogResult = DialogResult.Yes
                                       If f.GetType().Name <> "DialogForm" Then Continue For
                                       ' The dialog object is read from the form's private "owner"
                                       ' field to tell a folder dialog from a file dialog.
                                       Dim dialog = f.GetType().GetField("owner", Flags).GetValue(f)
                                       If TypeOf dialog Is FolderBrowserDialog Then
                                           dialog.GetType().GetMethod("OnClickOKButton", Flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                                       ElseIf ProfileTests.ThumbnailsStopped(dialog) Then
                                           CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dialog), ComboBox).Text = typed
                                           GetType(FileDialog).GetMethod("OnClickOpenSaveButton", Flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ' Drops files and folders on the image list as the desktop does.
    Private Sub Drop(ParamArray paths As String())
        Dim grid = _form.uiImageFilesControl.uiImageFileRadGridView
        ' The effect starts as None and OnDragEnter decides it. The drop only follows when the
        ' grid has accepted Copy, as on the desktop.
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", Flags).Invoke(grid, {args})
        If args.Effect = DragDropEffects.Copy Then GetType(Control).GetMethod("OnDragDrop", Flags).Invoke(grid, {args})
    End Sub

    Private Function Listed() As String
        ' The names are sorted and joined so comparisons ignore list order while still showing
        ' duplicates, such as "a.png a.png".
        Return String.Join(" ", _form.uiImageFilesControl.SelectedImageFiles.Select(Function(f) f.Name).OrderBy(Function(n) n))
    End Function

    Private Shared Sub Settle(view As ViewImageControl)
        ' The preview renders on the private _processingThread. Messages are pumped while it runs
        ' so its results posted back to the UI thread get handled, and one more DoEvents handles
        ' any posted as it ended.
        Dim worker = CType(GetType(ViewImageControl).GetField("_processingThread", Flags).GetValue(view), Thread)
        While worker IsNot Nothing AndAlso worker.IsAlive
            Application.DoEvents()
        End While
        Application.DoEvents()
    End Sub

    Private Shared Function Shown(view As ViewImageControl) As Size
        Settle(view)
        Assert.True(view.uiImagePanel.Visible)
        ' The size returned is that of the image shown in the picture box, not of the file.
        Return view.uiImagePictureBox.Image.Size
    End Function

    Private Sub HalfSizeResizeOnly()
        _form.uiResizingOptionsControl.uiResizingMethodPercentageRadiobutton.Checked = True
        _form.uiResizingOptionsControl.uiSizePercentageTextbox.Text = "50"
        For Each theOption As ProcessingOption In _form.uiProcessingOptionsControl.ProcessingOptions
            ' Every step except Resize is unticked, so the processed preview is exactly half size,
            ' for example 400 by 300 becoming 200 by 150.
            theOption.ProcessingOptionTicked = (theOption.ProcessingOptionType = ProcessingOption.OptionType.Resize)
        Next
    End Sub

    <Fact>
    Public Sub ImagesComeFromAFolderItsSubFoldersOrADropWithoutOtherFilesAndAreRemovedOrCleared()
        Dim selectImages = _form.uiSelectImagesControl
        Helper.LastFolderForAddImages = _folder
        ' Adding a folder takes only its top-level images, so the non-image notes.txt and the
        ' sub-folders add nothing.
        Answering(Nothing, Sub() Raise(selectImages, "uiAddFolderOfImagesButton_Click"))
        Assert.Equal("a.png", Listed())
        Answering(Nothing, Sub() Raise(selectImages, "uiScanForImagesButton_Click"))
        ' Scanning also walks the sub-folders and adds a.png a second time. Duplicates are kept.
        Assert.Equal("a.png a.png c.bmp d.gif", Listed())
        ' A dropped folder gives its own images, not those of its sub-folders; a path that is gone is passed over.
        Drop(Path.Combine(_folder, "sub"), Path.Combine(_folder, "notes.txt"), Path.Combine(_folder, "gone.png"), Path.Combine(_folder, "sub", "deeper", "d.gif"))
        ' The result is one more c.bmp and one more d.gif. notes.txt and the missing gone.png add
        ' nothing.
        Assert.Equal("a.png a.png c.bmp c.bmp d.gif d.gif", Listed())

        Dim grid = _form.uiImageFilesControl.uiImageFileRadGridView
        ' After the sorted list there are six rows, and removing the one at index 2 leaves five.
        grid.CurrentRow = grid.Rows(2)
        Dim removed = _form.uiImageFilesControl.GetSelectedImageFile()
        Raise(selectImages, "uiRemoveSelectedImageButton_Click")
        Assert.DoesNotContain(removed, _form.uiImageFilesControl.SelectedImageFiles)
        Assert.Equal(5, grid.Rows.Count)
        ' Clearing asks a question, which Answering answers Yes, and both the image list and the
        ' grid must then be empty.
        Answering(Nothing, Sub() Raise(selectImages, "uiClearAllImagesButton_Click"))
        Assert.Equal(0, _form.uiImageFilesControl.SelectedImageFiles.Count + grid.Rows.Count)
    End Sub

    <Fact>
    Public Sub SelectingAnImagePreviewsItBeforeAndAfterTheStepsAndAPanelChangeWaitsForTheRefreshLink()
        HalfSizeResizeOnly()
        Drop(Path.Combine(_folder, "a.png"))
        Assert.Equal(New Size(400, 300), Shown(_form.uiUnProcessedViewImageControl))
        Assert.Equal(New Size(200, 150), Shown(_form.uiProcessedViewImageControl))

        _form.uiResizingOptionsControl.uiSizePercentageTextbox.Text = "25"
        ' Editing a panel does not re-render the preview. It only shows the options-changed panel.
        Assert.True(_form.uiProcessedViewImageControl.uiOptionsChangedPanel.Visible)
        ' OnClick is invoked directly on the link, and the re-render at 25 percent gives 100 by
        ' 75.
        GetType(Control).GetMethod("OnClick", Flags).Invoke(_form.uiProcessedViewImageControl.uiOptionsChangedClickToRefreshLinkLabel, {EventArgs.Empty})
        Assert.Equal(New Size(100, 75), Shown(_form.uiProcessedViewImageControl))
        ' Pasted text that is not a number shows the settings error in the preview.
        _form.uiResizingOptionsControl.uiSizePercentageTextbox.Text = "2x"
        ' Settle waits for the preview's render attempt, after which the error panel must be
        ' visible.
        Settle(_form.uiProcessedViewImageControl)
        Assert.True(_form.uiProcessedViewImageControl.uiErrorPanel.Visible)
    End Sub

    <Fact>
    Public Sub AnImageIsViewedFullSizeProcessedOrNotAndZoomedToFit()
        HalfSizeResizeOnly()
        Drop(Path.Combine(_folder, "a.png"))
        ' seen collects two sizes per viewer: full size, then fitted. 400 times 0.74 gives 296 and
        ' 300 times 0.74 gives 222. 200 times 1.49 gives 298, and 150 times 1.49 gives 223.5,
        ' shown as 224.
        Dim seen As New List(Of Size)
        Using t As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each viewer In Application.OpenForms.OfType(Of ImageViewerForm)().ToList()
                                       seen.Add(viewer.uiImagePictureBox.Size)
                                       ' Adding the zoom panel's height leaves a 300 by 300 area
                                       ' for the image.
                                       viewer.ClientSize = New Size(300, 300 + viewer.uiZoomPanel.Height)
                                       Raise(viewer, "uiZoomToFitScreenButton_Click")
                                       seen.Add(viewer.uiImagePictureBox.Size)
                                       viewer.Close()
                                   Next
                               End Sub
            t.Start()
            ' Each menu handler opens its viewer modally, so the timer measures and closes the
            ' unprocessed one before the processed one opens.
            Raise(_form.uiImageFilesControl, "uiViewUnprocessedImageFullSizeToolStripMenuItem_Click")
            Raise(_form.uiImageFilesControl, "uiViewProcessedImageFullSizeToolStripMenuItem_Click")
        End Using
        ' Fit into 300 x 300 takes the smaller ratio less one: 74% of 400 x 300, 149% of 200 x 150.
        Assert.Equal({New Size(400, 300), New Size(296, 222), New Size(200, 150), New Size(298, 224)}, seen)
    End Sub

    <Fact>
    Public Sub StepsAreTickedAndOrderedAndATickedStepEnablesItsPanel()
        Dim steps = _form.uiProcessingOptionsControl
        Dim grid = steps.uiProcessingOptionsRadGridView
        Dim order = Function() String.Join(" ", steps.ProcessingOptions.Cast(Of ProcessingOption).Select(Function(o) o.ProcessingOptionType))
        ' Resetting first gives the known order Crop Resize RotateFlip Border Text OverlayImage,
        ' in which row 3 is Border.
        Raise(steps, "uiResetProcessingOptionOrderButton_Click")
        Dim border = steps.ProcessingOptions.GetByProcessingOptionType(ProcessingOption.OptionType.Border)
        border.ProcessingOptionTicked = True
        Assert.True(_form.uiBorderOptionsControl.Enabled)
        border.ProcessingOptionTicked = False
        Assert.False(_form.uiBorderOptionsControl.Enabled)

        grid.CurrentRow = grid.Rows(3)
        ' Moving up swaps Border with RotateFlip. The two moves down then carry it past RotateFlip
        ' and then past Text.
        Raise(steps, "uiMoveProcessingOptionUpButton_Click")
        Assert.Equal("Crop Resize Border RotateFlip Text OverlayImage", order())
        Raise(steps, "uiMoveProcessingOptionDownButton_Click")
        Raise(steps, "uiMoveProcessingOptionDownButton_Click")
        Assert.Equal("Crop Resize RotateFlip Text Border OverlayImage", order())
        Raise(steps, "uiResetProcessingOptionOrderButton_Click")
        Assert.Equal("Crop Resize RotateFlip Border Text OverlayImage", order())
    End Sub

    <Fact>
    Public Sub APanelHiddenFromTheWindowMenuStaysHiddenInALayoutSavedAndOpenedAgain()
        Dim item = _form.uiViewBorderOptionsTool, window = _form.uiMainRadDockBorderOptionsToolWindow
        item.ToggleState = ToggleState.Off
        Raise(_form, "uiViewBorderOptionsTool_Click", item)
        Assert.Equal(DockState.Hidden, window.DockState)
        Dim layout = Path.Combine(_folder, "layout")
        ' The layout is saved under the name "layout". Opening it later as "layout.mir4w" means
        ' the save adds that extension.
        Answering(layout, Sub() Raise(_form, "uiViewSaveWindowLayoutTool_Click"))

        Raise(_form, "uiViewShowAllWindowsTool_Click")
        Assert.Equal(DockState.Docked, window.DockState)
        ' Opening the saved layout must hide the panel again and also untick its menu item.
        Answering(layout & ".mir4w", Sub() Raise(_form, "uiViewOpenWindowLayoutTool_Click"))
        Assert.Equal(DockState.Hidden, window.DockState)
        Assert.Equal(ToggleState.Off, item.ToggleState)

        Raise(_form, "uiViewHideAllWindowsTool_Click")
        Assert.Equal(DockState.Hidden, _form.uiMainRadDockGoToolWindow.DockState)
        ' Restoring the default layout asks a question, which is answered Yes. The border panel
        ' must come back docked with its item ticked.
        Answering(Nothing, Sub() Raise(_form, "uiViewRestoreDefaultWindowLayoutTool_Click"))
        Assert.Equal(DockState.Docked, window.DockState)
        Assert.Equal(ToggleState.On, item.ToggleState)
    End Sub

End Class
