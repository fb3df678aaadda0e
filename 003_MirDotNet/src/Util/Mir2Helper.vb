Imports RennoRix
Imports MirDotNet.Util.Mir2ProfileSettings
Imports MirDotNet.ProfileSettings
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Util
''' <summary>
''' Shared helper that turns a profile file in the older Mir2ProfileSettings layout into a current
''' ProfileSettings.Profile. It keeps no state between calls.
''' </summary>
Friend NotInheritable Class Mir2Helper
    ''' <summary>
    ''' Profile file extension, including the leading dot, held as a public constant of the class.
    ''' </summary>
    Public Const MirProfileDefaultFileExtenstion As String = ".mirp"

    ''' <summary>
    ''' Loads the old profile through Profile.LoadProfile, then builds a fresh current profile and
    ''' copies each setting across, section by section. Returns Nothing when the file cannot be
    ''' opened or deserialized, and also when any step of the copy throws, so a caller only needs to
    ''' test for Nothing. The input file is only read.
    ''' </summary>
    Public Shared Function ConvertSavedProfileToCurrentVersion(ByVal profileFilePath As String) As ProfileSettings.Profile
        Dim profile As MirDotNet.Util.Mir2ProfileSettings.Profile = MirDotNet.Util.Mir2ProfileSettings.Profile.LoadProfile(profileFilePath)
        ' LoadProfile has already restored the thread culture and closed the stream before
        ' returning Nothing, so nothing needs cleaning up here.
        If profile Is Nothing Then Return Nothing
        Try
            ' The six options are added first with default orders 0 to 5, from Crop to
            ' OverlayImage, and only Resize ticked. Any type the old file does not mention keeps
            ' these defaults.
            Dim convertedProfile As New MirDotNet.ProfileSettings.Profile()
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Crop, ProcessingOption.OptionType.Crop, 0, False))
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Resize, ProcessingOption.OptionType.Resize, 1, True))
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_RotateFlip, ProcessingOption.OptionType.RotateFlip, 2, False))
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Border, ProcessingOption.OptionType.Border, 3, False))
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Text, ProcessingOption.OptionType.Text, 4, False))
            convertedProfile.Processing.ProcessingOptions.Add(New MirDotNet.ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_OverlayImage, ProcessingOption.OptionType.OverlayImage, 5, False))
            ' Overlays the saved option settings onto the defaults by matching on option type.
            ' Example: an old Text entry with order 1 and ticked sets the new Text option to order
            ' 1, ticked, with the old display name. Resize keeps its default order 1 until its own
            ' old entry is matched. Old entries whose type matches none of the six are dropped.
            For Each oldProcessingOption As MirDotNet.Util.Mir2ProfileSettings.ProcessingOption In profile.Processing.ProcessingOptions
                For Each newProcessingOption As ProcessingOption In convertedProfile.Processing.ProcessingOptions
                    If newProcessingOption.ProcessingOptionType = oldProcessingOption.ProcessingOptionType Then
                        newProcessingOption.ProcessingOptionDisplayName = oldProcessingOption.ProcessingOptionDisplayName
                        newProcessingOption.ProcessingOptionOrder = oldProcessingOption.ProcessingOptionOrder
                        newProcessingOption.ProcessingOptionTicked = oldProcessingOption.ProcessingOptionTicked
                        ' Stops at the first new option of that type, so each old entry updates at
                        ' most one new option.
                        Exit For
                    End If
                Next
            Next
            ' Sorting runs only after every order has been copied, so the list is arranged by the
            ' final values rather than the defaults. How entries compare is defined by the current
            ' ProcessingOption type.
            convertedProfile.Processing.ProcessingOptions.Sort()
            convertedProfile.Resizing.ResizeMethod = profile.Resizing.ResizeMethod
            convertedProfile.Resizing.ResizeWidth = profile.Resizing.ResizeWidth
            convertedProfile.Resizing.ResizeHeight = profile.Resizing.ResizeHeight
            convertedProfile.Resizing.ResizePercentage = profile.Resizing.ResizePercentage
            convertedProfile.Resizing.ResizeDimension = profile.Resizing.ResizeDimension
            convertedProfile.RotateFlip.FlipMethod = profile.RotateFlip.FlipMethod
            convertedProfile.RotateFlip.RotateMethod = profile.RotateFlip.RotateMethod
            ' The old layout has a single border. Its four edge widths go into the first border
            ' slot, and the border type is set to One to select that slot.
            convertedProfile.Border.BorderOneBottom = profile.Border.BorderBottom
            convertedProfile.Border.BorderOneLeft = profile.Border.BorderLeft
            convertedProfile.Border.BorderOneRight = profile.Border.BorderRight
            convertedProfile.Border.BorderOneTop = profile.Border.BorderTop
            convertedProfile.Border.BorderTypeOption = ProcessingControlEnum.BorderOption.One
            ' The old Fill is a different class from RennoRix.Fill, so a new instance is built and
            ' filled field by field instead of assigning the reference.
            Dim borderFill As New RennoRix.Fill()
            borderFill.ColorOne = profile.Border.BorderFill.ColorOne
            borderFill.ColorTwo = profile.Border.BorderFill.ColorTwo
            borderFill.HatchedStyle = profile.Border.BorderFill.HatchedStyle
            borderFill.LinearGradientAngle = profile.Border.BorderFill.LinearGradientAngle
            borderFill.Style = profile.Border.BorderFill.Style
            convertedProfile.Border.BorderOneFill = borderFill
            convertedProfile.Crop.CropHeight = profile.Crop.CropHeight
            convertedProfile.Crop.CropWidth = profile.Crop.CropWidth
            convertedProfile.Crop.CropXCoordinate = profile.Crop.CropXCoordinate
            convertedProfile.Crop.CropYCoordinate = profile.Crop.CropYCoordinate
            convertedProfile.Text.TextPositioning = profile.Text.TextPositioning
            convertedProfile.Text.TextOrientation = profile.Text.TextOrientation
            convertedProfile.Text.TextPosition = profile.Text.TextPosition
            convertedProfile.Text.TextText = profile.Text.TextText
            convertedProfile.Text.TextPositionX = profile.Text.TextPositionX
            convertedProfile.Text.TextPositionY = profile.Text.TextPositionY
            convertedProfile.Text.TextPositionOffsetX = profile.Text.TextPositionOffsetX
            convertedProfile.Text.TextPositionOffsetY = profile.Text.TextPositionOffsetY
            convertedProfile.Text.TextOrientationFreeAngle = profile.Text.TextOrientationFreeAngle
            convertedProfile.Text.TextAlignment = profile.Text.TextAlignment
            convertedProfile.Text.TextFontTransparencyPercentage = profile.Text.TextFontTransparencyPercentage
            ' The text fill and font settings get the same field-by-field copy, since neither old
            ' object is of the new property's type.
            Dim textFontFill As New RennoRix.Fill()
            textFontFill.ColorOne = profile.Text.TextFontFill.ColorOne
            textFontFill.ColorTwo = profile.Text.TextFontFill.ColorTwo
            textFontFill.HatchedStyle = profile.Text.TextFontFill.HatchedStyle
            textFontFill.LinearGradientAngle = profile.Text.TextFontFill.LinearGradientAngle
            textFontFill.Style = profile.Text.TextFontFill.Style
            convertedProfile.Text.TextFontFill = textFontFill
            Dim textFontSetting As New RennoRix.TextFont()
            textFontSetting.FontEffectStrikeout = profile.Text.TextFontSetting.FontEffectStrikeout
            textFontSetting.FontEffectUnderline = profile.Text.TextFontSetting.FontEffectUnderline
            textFontSetting.FontName = profile.Text.TextFontSetting.FontName
            textFontSetting.FontSize = profile.Text.TextFontSetting.FontSize
            textFontSetting.FontStyleBold = profile.Text.TextFontSetting.FontStyleBold
            textFontSetting.FontStyleBoldItalic = profile.Text.TextFontSetting.FontStyleBoldItalic
            textFontSetting.FontStyleItalic = profile.Text.TextFontSetting.FontStyleItalic
            textFontSetting.FontStyleRegular = profile.Text.TextFontSetting.FontStyleRegular
            convertedProfile.Text.TextFontSetting = textFontSetting
            convertedProfile.ImageOverlay.ImageOverlayPositioning = profile.ImageOverlay.ImageOverlayPositioning
            convertedProfile.ImageOverlay.ImageOverlayTransparency = profile.ImageOverlay.ImageOverlayTransparency
            convertedProfile.ImageOverlay.ImageOverlayPosition = profile.ImageOverlay.ImageOverlayPosition
            convertedProfile.ImageOverlay.ImageOverlayTransparencyColor = profile.ImageOverlay.ImageOverlayTransparencyColor
            convertedProfile.ImageOverlay.ImageOverlayPositionX = profile.ImageOverlay.ImageOverlayPositionX
            convertedProfile.ImageOverlay.ImageOverlayPositionY = profile.ImageOverlay.ImageOverlayPositionY
            convertedProfile.ImageOverlay.ImageOverlayPositionOffsetX = profile.ImageOverlay.ImageOverlayPositionOffsetX
            convertedProfile.ImageOverlay.ImageOverlayPositionOffsetY = profile.ImageOverlay.ImageOverlayPositionOffsetY
            convertedProfile.ImageOverlay.ImageOverlayFileName = profile.ImageOverlay.ImageOverlayFileName
            ' The old image overlay section has no overall transparency value, so it is set to 0
            ' explicitly.
            convertedProfile.ImageOverlay.ImageOverlayOverallTransparencyPercentage = 0
            ' Save settings map one to one. The file type selected index is copied as a raw
            ' integer, without being compared against any list of file types.
            convertedProfile.Save.SaveProcessedImageFileTypeSelectedIndex = profile.Save.SaveProcessedImageFileTypeSelectedIndex
            convertedProfile.Save.SaveTiffCompressionLevel = profile.Save.SaveTiffCompressionLevel
            convertedProfile.Save.SaveJpegQuality = profile.Save.SaveJpegQuality
            convertedProfile.Save.SaveRetainMetaInformation = profile.Save.SaveRetainMetaInformation
            convertedProfile.Save.SaveInterpolationMethod = profile.Save.SaveInterpolationMethod
            convertedProfile.Save.SaveImageFileRenamingAddPrefix = profile.Save.SaveImageFileRenamingAddPrefix
            convertedProfile.Save.SaveImageFileRenamingAddSuffix = profile.Save.SaveImageFileRenamingAddSuffix
            convertedProfile.Save.SaveImageFileRenamingPrefix = profile.Save.SaveImageFileRenamingPrefix
            convertedProfile.Save.SaveImageFileRenamingSuffix = profile.Save.SaveImageFileRenamingSuffix
            convertedProfile.Save.SaveResolutionMethod = profile.Save.SaveResolutionMethod
            convertedProfile.Save.SaveResolution = profile.Save.SaveResolution
            convertedProfile.Save.SaveOutputFolderMethod = profile.Save.SaveOutputFolderMethod
            convertedProfile.Save.SaveOutputFolder = profile.Save.SaveOutputFolder
            convertedProfile.Save.SaveOutputSubFolder = profile.Save.SaveOutputSubFolder
            convertedProfile.Save.SaveFileReplaceWarning = profile.Save.SaveFileReplaceWarning
            convertedProfile.Save.SaveRecreateFolderStructure = profile.Save.SaveRecreateFolderStructure
            Return convertedProfile
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
End Namespace
