Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports MirDotNet
Imports MirDotNet.ProfileSettings
Imports RennoRix

' The main window's File and Scripting menus: profiles (.mir4p and the old .mirp) and the two exports, run through
' the window's own handlers with the file dialogs answered as a user would.
Public Class ProfileTests

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    ' A profile unlike the defaults in every panel, its steps in another order.
    Private Function MakeProfile() As Profile
        Dim p As New Profile
        With p.Resizing
            .ResizeMethod = ProcessingControlEnum.ResizingMethod.WithinDimensionsAddBackground : .ResizeWidth = 321 : .ResizeHeight = 123
            .ResizePercentage = 42 : .ResizeDimension = 77
            .ResizeBackgroundFill = New Fill With {.Style = Fill.FillStyle.Hatched, .ColorOne = Color.Blue, .ColorTwo = Color.Yellow, .HatchedStyle = Drawing2D.HatchStyle.Cross}
        End With
        p.RotateFlip.RotateMethod = ImageProcessor.Rotation.OneEightyDegrees : p.RotateFlip.FlipMethod = ImageProcessor.Flip.Vertical
        With p.Border
            .BorderTypeOption = ProcessingControlEnum.BorderOption.Two : .BorderOneTop = 1 : .BorderOneBottom = 2 : .BorderOneLeft = 3 : .BorderOneRight = 4
            .BorderTwoTop = 5 : .BorderTwoBottom = 6 : .BorderTwoLeft = 7 : .BorderTwoRight = 8 : .BorderOneFill = New Fill With {.ColorOne = Color.Blue}
        End With
        p.Crop.CropXCoordinate = 10 : p.Crop.CropYCoordinate = 20 : p.Crop.CropWidth = 30 : p.Crop.CropHeight = 40
        With p.Text
            .TextText = "Hi" : .TextFontSetting = New TextFont With {.FontName = "Arial", .FontStyleRegular = False, .FontStyleBold = True, .FontSize = 9}
            .TextFontFill = New Fill With {.ColorOne = Color.Yellow} : .TextPositioning = ProcessingControlEnum.TextPositioningMethod.PositionWithOffset
            .TextOrientation = ImageProcessor.Orientation.FreeAngle : .TextOrientationFreeAngle = 30 : .TextPosition = ImageProcessor.Position.BottomRight
            .TextPositionX = 5 : .TextPositionY = 6 : .TextPositionOffsetX = 7 : .TextPositionOffsetY = 8
            .TextAlignment = ImageProcessor.Alignment.Center : .TextFontTransparencyPercentage = 25
        End With
        Dim overlay As String = Path.Combine(_folder, "logo.png")
        Using b As New Bitmap(8, 8) : b.Save(overlay) : End Using
        With p.ImageOverlay
            .ImageOverlayPositioning = ProcessingControlEnum.ImageOverlayPositioningMethod.PositionWithOffset
            .ImageOverlayTransparency = ImageProcessor.ImageOverlayTransparency.AreasMatchingColor : .ImageOverlayTransparencyColor = Color.Lime
            .ImageOverlayPosition = ImageProcessor.Position.MiddleMiddle : .ImageOverlayPositionX = 1 : .ImageOverlayPositionY = 2
            .ImageOverlayPositionOffsetX = 3 : .ImageOverlayPositionOffsetY = 4 : .ImageOverlayFileName = overlay
            .ImageOverlayOverallTransparencyPercentage = 30 : .ImageOverlayReverseOverlay = True
        End With
        With p.Save
            .SaveProcessedImageFileTypeSelectedIndex = 8 : .SaveTiffCompressionLevel = ProcessingControlEnum.TiffCompressionLevelMethod.NoCompression
            .SaveJpegQuality = 77 : .SaveRetainMetaInformation = False : .SaveInterpolationMethod = ProcessingControlEnum.InterpolationMethod.NearestNeighbor
            .SaveImageFileRenamingAddPrefix = True : .SaveImageFileRenamingAddSuffix = True : .SaveImageFileRenamingPrefix = "p_" : .SaveImageFileRenamingSuffix = "_s"
            .SaveResolutionMethod = ProcessingControlEnum.ResolutionMethod.MaintainOriginal : .SaveResolution = 150
            .SaveOutputFolderMethod = ProcessingControlEnum.OuputFolderMethod.SubFolder : .SaveOutputFolder = _folder : .SaveOutputSubFolder = "small"
            .SaveFileReplaceWarning = False : .SaveRecreateFolderStructure = True
        End With
        Dim order = {ProcessingOption.OptionType.Text, ProcessingOption.OptionType.Border, ProcessingOption.OptionType.Resize,
                     ProcessingOption.OptionType.Crop, ProcessingOption.OptionType.RotateFlip, ProcessingOption.OptionType.OverlayImage}
        For i As Integer = 0 To 5
            p.Processing.ProcessingOptions.Add(New ProcessingOption(order(i).ToString(), order(i), i, i <> 3 AndAlso i <> 5))
        Next
        Return p
    End Function

    ' Every field of a profile as text (display names aside: the window gives its own).
    Private Shared Function Flatten(o As Object) As String
        If o Is Nothing OrElse TypeOf o Is String OrElse o.GetType().IsPrimitive OrElse o.GetType().IsEnum Then Return If(o, "-").ToString()
        If TypeOf o Is Color Then Return CType(o, Color).ToArgb().ToString()
        If TypeOf o Is IEnumerable Then Return String.Join(";", CType(o, IEnumerable).Cast(Of Object).Select(AddressOf Flatten))
        Return "{" & String.Join(",", o.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Where(Function(f) f.Name <> "_processingOptionDisplayName" AndAlso Not GetType([Delegate]).IsAssignableFrom(f.FieldType)) _
            .Select(Function(f) f.Name & "=" & Flatten(f.GetValue(o)))) & "}"
    End Function

    Private Shared Function OpenWindow() As MainForm
        Helper.LoadMirConfiguration()
        Dim form As New MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Runs a private handler of the window; its file dialog gets the path typed and Open/Save pressed, and a message box is closed.
    Private Shared Sub Run(form As MainForm, handler As String, answer As String, ParamArray args As Object())
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().Name = "DialogForm" Then
                                           Dim dialog = f.GetType().GetField("owner", flags).GetValue(f)
                                           CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = answer
                                           GetType(FileDialog).GetMethod("OnClickOpenSaveButton", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                                       ElseIf f.GetType().Name = "MessageBoxForm" Then
                                           f.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            GetType(MainForm).GetMethod(handler, flags).Invoke(form, args)
        End Using
    End Sub

    Private Shared Function FromWindow(form As MainForm) As Profile
        Return CType(GetType(MainForm).GetMethod("CreateProfileFromImageSettingControls", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing), Profile)
    End Function

    Public Sub New()
        Directory.CreateDirectory(_folder)
    End Sub

    <Fact>
    Public Sub AProfileSavedAndOpenedAgainGivesTheSameSettingsInEveryPanel()
        Dim saved = MakeProfile(), first = Path.Combine(_folder, "first.mir4p"), again = Path.Combine(_folder, "again")
        Assert.True(Profile.SaveProfile(first, False, saved))
        Dim form = OpenWindow()
        Run(form, "OpenImageProcessingProfile", first)
        Assert.Equal(Flatten(saved), Flatten(FromWindow(form)))
        ' Save As adds the extension; the reopened file holds the same settings and step order.
        Run(form, "SaveImageProcessingProfile", again, True)
        Assert.Equal(Flatten(saved), Flatten(Profile.LoadProfile(again & ".mir4p", False)))
        form.Dispose()
    End Sub

    ' Writes the Util.Mir2ProfileSettings classes under the names the old program gave its types (the ones Mir2DeserializationBinder maps).
    Private Class OldProgramNames
        Inherits SerializationBinder
        Public Overrides Sub BindToName(t As Type, ByRef assemblyName As String, ByRef typeName As String)
            If t.Assembly IsNot GetType(MainForm).Assembly Then Return
            assemblyName = "MirDotNet, Version=2.5.0.0, Culture=neutral, PublicKeyToken=b1bbfba2450b1583"
            Dim name As String = t.FullName.Replace("MirDotNet.Util.Mir2ProfileSettings.", "")
            Dim owner As String = If(name.StartsWith("Fill"), "RennoRix.", If(name.StartsWith("Processing"), "", "ProfileSettings."))
            If name.StartsWith("ProfileSupport+") Then
                name = name.Substring(15)
                owner = If(name = "ResizingMethod", "ResizingOptionsControl+", If(name = "TextPositioningMethod", "TextOptionsControl+",
                        If(name = "ImageOverlayPositioningMethod", "ImageOverlayOptionsControl+",
                        If(name.EndsWith("Method"), "SaveOptionsControl+", "RennoRix.ImageProcessor+"))))
            End If
            typeName = "MirDotNet." & owner & name
        End Sub
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Return Nothing
        End Function
    End Class

    <Fact>
    Public Sub AnOldMirpProfileOpensIntoThePanels()
        Dim old As New Util.Mir2ProfileSettings.Profile
        old.Resizing.ResizeMethod = Util.Mir2ProfileSettings.ProfileSupport.ResizingMethod.ScaleWidth : old.Resizing.ResizeWidth = 640
        old.RotateFlip.RotateMethod = Util.Mir2ProfileSettings.ProfileSupport.Rotation.NinetyDegrees
        old.Border.BorderTop = 9 : old.Border.BorderFill.ColorOne = Color.Red
        old.Text.TextText = "old" : old.Text.TextFontSetting.FontName = "Serif" : old.Text.TextPosition = Util.Mir2ProfileSettings.ProfileSupport.Position.TopRight
        old.Save.SaveJpegQuality = 55 : old.Save.SaveOutputFolderMethod = Util.Mir2ProfileSettings.ProfileSupport.OuputFolderMethod.SubFolder
        old.Processing.ProcessingOptions.Add(New Util.Mir2ProfileSettings.ProcessingOption("x", Util.Mir2ProfileSettings.ProcessingOption.OptionType.Text, 0, True))
        old.Processing.ProcessingOptions.Add(New Util.Mir2ProfileSettings.ProcessingOption("y", Util.Mir2ProfileSettings.ProcessingOption.OptionType.Resize, 4, False))
        Dim file As String = Path.Combine(_folder, "old.mirp")
        Using s As New FileStream(file, FileMode.Create)
            Dim formatter As New BinaryFormatter With {.Binder = New OldProgramNames}
            formatter.Serialize(s, old)
        End Using

        Dim form = OpenWindow()
        Run(form, "OpenImageProcessingProfile", file)
        Dim p = FromWindow(form)
        form.Dispose()
        Assert.Equal(ProcessingControlEnum.ResizingMethod.ScaleWidth, p.Resizing.ResizeMethod)
        Assert.Equal(640, p.Resizing.ResizeWidth)
        Assert.Equal(ImageProcessor.Rotation.NinetyDegrees, p.RotateFlip.RotateMethod)
        Assert.Equal(9, p.Border.BorderOneTop)
        Assert.Equal(Color.Red.ToArgb(), p.Border.BorderOneFill.ColorOne.ToArgb())
        Assert.Equal("old", p.Text.TextText)
        Assert.Equal("Serif", p.Text.TextFontSetting.FontName)
        Assert.Equal(ImageProcessor.Position.TopRight, p.Text.TextPosition)
        Assert.Equal(55, p.Save.SaveJpegQuality)
        Assert.Equal(ProcessingControlEnum.OuputFolderMethod.SubFolder, p.Save.SaveOutputFolderMethod)
        ' The old steps keep their order and ticks; the rest come in after them as the converter places them.
        Dim steps = p.Processing.ProcessingOptions.Cast(Of ProcessingOption).Where(Function(o) o.ProcessingOptionTicked).Select(Function(o) o.ProcessingOptionType)
        Assert.Equal({ProcessingOption.OptionType.Text}, steps)
        Assert.Equal(ProcessingOption.OptionType.Text, p.Processing.ProcessingOptions(0).ProcessingOptionType)
    End Sub

End Class
