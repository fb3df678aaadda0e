''' <summary>
''' Runs a batch of image files through the steps of a processing profile on a BackgroundWorker,
''' shows progress, and reports the outcome when the batch ends. The caller fills
''' ImageFilesToProcessFullPath and sets ProcessingProfile before the form is shown. MeterForm_Shown
''' sizes the progress bar to the file count, records the start tick and starts the worker. DoWork
''' sends each path to ProcessImage, either one at a time or in parallel batches. Files that fail go
''' into a concurrent queue, and each finished file moves the progress bar through a UI-thread
''' invoke. RunWorkerCompleted turns the worker's result, the cancel flag and the failure queue into
''' a message box or a list of failed files, then closes the form.
''' </summary>
Class MeterForm
    'This form monitors and provides feedback on the progress of the image processing
    Private _realCultureInfo As Globalization.CultureInfo

    Private _startTickCount As Integer = 0 'provides a datapoint for the meter form that provides information to the user on tick that accounts for how long the operation took
    Private _endTickCount As Integer = 0 'provides a datapoint for the meter form that provides information to the user on tick that accounts for how long the operation took
    ''' <summary>
    ''' Concurrent because Parallel.ForEach tasks in DoWork can enqueue failed paths at the same
    ''' time; RunWorkerCompleted reads it once all work has stopped.
    ''' </summary>
    Private _failedToProcessImageQueue As New Concurrent.ConcurrentQueue(Of String)

    Private _processingProfile As ProfileSettings.Profile
    ''' <summary>
    ''' The getter returns this list itself rather than a copy, so callers add paths straight into
    ''' it; it must be filled before Shown, which reads its Count for the progress bar maximum.
    ''' </summary>
    Private _imageFilesToProcessFullPath As New List(Of String)

#Region "Public Properties"
    Public ReadOnly Property ImageFilesToProcessFullPath() As List(Of String)
        Get
            Return _imageFilesToProcessFullPath
        End Get
    End Property

    Public Property ProcessingProfile() As ProfileSettings.Profile
        Get
            Return _processingProfile
        End Get
        Set(ByVal value As ProfileSettings.Profile)
            _processingProfile = value
        End Set
    End Property
#End Region


#Region "Form Events"
    Private Sub MeterForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ResourceForm()
        ForceOptimizedFullGarbageCollection()
        CorrectControlLocationAndSizeForNonStandardDpiDisplay(Me.uiRadProgressBar, Me.CurrentAutoScaleDimensions, True, True)

        Me.uiRadProgressBar.Minimum = 0
        ' One progress step per file, matching the single IncrementProgressBarValue call each file
        ' gets when ProcessImage runs to its end.
        Me.uiRadProgressBar.Maximum = _imageFilesToProcessFullPath.Count
        Me.uiRadProgressBar.Value1 = 0

        ' Captured on the UI thread so DoWork can give the worker thread the same UI culture for
        ' resource lookups.
        _realCultureInfo = New Globalization.CultureInfo(Threading.Thread.CurrentThread.CurrentUICulture.Name)

        ' Taken just before the worker starts, so the time reported on success covers only the
        ' processing.
        _startTickCount = Environment.TickCount
        processingBackgroundWorker.RunWorkerAsync()
    End Sub
#End Region


#Region "Background Worker Events"
    Private Sub processingBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles processingBackgroundWorker.DoWork
        Threading.Thread.CurrentThread.CurrentUICulture = _realCultureInfo

        Dim bw As ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' Starts as success; it becomes False only when the run finishes without cancellation and
        ' at least one file failed.
        e.Result = True
        ' Works from an array copy, so the batch loop below reads a fixed snapshot of the paths.
        Dim imageFilesToProcessFullPath() As String = _imageFilesToProcessFullPath.ToArray
        ' Sorted once, before any image is processed, so every file, including those in parallel
        ' tasks, applies its steps in the same sorted order. The sort changes the profile object
        ' the caller passed in.
        _processingProfile.Processing.ProcessingOptions.Sort()

        If EnableMultiCoreCpuProcessing Then
            Dim maxParallelImages As Integer = MaximumParallelImagesForProcessing

            ' Walks the array in batches of maxParallelImages. Example with 10 files and a batch
            ' size of 4: i is 0, 4 and 8; the last pass has cellj = 11, which is clamped to
            ' maxLimit = 9, giving a batch of 2 files.
            For i As Integer = 0 To imageFilesToProcessFullPath.Length - 1 Step maxParallelImages
                Dim celli As Integer = i
                Dim cellj As Integer

                Dim maxLimit As Integer
                cellj = i + maxParallelImages - 1
                maxLimit = cellj
                If maxLimit > imageFilesToProcessFullPath.Length - 1 Then maxLimit = imageFilesToProcessFullPath.Length - 1

                ' In VB the bound given is the last index, so this array holds maxLimit - celli +
                ' 1 paths, for example 9 - 8 + 1 = 2.
                Dim columnArray(maxLimit - celli) As String

                Array.Copy(imageFilesToProcessFullPath, celli, columnArray, 0, columnArray.Length)
                ' Blocks until every file in the batch is done, so cancellation is only checked
                ' between batches; ProcessImage checks the flag itself, so the remaining files in
                ' the batch return quickly once cancel is requested.
                Threading.Tasks.Parallel.ForEach(columnArray, Sub(imageFilePathToProcess As String)
                                                                  ProcessImage(imageFilePathToProcess, _processingProfile, bw)
                                                              End Sub)
                ' Runs after each batch, so memory from that batch's images can be reclaimed
                ' before the next batch loads.
                ForceOptimizedFullGarbageCollection()
                If bw.CancellationPending Then Exit For
            Next

        Else
            For Each imageFilePathToProcess As String In imageFilesToProcessFullPath
                ProcessImage(imageFilePathToProcess, _processingProfile, bw)
                If bw.CancellationPending Then
                    Exit For
                End If
            Next
        End If

        ' Cancellation takes priority over failures. Setting e.Cancel means RunWorkerCompleted
        ' sees Cancelled and never reads Result.
        If bw.CancellationPending Then
            e.Cancel = True
        Else
            If _failedToProcessImageQueue.Count > 0 Then
                e.Result = False
            End If
        End If
    End Sub

    Private Sub processingBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles processingBackgroundWorker.RunWorkerCompleted

        _endTickCount = Environment.TickCount
        Dim timeTakenWithDecimal As Double = 0
        Try
            ' Environment.TickCount is in milliseconds. For example, 12345 ms becomes 12.345
            ' seconds and is shown as "12.345". If the subtraction throws, the time stays 0.
            Dim timeTakenInMilliseconds As Integer = (_endTickCount - _startTickCount)
            timeTakenWithDecimal = timeTakenInMilliseconds / 1000
        Catch ex As Exception

        End Try

        ' The form is hidden so that only the result dialog shows; it is still the owner of that
        ' dialog.
        Me.Visible = False

        ' Cancelled and Error are checked before Result because RunWorkerCompletedEventArgs.Result
        ' throws when either of them is set.
        If e.Cancelled Then
            MessageBox.Show(Me, My.Resources.Resource.MeterForm_UserCancelledImageProcessing_Message, My.Resources.Resource.MeterForm_UserCancelledImageProcessing_Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf e.Error IsNot Nothing Then
            ' Exceptions other than ImageProcessorException escape ProcessImage and arrive here.
            ' In the parallel path they come wrapped by Parallel.ForEach in an AggregateException.
            MessageBox.Show(Me, e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If Convert.ToBoolean(e.Result, Globalization.CultureInfo.InvariantCulture) Then
                MessageBox.Show(Me, My.Resources.Resource.MeterForm_ImageProcessingSuccess_Message & vbCrLf & vbCrLf & My.Resources.Resource.zm4MeterForm_ImageProcessingSuccess_TimeTaken & " " & timeTakenWithDecimal.ToString("0.000", Globalization.CultureInfo.CurrentCulture), My.Resources.Resource.MeterForm_ImageProcessingSuccess_Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                'enqueued items
                Dim partialProcessingSuccessForm As New PartialProcessingSuccessForm
                ' A snapshot of the queue taken after the worker has finished, so no task is still
                ' adding to it. Each entry is shown with an empty second argument.
                Dim enqueuedItems As List(Of String) = _failedToProcessImageQueue.ToList
                For Each failedFileName As String In enqueuedItems
                    partialProcessingSuccessForm.FailedToProcessImageFiles.Add(New PartialProcessingSuccessImageFile(failedFileName, ""))
                Next

                partialProcessingSuccessForm.ShowDialog(Me)
                partialProcessingSuccessForm.Dispose()
                partialProcessingSuccessForm = Nothing
            End If
        End If
        ' The WndProc override blocks only system-menu close commands, so this call from code
        ' still closes the form.
        Me.Close()
    End Sub
#End Region


#Region "Control Events"
    Private Sub uiCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancelButton.Click
        ' This only sets CancellationPending; the worker sees it at its next check, and the button
        ' is disabled so the request is not sent twice.
        processingBackgroundWorker.CancelAsync()
        Me.uiCancelButton.Enabled = False
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' Swallows WM_SYSCOMMAND with SC_CLOSE, so the title-bar close button and Alt+F4 do
        ' nothing. Other messages, including a close started from code, still reach the base
        ' handler.
        If m.Msg = WM_SYSCOMMAND And (m.WParam.ToInt32() = SC_CLOSE) Then Return 'Ignore close requests from the system menu or close button while processing
        MyBase.WndProc(m)
    End Sub
#End Region


#Region "Process Image"
    ''' <summary>
    ''' Returns False only when cancellation stops the file, and then the progress bar is not
    ''' advanced. It returns True both when the file is saved and when an ImageProcessorException
    ''' puts the path on the failure queue, because in both cases the file has been handled.
    ''' </summary>
    Private Function ProcessImage(imageFilePathToProcess As String, theProfile As ProfileSettings.Profile, bw As ComponentModel.BackgroundWorker) As Boolean

        ' Checked first so that files in a batch that has already started are skipped without
        ' being loaded.
        If bw.CancellationPending Then
            Return False
        End If

        Using imageProcessor As New RennoRix.ImageProcessor
            Try
                'interpolation method
                Select Case theProfile.Save.SaveInterpolationMethod

                    Case ProcessingControlEnum.InterpolationMethod.Bicubic
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bicubic

                    Case ProcessingControlEnum.InterpolationMethod.BicubicHighQuality
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                    Case ProcessingControlEnum.InterpolationMethod.Bilinear
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Bilinear

                    Case ProcessingControlEnum.InterpolationMethod.BilinearHighQuality
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

                    Case ProcessingControlEnum.InterpolationMethod.HighQuality
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.High

                    Case ProcessingControlEnum.InterpolationMethod.LowQuality
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.Low

                    Case ProcessingControlEnum.InterpolationMethod.NearestNeighbor
                        imageProcessor.ProcessingInterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

                    Case Else
                        'leave as default

                End Select

                'load image to process
                imageProcessor.Load(imageFilePathToProcess)

                'do processing loop
                Dim fileInformationForOutputImage As RennoRix.ImageFormat = Nothing
                ' The output path is worked out before any step runs because Text steps receive it
                ' as an argument. fileInformationForOutputImage starts as Nothing and is read for
                ' its Format at save time, so this call must fill it in.
                Dim processedFileOutputPath As String = DetermineProcessedImageFileOutputPath(theProfile, imageProcessor.ProcessImageFile, fileInformationForOutputImage)
                For Each processingOption As ProcessingOption In theProfile.Processing.ProcessingOptions
                    ' Checked before each step so a cancelled image stops mid-way and is never
                    ' saved half processed.
                    If bw.CancellationPending Then
                        imageProcessor.Dispose()
                        Return False
                    End If
                    ' Unticked options stay in the sorted list but are skipped, so they keep their
                    ' position without taking effect.
                    If processingOption.ProcessingOptionTicked Then
                        Select Case processingOption.ProcessingOptionType

                            Case ProcessingOption.OptionType.Border
                                With theProfile.Border
                                    imageProcessor.AddBorder(.BorderOneFill, .BorderOneTop, .BorderOneBottom, .BorderOneLeft, .BorderOneRight)
                                    ' The second border is added after the first, around the image
                                    ' that already has border one, and only when the profile
                                    ' selects two borders.
                                    If .BorderTypeOption = ProcessingControlEnum.BorderOption.Two Then imageProcessor.AddBorder(.BorderTwoFill, .BorderTwoTop, .BorderTwoBottom, .BorderTwoLeft, .BorderTwoRight)
                                End With


                            Case ProcessingOption.OptionType.Crop
                                With theProfile.Crop
                                    imageProcessor.Crop(New Rectangle(.CropXCoordinate, .CropYCoordinate, .CropWidth, .CropHeight))
                                End With


                            Case ProcessingOption.OptionType.OverlayImage
                                With theProfile.ImageOverlay
                                    ' ReverseOverlay switches the same settings from overlay calls
                                    ' to underlay calls. Within each, the positioning mode chooses
                                    ' between a named position with X/Y offsets and an absolute
                                    ' point.
                                    If Not .ImageOverlayReverseOverlay Then
                                        Select Case .ImageOverlayPositioning
                                            Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                                                imageProcessor.OverlayImageByPosition(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, .ImageOverlayPosition, .ImageOverlayPositionOffsetX, .ImageOverlayPositionOffsetY, .ImageOverlayOverallTransparencyPercentage)

                                            Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                                                imageProcessor.OverlayImage(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, New Point(.ImageOverlayPositionX, .ImageOverlayPositionY), .ImageOverlayOverallTransparencyPercentage)

                                        End Select
                                    Else
                                        Select Case .ImageOverlayPositioning
                                            Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                                                imageProcessor.UnderlayImageByPosition(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, .ImageOverlayPosition, .ImageOverlayPositionOffsetX, .ImageOverlayPositionOffsetY, .ImageOverlayOverallTransparencyPercentage)

                                            Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                                                imageProcessor.UnderlayImage(.ImageOverlayFileName, .ImageOverlayTransparency, .ImageOverlayTransparencyColor, New Point(.ImageOverlayPositionX, .ImageOverlayPositionY), .ImageOverlayOverallTransparencyPercentage)

                                        End Select
                                    End If
                                End With


                            Case ProcessingOption.OptionType.Resize
                                With theProfile.Resizing
                                    ' Each resize mode reads only the fields it needs: width and
                                    ' height, a percentage, a single dimension, or a size plus a
                                    ' background fill.
                                    Select Case .ResizeMethod
                                        Case ProcessingControlEnum.ResizingMethod.HeightAndWidth
                                            imageProcessor.Resize(New Size(.ResizeWidth, .ResizeHeight))

                                        Case ProcessingControlEnum.ResizingMethod.MaximumSize
                                            imageProcessor.ResizeMaximumSize(New Size(.ResizeWidth, .ResizeHeight))

                                        Case ProcessingControlEnum.ResizingMethod.Percentage
                                            imageProcessor.ResizePercentage(.ResizePercentage)

                                        Case ProcessingControlEnum.ResizingMethod.ScaleByLargestDimension
                                            imageProcessor.ResizeScaleByLargestDimension(.ResizeDimension)

                                        Case ProcessingControlEnum.ResizingMethod.ScaleHeight
                                            imageProcessor.ResizeScaleToHeight(.ResizeHeight)

                                        Case ProcessingControlEnum.ResizingMethod.ScaleWidth
                                            imageProcessor.ResizeScaleToWidth(.ResizeWidth)

                                        Case ProcessingControlEnum.ResizingMethod.WithinDimensions
                                            imageProcessor.ResizeWithinDimensions(New Size(.ResizeWidth, .ResizeHeight))

                                        Case ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground
                                            imageProcessor.ResizeWithinDimensionsAddBackground(New Size(.ResizeWidth, .ResizeHeight), .ResizeBackgroundFill)

                                    End Select
                                End With

                            Case ProcessingOption.OptionType.RotateFlip
                                With theProfile.RotateFlip
                                    imageProcessor.FlipRotate(.FlipMethod, .RotateMethod)
                                End With

                            Case ProcessingOption.OptionType.Text
                                With theProfile.Text
                                    Select Case .TextPositioning
                                        Case ProcessingControlEnum.TextPositioningMethod.PositionWithOffset
                                            imageProcessor.AddTextByPosition(.TextText, .TextFontSetting, .TextFontFill, .TextOrientation, .TextPosition, .TextPositionOffsetX, .TextPositionOffsetY, .TextOrientationFreeAngle, .TextAlignment, .TextFontTransparencyPercentage, processedFileOutputPath)

                                        Case ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
                                            imageProcessor.AddText(.TextText, .TextFontSetting, .TextFontFill, .TextOrientation, New Point(.TextPositionX, .TextPositionY), .TextOrientationFreeAngle, .TextAlignment, .TextFontTransparencyPercentage, processedFileOutputPath)

                                    End Select
                                End With

                        End Select
                    End If
                Next

                ' Checked again after the last step so that a cancel made during processing also
                ' stops the save.
                If bw.CancellationPending Then
                    imageProcessor.Dispose()
                    Return False
                End If

                'save
                With theProfile.Save
                    ' Resolution is set before saving so it is written into the output file. A
                    ' manual value is converted to Single and taken as dots per inch.
                    Select Case .SaveResolutionMethod
                        Case ProcessingControlEnum.ResolutionMethod.MaintainOriginal
                            imageProcessor.SetResolutionToOriginal()
                        Case ProcessingControlEnum.ResolutionMethod.ManuallySet
                            imageProcessor.SetResolution(Convert.ToSingle(.SaveResolution), RennoRix.ImageProcessor.ResolutionMeasurement.DotsPerInch)
                    End Select

                    ' JPEG and TIFF get format-specific save calls with quality, metadata or LZW
                    ' choices; any other format goes to the generic Save with the format chosen
                    ' when the output path was worked out.
                    Select Case fileInformationForOutputImage.Format
                        Case RennoRix.SupportedImageFormat.SupportedImageFileFormat.Jpeg
                            imageProcessor.SaveJpeg(processedFileOutputPath, .SaveJpegQuality, .SaveRetainMetaInformation)
                        Case RennoRix.SupportedImageFormat.SupportedImageFileFormat.Tiff
                            Select Case .SaveTiffCompressionLevel
                                Case ProcessingControlEnum.TiffCompressionLevelMethod.Lzw
                                    imageProcessor.SaveTiff(processedFileOutputPath, True)
                                Case ProcessingControlEnum.TiffCompressionLevelMethod.NoCompression
                                    imageProcessor.SaveTiff(processedFileOutputPath, False)
                            End Select

                        Case Else
                            imageProcessor.Save(processedFileOutputPath, fileInformationForOutputImage.Format)

                    End Select
                End With


            Catch ex As RennoRix.ImageProcessorException
                ' Only this exception type is recorded as a per-file failure. The batch goes on,
                ' and DoWork later sets Result to False because the queue is not empty.
                _failedToProcessImageQueue.Enqueue(imageFilePathToProcess)

            End Try
        End Using

        ' Reached after a save or after a recorded failure, but not after a cancellation return.
        IncrementProgressBarValue() 'show the image has been handled

        Return True
    End Function
#End Region

    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.MeterForm_Text
        Me.uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub


    Private Delegate Sub IncrementProgressBarCallBack()
    ''' <summary>
    ''' May be called by several parallel tasks at once. Invoke moves each call onto the UI thread
    ''' and blocks the caller until the update is done, so the increments run one at a time there.
    ''' </summary>
    Private Sub IncrementProgressBarValue()
        'thread safe access to the progress bar
        If Me.uiRadProgressBar.InvokeRequired Then
            'It's on a different (non-GUI) thread, so we need to use an Invoke
            Dim d As New IncrementProgressBarCallBack(AddressOf IncrementProgressBarValue)
            ' Invoke runs this same method again on the UI thread, where InvokeRequired is False
            ' and the else branch does the increment.
            Me.Invoke(d)
        Else
            'It's on the GUI thread, so it can be called directly
            Me.uiRadProgressBar.Value1 += 1
        End If
    End Sub

End Class
