' Turns the image settings currently on the main form into a plain-text script of commands that
' can be run from the command line. ExportProfileToScriptFile checks the controls, asks for a
' target file, builds a Profile from the controls, then walks the sorted, ticked processing
' options. Each option adds lines to one of four lists: general settings, font definitions, fill
' definitions, and processing commands, with the resolution and save commands added last. Fonts
' and fills are written ahead of the processing commands, which refer to them by fixed names such
' as "myTextFill". The thread culture is switched to invariant while the file is written and
' restored in Finally.
Imports RennoRix.SupportedImageFormat
Imports MirDotNet.Helper.ScriptingExport
Imports MirDotNet.ProfileSettings

Partial Friend Class MainForm
  Inherits Telerik.WinControls.UI.RadForm

  ''' <summary>
  ''' Returns nothing. The outcome is shown to the user in a message box: the invalid-setting
  ''' message, the completion message or the failure message, or nothing when the dialog is
  ''' cancelled.
  ''' </summary>
  Private Sub ExportProfileToScriptFile()
    ' This will export the current settings as a script so that
    ' it can be run from the command line.
    Dim controlValidationOutcome As ImageSettingControlsValid = ImageSettingControlsSettingsValid(False, False)
    If Not controlValidationOutcome.SettingsValid Then
      Dim message As String = My.Resources.Resource.zm4MainForm_ScriptingExport_InvalidProfileSetting_Message
      Dim title As String = My.Resources.Resource.zm4MainForm_CannotExport_Title

      MessageBox.Show(Me,
                      message & vbNewLine & vbNewLine & controlValidationOutcome.ErrorOnTabsString,
                      title,
                      MessageBoxButtons.OK,
                      MessageBoxIcon.Exclamation)
      Return
    End If

    ' Set only after the dialog returns something other than Cancel. The rest of the method relies
    ' on it being the chosen path.
    Dim exportFileName As String = ""

    Dim saveFileDialog1 As New SaveFileDialog
    With saveFileDialog1
      ' CheckFileExists is False so a new file name can be typed. CheckPathExists is True, so the
      ' folder must already exist.
      .CheckFileExists = False
      .CheckPathExists = True
      .Title = My.Resources.Resource.zm4MainForm_ScriptingExport_ExportToFile_Title
      ' The filter shows only .txt files. AddExtension appends .txt when the typed name has no
      ' extension.
      .Filter = "Multiple Image Resizer Script File (*.txt)|*.txt"
      .AddExtension = True
      .InitialDirectory = Helper.LastFolderForSavedScriptingExport
      ' Only Cancel aborts. Any other result carries on with the chosen file name.
      If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
        ' No Export file selected
        saveFileDialog1.Dispose()
        Return
      End If

      ' The folder is remembered as soon as a file is chosen, so it is kept even if the write
      ' later fails.
      Helper.LastFolderForSavedScriptingExport = IO.Path.GetDirectoryName(.FileName)
      exportFileName = .FileName
    End With
    saveFileDialog1.Dispose()
    saveFileDialog1 = Nothing

    ' Create profile from the current settings on the image settings form.
    Dim profileSettings As Profile = CreateProfileFromImageSettingControls()

    ' Sort the processing order of the processing options.
    profileSettings.Processing.ProcessingOptions.Sort()

    ' The four lists are written to the file in this order: general settings, fonts, fills, then
    ' processing commands.
    Dim scriptList As New List(Of String)
    Dim fontList As New List(Of String)
    Dim fillList As New List(Of String)
    Dim processList As New List(Of String)

    ' Sort out the interplation method.
    Dim interpolationMethod As String = ""
    ' An interpolation value that matches none of these cases leaves the string empty. The line is
    ' then written as "ProcessingInterpolationMode " with no argument.
    Select Case profileSettings.Save.SaveInterpolationMethod
      Case ProcessingControlEnum.InterpolationMethod.Bicubic
        interpolationMethod = "Bicubic"
      Case ProcessingControlEnum.InterpolationMethod.BicubicHighQuality
        interpolationMethod = "HighQualityBicubic"
      Case ProcessingControlEnum.InterpolationMethod.Bilinear
        interpolationMethod = "Bilinear"
      Case ProcessingControlEnum.InterpolationMethod.BilinearHighQuality
        interpolationMethod = "HighQualityBilinear"
      Case ProcessingControlEnum.InterpolationMethod.HighQuality
        interpolationMethod = "High"
      Case ProcessingControlEnum.InterpolationMethod.LowQuality
        interpolationMethod = "Low"
      Case ProcessingControlEnum.InterpolationMethod.NearestNeighbor
        interpolationMethod = "NearestNeighbor"
    End Select
    scriptList.Add("ProcessingInterpolationMode " & interpolationMethod)
    ' Smoothing and text rendering are always written with these fixed values, not taken from the
    ' profile.
    scriptList.Add("ProcessingSmoothingMode HighQuality")
    scriptList.Add("ProcessingTextRenderHint AntiAlias")

    ' Processing controls.
    Dim processLine As String
    ' Commands come out in the sorted order of ProcessingOptions, and unticked options add
    ' nothing. An option type may also add font or fill definitions, which land in their own lists
    ' ahead of the commands.
    For Each processingOption As ProcessingOption In profileSettings.Processing.ProcessingOptions
      If processingOption.ProcessingOptionTicked Then
        Select Case processingOption.ProcessingOptionType
          Case ProcessingOption.OptionType.Border
            Dim profileSetting As BorderProfile = profileSettings.Border
            fillList.Add(ConvertFillToScriptLine(profileSetting.BorderOneFill, "myBorderOneFill"))
            ' Arguments go top, bottom, left, right. For example, top 10, bottom 10, left 5, right
            ' 5 gives: AddBorder "myBorderOneFill", 10, 10, 5, 5.
            processList.Add("AddBorder ""myBorderOneFill"", " & profileSetting.BorderOneTop.ToString & ", " _
                            & profileSetting.BorderOneBottom.ToString & ", " & profileSetting.BorderOneLeft.ToString & ", " _
                            & profileSetting.BorderOneRight.ToString)
            ' A second border, with its own fill definition, is added only when the border option
            ' is Two. It follows the first border in the command list.
            If profileSetting.BorderTypeOption = ProcessingControlEnum.BorderOption.Two Then
              fillList.Add(ConvertFillToScriptLine(profileSetting.BorderTwoFill, "myBorderTwoFill"))
              processList.Add("AddBorder ""myBorderTwoFill"", " & profileSetting.BorderTwoTop.ToString & ", " _
                              & profileSetting.BorderTwoBottom.ToString & ", " & profileSetting.BorderTwoLeft.ToString & ", " _
                              & profileSetting.BorderTwoRight.ToString())
            End If
          Case ProcessingOption.OptionType.Crop
            Dim profileSetting As CropProfile = profileSettings.Crop
            ' Arguments go X, Y, width, height. For example, 0, 0, 640, 480 gives "Crop 0, 0, 640,
            ' 480".
            processList.Add("Crop " & profileSetting.CropXCoordinate.ToString & ", " & profileSetting.CropYCoordinate.ToString & ", " _
                            & profileSetting.CropWidth.ToString & ", " & profileSetting.CropHeight.ToString)
          Case ProcessingOption.OptionType.OverlayImage
            Dim profileSetting As ImageOverlayProfile = profileSettings.ImageOverlay
            processLine = ""
            ' The prefix Overlay or Underlay is later joined to ImageByPosition or Image. This
            ' forms one of four commands, such as OverlayImageByPosition or UnderlayImage.
            If Not profileSetting.ImageOverlayReverseOverlay Then
              processLine = "Overlay"
            Else
              processLine = "Underlay"
            End If
            Select Case profileSetting.ImageOverlayPositioning
              Case ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
                ' The overlay file name is wrapped in double quotes directly. Only text strings go
                ' through ConvertTextStringForScript.
                processLine &= "ImageByPosition """ & profileSetting.ImageOverlayFileName & """, "
                Select Case profileSetting.ImageOverlayTransparency
                  Case RennoRix.ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
                    processLine &= "AreasMatchingColor, Argb(" & profileSetting.ImageOverlayTransparencyColor.A.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.R.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.G.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.B.ToString & "), "
                  Case RennoRix.ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
                    ' When the image's existing transparency is used, a fixed Argb(255, 0, 0, 0)
                    ' is still written, so the argument layout matches the colour case.
                    processLine &= "ExistingImageTransparency, Argb(255, 0, 0, 0), "
                End Select
                ' Named position, then X and Y offsets, then the overall transparency percentage.
                processLine &= ConvertPositionToScript(profileSetting.ImageOverlayPosition) & ", "
                processLine &= profileSetting.ImageOverlayPositionOffsetX.ToString & ", " _
                               & profileSetting.ImageOverlayPositionOffsetY.ToString & ", " _
                               & profileSetting.ImageOverlayOverallTransparencyPercentage
              ' Absolute X and Y coordinates replace the named position and offsets used in the
              ' branch above.
              Case ProcessingControlEnum.ImageOverlayPositioningMethod.XAndYCoordinates
                processLine &= "Image """ & profileSetting.ImageOverlayFileName & """, "
                Select Case profileSetting.ImageOverlayTransparency
                  Case RennoRix.ImageProcessor.ImageOverlayTransparency.AreasMatchingColor
                    processLine &= "AreasMatchingColor, Argb(" & profileSetting.ImageOverlayTransparencyColor.A.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.R.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.G.ToString & ", "
                    processLine &= profileSetting.ImageOverlayTransparencyColor.B.ToString & "), "
                  Case RennoRix.ImageProcessor.ImageOverlayTransparency.ExistingImageTransparency
                    processLine &= "ExistingImageTransparency, Argb(255, 0, 0, 0), "
                End Select
                processLine &= profileSetting.ImageOverlayPositionX.ToString & ", " _
                               & profileSetting.ImageOverlayPositionY.ToString & ", " _
                               & profileSetting.ImageOverlayOverallTransparencyPercentage
            End Select
            processList.Add(processLine)
          Case ProcessingOption.OptionType.Resize
            Dim profileSetting As ResizingProfile = profileSettings.Resizing
            processLine = ""
            Select Case profileSetting.ResizeMethod
              Case ProcessingControlEnum.ResizingMethod.HeightAndWidth
                processLine = "Resize " & profileSetting.ResizeWidth.ToString & ", " & profileSetting.ResizeHeight.ToString
              Case ProcessingControlEnum.ResizingMethod.MaximumSize
                ' For example, width 800 and height 600 give "ResizeMaximumSize 800, 600". The
                ' other two-value methods use the same width-then-height order.
                processLine = "ResizeMaximumSize " & profileSetting.ResizeWidth.ToString & ", " & profileSetting.ResizeHeight.ToString
              Case ProcessingControlEnum.ResizingMethod.Percentage
                processLine = "ResizePercentage " & profileSetting.ResizePercentage.ToString
              Case ProcessingControlEnum.ResizingMethod.ScaleByLargestDimension
                processLine = "ResizeScaleByLargestDimension " & profileSetting.ResizeDimension.ToString
              Case ProcessingControlEnum.ResizingMethod.ScaleHeight
                processLine = "ResizeScaleToHeight " & profileSetting.ResizeHeight.ToString
              Case ProcessingControlEnum.ResizingMethod.ScaleWidth
                processLine = "ResizeScaleToWidth " & profileSetting.ResizeWidth.ToString
              Case ProcessingControlEnum.ResizingMethod.WithinDimensions
                processLine = "ResizeWithinDimensions " & profileSetting.ResizeWidth.ToString & ", " & profileSetting.ResizeHeight.ToString
              Case ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground
                ' This is the only resize method that needs a fill. Its definition goes into
                ' fillList, and the command refers to it by name.
                fillList.Add(ConvertFillToScriptLine(profileSetting.ResizeBackgroundFill, "myResizeBackgroundFill"))
                processLine = "ResizeWithinDimensionsAddBackground " & profileSetting.ResizeWidth.ToString & ", " _
                              & profileSetting.ResizeHeight.ToString & ", ""myResizeBackgroundFill"""
            End Select
            processList.Add(processLine)
          Case ProcessingOption.OptionType.RotateFlip
            Dim profileSetting As MirDotNet.ProfileSettings.RotateFlipProfile = profileSettings.RotateFlip
            ' Flip and rotation are independent. Each adds one command or none, and the flip
            ' command is always listed before the rotation command.
            Select Case profileSetting.FlipMethod
              Case RennoRix.ImageProcessor.Flip.Horizontal
                processList.Add("Flip Horizontal")
              Case RennoRix.ImageProcessor.Flip.HorizontalAndVertical
                processList.Add("Flip HorizontalAndVertical")
              Case RennoRix.ImageProcessor.Flip.Vertical
                processList.Add("Flip Vertical")
            End Select
            Select Case profileSetting.RotateMethod
              Case RennoRix.ImageProcessor.Rotation.NinetyDegrees
                processList.Add("Rotate NinetyDegrees")
              Case RennoRix.ImageProcessor.Rotation.OneEightyDegrees
                processList.Add("Rotate OneEightyDegrees")
              Case RennoRix.ImageProcessor.Rotation.TwoSeventyDegrees
                processList.Add("Rotate TwoSeventyDegrees")
            End Select
          Case ProcessingOption.OptionType.Text
            Dim profileSetting As TextProfile = profileSettings.Text
            processLine = ""
            ' A font and a fill are always defined for text, under the fixed names that the
            ' command below refers to.
            fontList.Add(ConvertTextFontToScriptLine(profileSetting.TextFontSetting, "myTextFont"))
            fillList.Add(ConvertFillToScriptLine(profileSetting.TextFontFill, "myTextFill"))
            Select Case profileSetting.TextPositioning
              Case ProcessingControlEnum.TextPositioningMethod.XAndYCoordinates
                processLine = "AddTextWithRotation "
                ' The text goes through ConvertTextStringForScript before it is wrapped in quotes.
                processLine &= """" & ConvertTextStringForScript(profileSetting.TextText) & """, "
                processLine &= """myTextFont"", ""myTextFill"", "
                ' Horizontal is written as 0 and Vertical as 90. FreeAngle writes the stored
                ' angle.
                Select Case profileSetting.TextOrientation
                  Case RennoRix.ImageProcessor.Orientation.FreeAngle
                    processLine &= profileSetting.TextOrientationFreeAngle.ToString & ", "
                  Case RennoRix.ImageProcessor.Orientation.Horizontal
                    processLine &= "0, "
                  Case RennoRix.ImageProcessor.Orientation.Vertical
                    processLine &= "90, "
                End Select
                ' For example, text T, horizontal, X 10, Y 20, centred, transparency 50 gives:
                ' AddTextWithRotation "T", "myTextFont", "myTextFill", 0, 10, 20, Center, 50,
                ' assuming the converter leaves T unchanged.
                processLine &= profileSetting.TextPositionX.ToString & ", " & profileSetting.TextPositionY.ToString & ", "
                Select Case profileSetting.TextAlignment
                  Case RennoRix.ImageProcessor.Alignment.Center
                    processLine &= "Center, "
                  Case RennoRix.ImageProcessor.Alignment.Left
                    processLine &= "Left, "
                  Case RennoRix.ImageProcessor.Alignment.Right
                    processLine &= "Right, "
                End Select
                processLine &= profileSetting.TextFontTransparencyPercentage.ToString
              Case ProcessingControlEnum.TextPositioningMethod.PositionWithOffset
                processLine = "AddTextByPositionWithRotation "
                processLine &= """" & ConvertTextStringForScript(profileSetting.TextText) & """, "
                processLine &= """myTextFont"", ""myTextFill"", "
                Select Case profileSetting.TextOrientation
                  Case RennoRix.ImageProcessor.Orientation.FreeAngle
                    processLine &= profileSetting.TextOrientationFreeAngle.ToString & ", "
                  Case RennoRix.ImageProcessor.Orientation.Horizontal
                    processLine &= "0, "
                  Case RennoRix.ImageProcessor.Orientation.Vertical
                    processLine &= "90, "
                End Select
                ' Same layout as the coordinate form, but a named position plus X and Y offsets
                ' replaces the absolute X and Y.
                processLine &= ConvertPositionToScript(profileSetting.TextPosition) & ", "
                processLine &= profileSetting.TextPositionOffsetX.ToString & ", " & profileSetting.TextPositionOffsetY.ToString & ", "
                Select Case profileSetting.TextAlignment
                  Case RennoRix.ImageProcessor.Alignment.Center
                    processLine &= "Center, "
                  Case RennoRix.ImageProcessor.Alignment.Left
                    processLine &= "Left, "
                  Case RennoRix.ImageProcessor.Alignment.Right
                    processLine &= "Right, "
                End Select
                processLine &= profileSetting.TextFontTransparencyPercentage.ToString
            End Select
            processList.Add(processLine)
        End Select
      End If
    Next

    ' Set image resolution line.
    Dim saveProfile As MirDotNet.ProfileSettings.SaveProfile = profileSettings.Save
    Dim resolutionLine As String = ""
    ' The resolution command always follows the processing commands. If neither case matches, an
    ' empty line is added instead.
    Select Case saveProfile.SaveResolutionMethod
      Case ProcessingControlEnum.ResolutionMethod.MaintainOriginal
        resolutionLine = "SetResolutionToOriginal"
      Case ProcessingControlEnum.ResolutionMethod.ManuallySet
        ' For example, a resolution of 300 gives "SetResolution 300, Dpi".
        resolutionLine = "SetResolution " & saveProfile.SaveResolution.ToString & ", Dpi"
    End Select
    processList.Add(resolutionLine)

    ' Sort out image type selection.
    Dim selectedFileExtension As String = ""
    ' The stored index counts every extension of every saveable format, in GetImageFormats order.
    ' For example, if the first saveable format has extensions a and b and the second has c, index
    ' 2 picks the second format with extension c.
    Dim selectedProfileImageType As Integer = 0
    Dim imageFormat As RennoRix.ImageFormat = Nothing
    For Each imageType As RennoRix.ImageFormat In GetImageFormats()
      If imageType.CanSave Then
        Dim foundProfileImageType As Boolean = False
        For Each extension As String In imageType.ValidExtensions
          If selectedProfileImageType = saveProfile.SaveProcessedImageFileTypeSelectedIndex Then
            imageFormat = imageType
            selectedFileExtension = extension
            foundProfileImageType = True
            ' Leaves the extension loop. The flag checked below then leaves the format loop too,
            ' so the first match wins.
            Exit For
          End If
          selectedProfileImageType += 1
        Next
        If foundProfileImageType Then
          Exit For
        End If
      End If
    Next

    ' Sort out Save method.
    Dim saveLine As String = ""
    ' Jpeg and Tiff have their own save commands with format-specific arguments. Every other
    ' format uses the generic commands with an extension token.
    Select Case imageFormat.Format
      Case SupportedImageFileFormat.Jpeg
        Select Case saveProfile.SaveOutputFolderMethod
          Case ProcessingControlEnum.OuputFolderMethod.Folder
            saveLine = "SaveToFolderJpeg "
            saveLine &= """" & saveProfile.SaveOutputFolder & """, "
            ' Folder form: folder, quality, keep metadata, recreate folder structure. For example:
            ' SaveToFolderJpeg "Out", 90, True, False. The subfolder form below drops the recreate
            ' flag.
            saveLine &= saveProfile.SaveJpegQuality.ToString & ", "
            If saveProfile.SaveRetainMetaInformation Then
              saveLine &= "True, "
            Else
              saveLine &= "False, "
            End If
            If saveProfile.SaveRecreateFolderStructure Then
              saveLine &= "True"
            Else
              saveLine &= "False"
            End If
          Case ProcessingControlEnum.OuputFolderMethod.SubFolder
            saveLine = "SaveToSubFolderJpeg "
            saveLine &= """" & saveProfile.SaveOutputSubFolder & """, "
            saveLine &= saveProfile.SaveJpegQuality.ToString & ", "
            If saveProfile.SaveRetainMetaInformation Then
              saveLine &= "True"
            Else
              saveLine &= "False"
            End If
        End Select
      Case SupportedImageFileFormat.Tiff
        Select Case saveProfile.SaveOutputFolderMethod
          Case ProcessingControlEnum.OuputFolderMethod.Folder
            saveLine = "SaveToFolderTiff "
            saveLine &= """" & saveProfile.SaveOutputFolder & """, "
            ' LZW compression is written as True and no compression as False. The Tiff commands
            ' take no metadata argument.
            Select Case saveProfile.SaveTiffCompressionLevel
              Case ProcessingControlEnum.TiffCompressionLevelMethod.Lzw
                saveLine &= "True, "
              Case ProcessingControlEnum.TiffCompressionLevelMethod.NoCompression
                saveLine &= "False, "
            End Select
            If saveProfile.SaveRecreateFolderStructure Then
              saveLine &= "True"
            Else
              saveLine &= "False"
            End If
          Case ProcessingControlEnum.OuputFolderMethod.SubFolder
            saveLine = "SaveToSubFolderTiff "
            saveLine &= """" & saveProfile.SaveOutputSubFolder & """, "
            Select Case saveProfile.SaveTiffCompressionLevel
              Case ProcessingControlEnum.TiffCompressionLevelMethod.Lzw
                saveLine &= "True"
              Case ProcessingControlEnum.TiffCompressionLevelMethod.NoCompression
                saveLine &= "False"
            End Select
        End Select
      Case Else
        Select Case saveProfile.SaveOutputFolderMethod
          Case ProcessingControlEnum.OuputFolderMethod.Folder
            saveLine = "SaveToFolder "
            saveLine &= """" & saveProfile.SaveOutputFolder & """, "
            ' The generic command takes an extension token built from the chosen extension and the
            ' format.
            saveLine &= ConvertImageFileExtensionToScript(selectedFileExtension, imageFormat.Format) & ", "
            If saveProfile.SaveRecreateFolderStructure Then
              saveLine &= "True"
            Else
              saveLine &= "False"
            End If
          Case ProcessingControlEnum.OuputFolderMethod.SubFolder
            saveLine = "SaveToSubFolder "
            saveLine &= """" & saveProfile.SaveOutputSubFolder & """, "
            saveLine &= ConvertImageFileExtensionToScript(selectedFileExtension, imageFormat.Format)
        End Select
    End Select
    ' The save command is always the last processing line.
    processList.Add(saveLine)

    ' Save to disk.
    ' Force file to save with invariant regional settings - i.e. full stop is the decimal point.
    Dim currentRegionalSettings As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    ' The previous culture is captured first so that Finally can put it back even when writing
    ' throws.
    Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

    Dim saveFileStream As IO.FileStream = Nothing
    Dim streamWriter As IO.StreamWriter = Nothing
    Dim saveSuccess As Boolean = False
    Try
      ' FileMode.Create replaces any existing file at the chosen path.
      saveFileStream = New IO.FileStream(exportFileName, IO.FileMode.Create, IO.FileAccess.Write)
      streamWriter = New IO.StreamWriter(saveFileStream)
      ' Each section is headed by a comment line beginning with an apostrophe. The header is
      ' written even when its list is empty.
      streamWriter.WriteLine("' Set general image processing settings")
      For Each line As String In scriptList
        streamWriter.WriteLine(line)
      Next

      streamWriter.WriteLine("' Create fonts")
      For Each line As String In fontList
        streamWriter.WriteLine(line)
      Next

      streamWriter.WriteLine("' Create fills")
      For Each line As String In fillList
        streamWriter.WriteLine(line)
      Next

      streamWriter.WriteLine("' Processing functions")
      For Each line As String In processList
        streamWriter.WriteLine(line)
      Next

      ' saveSuccess becomes True only after all four sections have been written without an
      ' exception, and True is what shows the completion message below.
      saveSuccess = True

    Catch ex As IO.IOException
      ' Only IO and access-denied errors are caught and turned into the failure message. Any other
      ' exception passes up after Finally has run.
      saveSuccess = False
    Catch ex As UnauthorizedAccessException
      saveSuccess = False
    Finally
      ' Set regional back again.
      Threading.Thread.CurrentThread.CurrentCulture = currentRegionalSettings

      ' Flush pushes buffered text to disk before Close. Closing the writer also closes the
      ' FileStream it wraps.
      If streamWriter IsNot Nothing Then
        streamWriter.Flush()
        streamWriter.Close()
        streamWriter.Dispose()
      End If
    End Try

    ' The completion message appears only when every section was written. Otherwise the failure
    ' message is shown.
    If saveSuccess Then
      MessageBox.Show(Me,
                      My.Resources.Resource.zm4MainForm_ExportComplete_Message,
                      My.Resources.Resource.zm4MainForm_ExportComplete_Title,
                      MessageBoxButtons.OK,
                      MessageBoxIcon.Information)
    Else
      MessageBox.Show(Me,
                      My.Resources.Resource.zm4MainForm_ExportFailed_Message,
                      My.Resources.Resource.zm4MainForm_ExportFailed_Title,
                      MessageBoxButtons.OK,
                      MessageBoxIcon.Exclamation)
    End If

  End Sub

End Class
