Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports MirDotNet
Imports MirDotNet.ProcessingControlEnum
Imports MirDotNet.ProfileSettings
Imports RennoRix
Imports RennoRix.ImageProcessor
Imports Old = MirDotNet.Util.Mir2ProfileSettings
Imports [Step] = MirDotNet.ProcessingOption.OptionType

' The main window's profiles (.mir4p, .mirp) and exports, run through its handlers, file dialogs answered.
Public Class ProfileTests

    ' One path: the dialogs open in the folder last used.
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "MirDotNetProfileTests")
    ''' <summary>
    ''' Non-public instance members: the private fields Flatten reads and the internals of the file
    ''' dialog used below.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ' Unlike the defaults in every panel, the steps in another order.
    Private Function MakeProfile() As Profile
        Dim p As New Profile
        With p.Resizing
            .ResizeMethod = ResizingMethod.WithinDimensionsAddBackground : .ResizeWidth = 321 : .ResizeHeight = 123
            .ResizeBackgroundFill = New Fill With {.Style = Fill.FillStyle.Hatched, .ColorOne = Color.Blue, .ColorTwo = Color.Yellow, .HatchedStyle = Drawing2D.HatchStyle.Cross}
        End With
        p.RotateFlip.RotateMethod = Rotation.OneEightyDegrees : p.RotateFlip.FlipMethod = Flip.Vertical
        With p.Border
            .BorderTypeOption = BorderOption.Two : .BorderOneTop = 1 : .BorderOneBottom = 2 : .BorderOneLeft = 3 : .BorderOneRight = 4
            .BorderTwoTop = 5 : .BorderTwoBottom = 6 : .BorderTwoLeft = 7 : .BorderTwoRight = 8
        End With
        p.Crop.CropXCoordinate = 10 : p.Crop.CropHeight = 40
        With p.Text
            .TextText = "Hi" : .TextFontSetting = New TextFont With {.FontStyleRegular = False, .FontStyleBold = True, .FontSize = 9}
            .TextPositioning = TextPositioningMethod.PositionWithOffset
            .TextOrientation = ImageProcessor.Orientation.FreeAngle : .TextOrientationFreeAngle = 30 : .TextPosition = Position.BottomRight
            .TextPositionOffsetX = 7 : .TextPositionOffsetY = 8 : .TextAlignment = Alignment.Center : .TextFontTransparencyPercentage = 25
        End With
        ' An 8 by 8 picture is written so that the overlay setting names a real file in the test
        ' folder.
        Dim overlay As String = InFolder("logo.png")
        Using b As New Bitmap(8, 8) : b.Save(overlay) : End Using
        With p.ImageOverlay
            .ImageOverlayPositioning = ImageOverlayPositioningMethod.PositionWithOffset : .ImageOverlayTransparency = ImageOverlayTransparency.AreasMatchingColor
            .ImageOverlayTransparencyColor = Color.Lime : .ImageOverlayPosition = Position.MiddleMiddle
            .ImageOverlayPositionOffsetY = 4 : .ImageOverlayFileName = overlay : .ImageOverlayOverallTransparencyPercentage = 30 : .ImageOverlayReverseOverlay = True
        End With
        With p.Save
            ' Save type index 8 is what the script export writes as png.
            .SaveProcessedImageFileTypeSelectedIndex = 8 : .SaveTiffCompressionLevel = TiffCompressionLevelMethod.NoCompression : .SaveJpegQuality = 77
            .SaveRetainMetaInformation = False : .SaveInterpolationMethod = InterpolationMethod.NearestNeighbor : .SaveImageFileRenamingAddPrefix = True
            .SaveImageFileRenamingAddSuffix = True : .SaveImageFileRenamingPrefix = "p_" : .SaveImageFileRenamingSuffix = "_s"
            .SaveResolutionMethod = ResolutionMethod.MaintainOriginal : .SaveOutputFolderMethod = OuputFolderMethod.SubFolder : .SaveOutputFolder = _folder
            .SaveOutputSubFolder = "small" : .SaveFileReplaceWarning = False : .SaveRecreateFolderStructure = True
        End With
        ' The six steps get order numbers 0 to 5 in this array's order; Crop (3) and OverlayImage
        ' (5) are left unticked, so the script export must skip them.
        Dim order = {[Step].Text, [Step].Border, [Step].Resize, [Step].Crop, [Step].RotateFlip, [Step].OverlayImage}
        For i As Integer = 0 To 5
            p.Processing.ProcessingOptions.Add(New ProcessingOption("", order(i), i, i <> 3 AndAlso i <> 5))
        Next
        Return p
    End Function

    ' Every field as text (the window gives its own display names).
    Private Shared Function Flatten(o As Object) As String
        ' Nothing comes out as "-", and strings, primitives and enums as their text; strings must
        ' be caught here, before the IEnumerable case, or they would be split into characters.
        If o Is Nothing OrElse TypeOf o Is String OrElse o.GetType().IsPrimitive OrElse o.GetType().IsEnum Then Return If(o, "-").ToString()
        ' Colours compare by their ARGB value only, not by the private fields of Color.
        If TypeOf o Is Color Then Return CType(o, Color).ToArgb().ToString()
        ' Collections such as the step list join their flattened items with ";" in order, so a
        ' change in step order or ticks shows up.
        If TypeOf o Is IEnumerable Then Return String.Join(";", CType(o, IEnumerable).Cast(Of Object).Select(AddressOf Flatten))
        ' Anything else becomes its non-public instance fields as name=value pairs, flattened
        ' recursively.
        Return "{" & String.Join(",", o.GetType().GetFields(Flags).Where(Function(f) f.Name <> "_processingOptionDisplayName") _
            .Select(Function(f) f.Name & "=" & Flatten(f.GetValue(o)))) & "}"
    End Function

    Private Shared Function OpenWindow() As MainForm
        ' The configuration is loaded before the window is made; Show and DoEvents let queued
        ' messages run so the panels are ready to be driven.
        Helper.LoadMirConfiguration()
        Dim form As New MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Runs a handler: its file dialog gets the path and Open/Save, a message box is closed.
    Private Shared Function Run(target As Object, handler As String, Optional answer As String = "", Optional args As Object() = Nothing) As Object
        ' The Windows Forms timer ticks on this thread, also inside the modal loop a handler's
        ' dialog or message box runs, so AnswerDialogs can answer while Invoke is still blocked;
        ' the answer path travels in Tag.
        Using t As New Timer With {.Tag = answer}
            AddHandler t.Tick, AddressOf AnswerDialogs
            t.Start()
            ' Handlers are found public or not, args is Nothing for one without parameters, and
            ' the result is the handler's return value (Nothing for a Sub); leaving Using disposes
            ' the timer once the handler returns.
            Return target.GetType().GetMethod(handler, Flags Or BindingFlags.Public).Invoke(target, args)
        End Using
    End Function

    Private Shared Sub AnswerDialogs(timer As Object, e As EventArgs)
        ' OpenForms is copied to a list first, since closing a form inside the loop would change
        ' the collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "DialogForm" Then
                ' The dialog form's private owner field holds the FileDialog whose private members
                ' are used below.
                Dim dialog = f.GetType().GetField("owner", Flags).GetValue(f)
                ' While thumbnails are still being made, the dialog is left for a later tick.
                If Not ThumbnailsStopped(dialog) Then Continue For
                ' The path typed into the name box is what the Open or Save button then acts on.
                CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dialog), ComboBox).Text = CType(timer, Timer).Tag
                ' The button click is posted with BeginInvoke, so it runs after this tick handler
                ' returns rather than nested inside it.
                f.BeginInvoke(Sub() GetType(FileDialog).GetMethod("OnClickOpenSaveButton", Flags).Invoke(dialog, {Nothing, EventArgs.Empty}))
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                ' Any message box is closed whatever it says, so a handler that reports something
                ' goes on.
                f.Close()
            End If
        Next
    End Sub

    ' Mono's file dialog, when it closes, waits for its thumbnail thread while that thread waits for this
    ' one: the thumbnails are stopped from another thread, and the dialog is answered on a later tick.
    Friend Shared Function ThumbnailsStopped(dialog As Object) As Boolean
        Dim view = GetType(FileDialog).GetField("mwfFileView", Flags).GetValue(dialog)
        Dim creator = view.GetType().GetField("thumbCreator", Flags).GetValue(view)
        ' No thumbnail creator, or one already stopped, means the dialog can be answered now.
        If creator Is Nothing OrElse CBool(creator.GetType().GetField("stopped", Flags).GetValue(creator)) Then Return True
        ' Stop runs on a pool thread rather than this one because of the wait described above;
        ' returning False makes the caller try again on a later tick.
        Threading.ThreadPool.QueueUserWorkItem(Sub(c) c.GetType().GetMethod("Stop").Invoke(c, Nothing), creator)
        Return False
    End Function

    Private Function InFolder(name As String) As String
        Return Path.Combine(_folder, name)
    End Function

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test starts with an emptied folder.
        If Directory.Exists(_folder) Then Directory.Delete(_folder, True)
        Directory.CreateDirectory(_folder)
    End Sub

    <Fact>
    Public Sub ASavedProfileOpensToTheSameSettingsInEveryPanel()
        ' again has no extension; the file is read back as again.mir4p below, so saving adds the
        ' extension.
        Dim saved = MakeProfile(), first = InFolder("first.mir4p"), again = InFolder("again")
        Profile.SaveProfile(first, False, saved)
        Dim form = OpenWindow()
        Run(form, "OpenImageProcessingProfile", first)
        ' Opening through the window and reading the panels back must give the same flattened
        ' fields as the profile written, step order and ticks included.
        Assert.Equal(Flatten(saved), Flatten(Run(form, "CreateProfileFromImageSettingControls")))
        ' Text that is not a number, left in a Border Two box when One Border is chosen, is saved as the default 0.
        form.uiBorderOptionsControl.uiSizeTopTextbox2.Text = "2x"
        form.uiBorderOptionsControl.uiBorderOptionsOneBorderRadiobutton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        ' The expected profile changes the same way: One Border, and 0 in place of the unreadable
        ' Border Two top.
        saved.Border.BorderTypeOption = BorderOption.One : saved.Border.BorderTwoTop = 0
        Run(form, "SaveImageProcessingProfile", again, {True})
        ' The window is disposed before the saved file is read back.
        form.Dispose()
        Assert.Equal(Flatten(saved), Flatten(Profile.LoadProfile(again & ".mir4p", False)))
    End Sub

    ' Writes the old program's type names (those Mir2DeserializationBinder maps).
    Private Class OldProgramNames
        Inherits SerializationBinder
        ''' <summary>
        ''' Only types in the old settings namespace get the old assembly name and a rewritten type
        ''' name; every other type keeps its own.
        ''' </summary>
        Public Overrides Sub BindToName(t As Type, ByRef assemblyName As String, ByRef typeName As String)
            If t.Namespace <> "MirDotNet.Util.Mir2ProfileSettings" Then Return
            assemblyName = "MirDotNet, Version=2.5.0.0, Culture=neutral, PublicKeyToken=b1bbfba2450b1583"
            ' Substring(35) drops "MirDotNet.Util.Mir2ProfileSettings." (35 characters), leaving
            ' for example "Profile" or "ProfileSupport+Rotation".
            Dim name = t.FullName.Substring(35)
            If name.StartsWith("ProfileSupport+") Then
                ' Substring(15) drops "ProfileSupport+" (15 characters).
                name = name.Substring(15)
                ' The first control name the nested type's name starts with is taken; "Save" is
                ' last and always matches, so a name such as OuputFolderMethod falls to it.
                Dim control = {"Resizing", "Text", "ImageOverlay", "Save"}.First(Function(c) name.StartsWith(c) OrElse c = "Save")
                ' Names ending in Method nest in that control, so ResizingMethod becomes
                ' MirDotNet.ResizingOptionsControl+ResizingMethod; others nest in ImageProcessor,
                ' so Rotation becomes MirDotNet.RennoRix.ImageProcessor+Rotation.
                typeName = "MirDotNet." & If(name.EndsWith("Method"), control & "OptionsControl+", "RennoRix.ImageProcessor+") & name
            Else
                ' Fill types go under MirDotNet.RennoRix, ProcessingOption types straight under
                ' MirDotNet, and the rest, such as Profile, under MirDotNet.ProfileSettings.
                typeName = "MirDotNet." & If(name.StartsWith("Fill"), "RennoRix.", If(name.StartsWith("ProcessingOption"), "", "ProfileSettings.")) & name
            End If
        End Sub
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' This binder is only used for writing, so no type is looked up here.
            Return Nothing
        End Function
    End Class

    <Fact>
    Public Sub AnOldMirpProfileOpensIntoThePanels()
        Dim mirp As New Old.Profile
        With mirp
            .Resizing.ResizeMethod = Old.ProfileSupport.ResizingMethod.ScaleWidth : .Resizing.ResizeWidth = 640 : .RotateFlip.RotateMethod = Old.ProfileSupport.Rotation.NinetyDegrees
            .Border.BorderTop = 9 : .Border.BorderFill.ColorOne = Color.Red : .Text.TextFontSetting.FontName = "Serif" : .Text.TextPosition = Old.ProfileSupport.Position.TopRight
            .Save.SaveOutputFolderMethod = Old.ProfileSupport.OuputFolderMethod.SubFolder
        End With
        Dim order = {[Step].Text, [Step].Crop, [Step].Border, [Step].Resize, [Step].OverlayImage, [Step].RotateFlip}
        For i As Integer = 0 To 5
            ' The old step takes its type as an Integer; even positions are ticked, so Text,
            ' Border and OverlayImage are on.
            mirp.Processing.ProcessingOptions.Add(New Old.ProcessingOption("", CInt(order(i)), i, i Mod 2 = 0))
        Next
        Dim oldFile = InFolder("old.mirp")
        Using s As New FileStream(oldFile, FileMode.Create)
            ' Call lets a method be invoked on a New expression as a statement; the binder makes
            ' the stream carry the old names.
            Call New BinaryFormatter With {.Binder = New OldProgramNames}.Serialize(s, mirp)
        End Using

        Dim form = OpenWindow()
        Run(form, "OpenImageProcessingProfile", oldFile)
        ' A file neither loader reads changes nothing.
        File.WriteAllText(oldFile & ".mir4p", "not a profile")
        ' With the old profile already in the panels, the unreadable file must leave them as they
        ' are, which the assertion below checks.
        Run(form, "OpenImageProcessingProfile", oldFile & ".mir4p")
        Dim p As Profile = Run(form, "CreateProfileFromImageSettingControls")
        form.Dispose()
        ' Old fields land in the current ones: BorderTop in BorderOneTop, BorderFill in
        ' BorderOneFill, with red as ARGB -65536 (0xFFFF0000); the steps keep the old order, +
        ' marking the ticked ones.
        Assert.Equal("ScaleWidth 640 NinetyDegrees 9 -65536 Serif TopRight SubFolder Text+ Crop- Border+ Resize- OverlayImage+ RotateFlip-",
            String.Join(" ", p.Resizing.ResizeMethod, p.Resizing.ResizeWidth, p.RotateFlip.RotateMethod, p.Border.BorderOneTop, p.Border.BorderOneFill.ColorOne.ToArgb(),
            p.Text.TextFontSetting.FontName, p.Text.TextPosition, p.Save.SaveOutputFolderMethod,
            String.Join(" ", p.Processing.ProcessingOptions.Cast(Of ProcessingOption).Select(Function(o) o.ProcessingOptionType.ToString() & If(o.ProcessingOptionTicked, "+", "-")))))
    End Sub

    ' A profile file, current or old, that holds a type no profile holds is not read.
    <Fact>
    Public Sub AProfileHoldingAnotherTypeIsNotRead()
        Dim current As New Profile, mirp As New Old.Profile
        ' The typed collection is used through IList so that a Version, which no profile holds,
        ' can be added.
        CType(current.Processing.ProcessingOptions, IList).Add(New Version(1, 2))
        CType(mirp.Processing.ProcessingOptions, IList).Add(New Version(1, 2))
        Profile.SaveProfile(InFolder("other.mir4p"), False, current)
        Using s As New FileStream(InFolder("other.mirp"), FileMode.Create)
            Call New BinaryFormatter With {.Binder = New OldProgramNames}.Serialize(s, mirp)
        End Using
        ' Both loaders give Nothing rather than a profile holding the stray entry.
        Assert.Null(Profile.LoadProfile(InFolder("other.mir4p"), False))
        Assert.Null(Old.Profile.LoadProfile(InFolder("other.mirp")))
    End Sub

    <Fact>
    Public Sub ScriptExportWritesTheTickedStepsInOrder()
        Dim script = InFolder("script")
        Profile.SaveProfile(script & ".mir4p", False, MakeProfile())
        Dim form = OpenWindow()
        Run(form, "OpenImageProcessingProfile", script & ".mir4p")
        ' script has no extension; the export is read back as script.txt.
        Run(form, "ExportProfileToScriptFile", script)
        form.Dispose()
        Dim lines = File.ReadAllLines(script & ".txt").ToList()
        ' The font name, never set in MakeProfile, comes out as Arial; the fills' blue and yellow
        ' come out as Argb values and the Cross hatch as 4.
        Assert.Contains("CreateFont ""myTextFont"", ""Arial"", Bold, False , False , 9", lines)
        Assert.Contains("CreateFillHatched ""myResizeBackgroundFill"", Argb(255, 0, 0, 255), Argb(255, 255, 255, 0), 4", lines)
        ' After the "' Processing functions" line come the ticked steps in their order: Text, both
        ' borders since Border Two is chosen, Resize, then Flip before Rotate for the one
        ' RotateFlip step; Crop and OverlayImage are absent, and the resolution and save lines
        ' close the script.
        Assert.Equal({"AddTextByPositionWithRotation ""Hi"", ""myTextFont"", ""myTextFill"", 30, BottomRight, 7, 8, Center, 25",
                      "AddBorder ""myBorderOneFill"", 1, 2, 3, 4", "AddBorder ""myBorderTwoFill"", 5, 6, 7, 8",
                      "ResizeWithinDimensionsAddBackground 321, 123, ""myResizeBackgroundFill""", "Flip Vertical", "Rotate OneEightyDegrees",
                      "SetResolutionToOriginal", "SaveToSubFolder ""small"", png"}, lines.Skip(lines.IndexOf("' Processing functions") + 1).ToArray())
    End Sub

    <Fact>
    Public Sub ExportsTheListedImagesOnePathALine()
        Dim list = InFolder("list.txt"), images = {InFolder("a.png"), InFolder("b.png")}
        Dim form = OpenWindow()
        ' No images, no file.
        Run(form, "ExportImageFileListToScriptingImageListFile", list)
        Assert.False(File.Exists(list))
        For Each image As String In images
            Using b As New Bitmap(4, 4) : b.Save(image) : End Using
            ' Each image is added through the control's own handler, its file dialog answered with
            ' the image path.
            Run(form.uiImageFilesControl, "AddIndividualImages", image)
        Next
        Run(form, "ExportImageFileListToScriptingImageListFile", list)
        form.Dispose()
        ' The file holds the paths in the order they were added, one per line.
        Assert.Equal(images, File.ReadAllLines(list))
    End Sub

End Class
