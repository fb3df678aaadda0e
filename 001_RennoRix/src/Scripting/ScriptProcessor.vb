Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports RennoRix.Scripting.ScriptFunctionArgument

Namespace Scripting

    ''' <summary>
    ''' Reads a script in the language the program's export writes (MainForm.ScriptingExport.vb) and
    ''' runs its steps, in order, on each image of a list through ImageProcessor. Parse checks every
    ''' line first; while any line is at fault, Process processes nothing.
    ''' </summary>
    Public Class ScriptProcessor

        ''' <summary>
        ''' One checked line: its function and its argument values as written.
        ''' </summary>
        Private Class ScriptLine
            ''' <summary>
            ''' Counted from one over every line of the script, blank and comment lines included, so
            ''' it matches the numbers in Faults.
            ''' </summary>
            Public LineNumber As Integer
            ''' <summary>
            ''' The catalogue entry itself, not the script's spelling, so later exact-case checks on
            ''' FunctionName work even when the script wrote the command in another case.
            ''' </summary>
            Public TheFunction As ScriptFunction
            ''' <summary>
            ''' One entry per declared argument, in declaration order: index i holds regex group "a"
            ''' &amp; i. An optional argument that was left out holds an empty string.
            ''' </summary>
            Public Values As String()
        End Class

        ''' <summary>
        ''' Built once for the type and shared by every ScriptProcessor. Parse only reads it,
        ''' looking functions up by name.
        ''' </summary>
        Private Shared ReadOnly _functions As ScriptFunctionCollection = CreateFunctions()

        ''' <summary>
        ''' Parse clears these four collections at its start, so one instance can parse a new script
        ''' and be reused.
        ''' </summary>
        Private ReadOnly _faults As New List(Of String)
        Private ReadOnly _results As New List(Of String)
        ''' <summary>
        ''' Only GeneralSetting, ImageProcessing and ImageSave lines, in script order. CreateObject
        ''' lines become entries of _fonts and _fills instead.
        ''' </summary>
        Private ReadOnly _lines As New List(Of ScriptLine)
        ''' <summary>
        ''' Keyed by the name as written. The dictionary's default comparer is case-sensitive, so a
        ''' step must repeat the name exactly, even though command names ignore case.
        ''' </summary>
        Private ReadOnly _fonts As New Dictionary(Of String, TextFont)
        Private ReadOnly _fills As New Dictionary(Of String, Fill)
        ''' <summary>
        ''' Set by the first Parse call and never reset. Process needs it together with an empty
        ''' Faults list.
        ''' </summary>
        Private _parsed As Boolean

        ''' <summary>
        ''' What Parse found wrong, one entry a fault, each starting "Line n:".
        ''' </summary>
        Public ReadOnly Property Faults() As List(Of String)
            Get
                ' The live list, not a copy. The next Parse call clears it.
                Return _faults
            End Get
        End Property

        ''' <summary>
        ''' What Process did, one entry an image in the order of the list.
        ''' </summary>
        Public ReadOnly Property Results() As List(Of String)
            Get
                ' The live list. Process clears it on every call, even one that it refuses.
                Return _results
            End Get
        End Property

#Region "The language"

        ''' <summary>
        ''' Shorthand that keeps the catalogue below readable. isOptional lets the argument's text
        ''' be empty.
        ''' </summary>
        Private Shared Function Arg(ByVal name As String, ByVal type As ArgumentValueType, Optional ByVal isOptional As Boolean = False) As ScriptFunctionArgument
            Return New ScriptFunctionArgument(name, type, isOptional)
        End Function

        ''' <summary>
        ''' Adds a function whose line is its name, then its arguments separated by commas. Strings are
        ''' in double quotes (a text may hold quotes and commas itself), colours are Argb(a, r, g, b).
        ''' </summary>
        Private Shared Sub Add(ByVal functions As ScriptFunctionCollection, ByVal name As String, ByVal type As ScriptFunctionProcessingType, ByVal ParamArray arguments As ScriptFunctionArgument())
            ' Each Add call builds one function's argument regex from the argument types. Group
            ' names a0, a1 and so on carry the values back to Parse.
            Dim theFunction As New ScriptFunction(name, type, "")
            Dim patterns As New List(Of String)
            For i As Integer = 0 To arguments.Length - 1
                theFunction.FunctionArguments.Add(arguments(i))
                Select Case arguments(i).ArgumentType
                    Case ArgumentValueType.StringValue, ArgumentValueType.StringValueFileNameExisting, ArgumentValueType.StringValueFolderName, _
                         ArgumentValueType.StringValueSubFolderName, ArgumentValueType.StringValueFontName, ArgumentValueType.UserFontNameName, _
                         ArgumentValueType.UserFillNameName, ArgumentValueType.UserFontNameValue, ArgumentValueType.UserFillNameValue
                        ' A greedy match between quotes: backtracking leaves just enough for the
                        ' remaining arguments. Quotes and commas inside a text therefore survive,
                        ' for example "Hi, "you"" gives Hi, "you".
                        patterns.Add("""(?<a" & i & ">.*)""")
                    Case ArgumentValueType.ArgbColorValue
                        ' The colour is captured whole, including its commas. Those commas would
                        ' otherwise split arguments, and ParseArgb checks the parts later.
                        patterns.Add("(?<a" & i & ">Argb\([^)]*\))")
                    Case Else
                        ' Lazy and barred from commas and quotes. It stops before the blanks ahead
                        ' of the next comma or the end, so "  12  ," yields 12.
                        patterns.Add("(?<a" & i & ">[^,""]*?)")
                End Select
            Next
            ' The function's name pattern, then blanks, then the argument patterns joined by
            ' blank-padded commas, anchored by $ at the end of the line. With no arguments, as for
            ' SetResolutionToOriginal, only the name and trailing blanks remain.
            theFunction.FunctionNameWithArgumentsRegExString = theFunction.FunctionNameRegExString & "[ \t]*" & String.Join("[ \t]*,[ \t]*", patterns.ToArray()) & "[ \t]*$"
            ' Adding order is catalogue order. Parse depends only on the names, and no name here
            ' is added twice.
            functions.Add(theFunction)
        End Sub

        ''' <summary>
        ''' Argument order in each Add call fixes the indexes that CreateFontOrFill,
        ''' ProcessImageFile and DetermineOutputPath read from ScriptLine.Values. Reordering
        ''' arguments means changing those readers too.
        ''' </summary>
        Private Shared Function CreateFunctions() As ScriptFunctionCollection
            Dim f As New ScriptFunctionCollection
            Dim setting As ScriptFunctionProcessingType = ScriptFunctionProcessingType.GeneralSetting
            Dim create As ScriptFunctionProcessingType = ScriptFunctionProcessingType.CreateObject
            Dim imaging As ScriptFunctionProcessingType = ScriptFunctionProcessingType.ImageProcessing
            Dim save As ScriptFunctionProcessingType = ScriptFunctionProcessingType.ImageSave
            ' Short aliases for the integer checks in IsValidValue: at least one, at least zero,
            ' any integer, and 0 to 100.
            Dim one As ArgumentValueType = ArgumentValueType.IntegerValueGreaterEqualOne
            Dim zero As ArgumentValueType = ArgumentValueType.IntegerValueGreaterEqualZero
            Dim any As ArgumentValueType = ArgumentValueType.IntegerValueAny
            Dim percentage As ArgumentValueType = ArgumentValueType.IntegerValuePercentage

            ' The export leaves the interpolation mode empty for a method it does not name.
            Add(f, "ProcessingInterpolationMode", setting, Arg("mode", ArgumentValueType.InterpolationModeValue, True))
            ' Unlike the interpolation mode, this mode and the hint below must be given. Enum
            ' member names are checked by IsEnumName.
            Add(f, "ProcessingSmoothingMode", setting, Arg("mode", ArgumentValueType.SmoothingModeValue))
            Add(f, "ProcessingTextRenderHint", setting, Arg("hint", ArgumentValueType.TextRenderingModeValue))

            ' A font with no style flag set is written with an empty style.
            Add(f, "CreateFont", create, Arg("font name", ArgumentValueType.UserFontNameName), Arg("font family", ArgumentValueType.StringValueFontName), _
                Arg("style", ArgumentValueType.FontStyleValue, True), Arg("strikeout", ArgumentValueType.BooleanValue), _
                Arg("underline", ArgumentValueType.BooleanValue), Arg("size", one))
            ' A fill's first colour is always its second argument. CreateFontOrFill reads v(1) for
            ' every fill kind.
            Add(f, "CreateFillSolid", create, Arg("fill name", ArgumentValueType.UserFillNameName), Arg("colour", ArgumentValueType.ArgbColorValue))
            ' The hatch style is a plain integer from zero upwards. CreateFontOrFill casts it to
            ' HatchStyle.
            Add(f, "CreateFillHatched", create, Arg("fill name", ArgumentValueType.UserFillNameName), Arg("colour one", ArgumentValueType.ArgbColorValue), _
                Arg("colour two", ArgumentValueType.ArgbColorValue), Arg("hatch style", zero))
            ' The angle may be any integer, negative included.
            Add(f, "CreateFillLinearGradient", create, Arg("fill name", ArgumentValueType.UserFillNameName), Arg("colour one", ArgumentValueType.ArgbColorValue), _
                Arg("colour two", ArgumentValueType.ArgbColorValue), Arg("angle", any))

            ' Border widths in the order top, bottom, left, right. The fill must have been created
            ' on an earlier line.
            Add(f, "AddBorder", imaging, Arg("fill", ArgumentValueType.UserFillNameValue), Arg("top", zero), Arg("bottom", zero), Arg("left", zero), Arg("right", zero))
            ' Crop's origin may be zero, but width and height must be at least one.
            Add(f, "Crop", imaging, Arg("x", zero), Arg("y", zero), Arg("width", one), Arg("height", one))
            ' Adds four functions: OverlayImage, OverlayImageByPosition, UnderlayImage and
            ' UnderlayImageByPosition. The image file must exist when Parse runs.
            For Each name As String In New String() {"OverlayImage", "UnderlayImage"}
                Add(f, name, imaging, Arg("image file", ArgumentValueType.StringValueFileNameExisting), Arg("transparency", ArgumentValueType.OverlayTransparencyMethod), _
                    Arg("transparent colour", ArgumentValueType.ArgbColorValue), Arg("x", any), Arg("y", any), Arg("transparency percentage", percentage))
                ' The ByPosition forms replace the x and y point with a position name plus an
                ' offset. The percentage moves to the seventh value, v(6).
                Add(f, name & "ByPosition", imaging, Arg("image file", ArgumentValueType.StringValueFileNameExisting), Arg("transparency", ArgumentValueType.OverlayTransparencyMethod), _
                    Arg("transparent colour", ArgumentValueType.ArgbColorValue), Arg("position", ArgumentValueType.PositionValue), _
                    Arg("offset x", any), Arg("offset y", any), Arg("transparency percentage", percentage))
            Next
            ' Three functions with the same width and height arguments. They differ only in the
            ' ImageProcessor method that ProcessImageFile calls.
            For Each name As String In New String() {"Resize", "ResizeMaximumSize", "ResizeWithinDimensions"}
                Add(f, name, imaging, Arg("width", one), Arg("height", one))
            Next
            ' The fill is the third value, v(2), and pads the space the resized image leaves.
            Add(f, "ResizeWithinDimensionsAddBackground", imaging, Arg("width", one), Arg("height", one), Arg("fill", ArgumentValueType.UserFillNameValue))
            Add(f, "ResizePercentage", imaging, Arg("percentage", one))
            Add(f, "ResizeScaleByLargestDimension", imaging, Arg("dimension", one))
            Add(f, "ResizeScaleToHeight", imaging, Arg("height", one))
            Add(f, "ResizeScaleToWidth", imaging, Arg("width", one))
            ' A Flip line directly followed by a Rotate line is run as one FlipRotate call in
            ' ProcessImageFile.
            Add(f, "Flip", imaging, Arg("flip", ArgumentValueType.FlipMethodValue))
            Add(f, "Rotate", imaging, Arg("rotation", ArgumentValueType.RotateMethodValue))
            ' The angle is the fourth value, but AddText takes it after the point.
            ' ProcessImageFile reorders the values accordingly.
            Add(f, "AddTextWithRotation", imaging, Arg("text", ArgumentValueType.StringValue), Arg("font", ArgumentValueType.UserFontNameValue), _
                Arg("fill", ArgumentValueType.UserFillNameValue), Arg("angle", any), Arg("x", any), Arg("y", any), _
                Arg("alignment", ArgumentValueType.AlignmentValue), Arg("transparency percentage", percentage))
            Add(f, "AddTextByPositionWithRotation", imaging, Arg("text", ArgumentValueType.StringValue), Arg("font", ArgumentValueType.UserFontNameValue), _
                Arg("fill", ArgumentValueType.UserFillNameValue), Arg("angle", any), Arg("position", ArgumentValueType.PositionValue), _
                Arg("offset x", any), Arg("offset y", any), Arg("alignment", ArgumentValueType.AlignmentValue), Arg("transparency percentage", percentage))
            ' Only "Dpi" passes the measurement check, so Process always sets dots per inch.
            Add(f, "SetResolution", imaging, Arg("resolution", one), Arg("measurement", ArgumentValueType.ResolutionMeasurementValue))
            ' No arguments, so its regex is just the name followed by optional blanks.
            Add(f, "SetResolutionToOriginal", imaging)

            ' In every SaveToFolder form the recreate flag is the last argument, because
            ' DetermineOutputPath reads v(v.Length - 1). A new argument must go before it.
            Add(f, "SaveToFolderJpeg", save, Arg("folder", ArgumentValueType.StringValueFolderName), Arg("quality", percentage), _
                Arg("keep meta information", ArgumentValueType.BooleanValue), Arg("recreate folder structure", ArgumentValueType.BooleanValue))
            ' Sub-folder forms have no recreate flag. The path branch for them never reads a last
            ' boolean.
            Add(f, "SaveToSubFolderJpeg", save, Arg("sub-folder", ArgumentValueType.StringValueSubFolderName), Arg("quality", percentage), _
                Arg("keep meta information", ArgumentValueType.BooleanValue))
            Add(f, "SaveToFolderTiff", save, Arg("folder", ArgumentValueType.StringValueFolderName), Arg("LZW compression", ArgumentValueType.BooleanValue), _
                Arg("recreate folder structure", ArgumentValueType.BooleanValue))
            Add(f, "SaveToSubFolderTiff", save, Arg("sub-folder", ArgumentValueType.StringValueSubFolderName), Arg("LZW compression", ArgumentValueType.BooleanValue))
            ' The image format is always v(1). ProcessImageFile and DetermineOutputPath both
            ' resolve it through FindSaveFormat.
            Add(f, "SaveToFolder", save, Arg("folder", ArgumentValueType.StringValueFolderName), Arg("image format", ArgumentValueType.ImageFormatValue), _
                Arg("recreate folder structure", ArgumentValueType.BooleanValue))
            Add(f, "SaveToSubFolder", save, Arg("sub-folder", ArgumentValueType.StringValueSubFolderName), Arg("image format", ArgumentValueType.ImageFormatValue))
            Return f
        End Function

#End Region

#Region "Parse"

        ''' <summary>
        ''' Checks every line and keeps the steps; fonts and fills are made as their lines are read, so
        ''' a step may only name one made above it. Blank lines and lines starting with ' are skipped.
        ''' Returns False when any line is at fault (see Faults).
        ''' </summary>
        Public Function Parse(ByVal scriptLines As String()) As Boolean
            ' _results is left as it is. Only the parsing state is reset here.
            _faults.Clear() : _lines.Clear() : _fonts.Clear() : _fills.Clear()
            For index As Integer = 0 To scriptLines.Length - 1
                Dim lineNumber As Integer = index + 1
                ' Trimming keeps leading blanks out of the name split and trailing blanks away
                ' from the $ anchor.
                Dim text As String = scriptLines(index).Trim()
                If text = "" OrElse text.StartsWith("'") Then Continue For

                ' The name is the text before the first blank or tab. "Crop 0, 0, 100, 50" gives
                ' Crop, while "Crop,0" is taken as an unknown command.
                Dim name As String = text.Split(New Char() {" "c, ControlChars.Tab}, 2)(0)
                Dim theFunction As ScriptFunction = Nothing
                ' The comparison ignores case, and names are unique, so at most one candidate
                ' matches.
                For Each candidate As ScriptFunction In _functions
                    If String.Equals(candidate.FunctionName, name, StringComparison.OrdinalIgnoreCase) Then theFunction = candidate
                Next
                If theFunction Is Nothing Then
                    _faults.Add("Line " & lineNumber & ": unknown command """ & name & """")
                    Continue For
                End If

                ' IgnoreCase applies to the whole pattern, so a colour written as argb(...) is
                ' also captured here.
                Dim theMatch As Match = Regex.Match(text, theFunction.FunctionNameWithArgumentsRegExString, RegexOptions.IgnoreCase)
                ' A line that does not match at all gets one fault naming every argument, for
                ' example "Crop takes 4 argument(s): x, y, width, height".
                If Not theMatch.Success Then
                    Dim names As New List(Of String)
                    For Each argument As ScriptFunctionArgument In theFunction.FunctionArguments
                        names.Add(argument.ArgumentName)
                    Next
                    _faults.Add("Line " & lineNumber & ": " & theFunction.FunctionName & " takes " & names.Count & " argument(s): " & String.Join(", ", names.ToArray()))
                    Continue For
                End If

                ' A successful match defines every group, so Groups never returns a missing value
                ' here, only possibly an empty one.
                Dim values(theFunction.FunctionArguments.Count - 1) As String
                Dim lineIsValid As Boolean = True
                For i As Integer = 0 To values.Length - 1
                    Dim argument As ScriptFunctionArgument = theFunction.FunctionArguments(i)
                    values(i) = theMatch.Groups("a" & i).Value
                    ' An empty value is allowed only for the optional interpolation mode and font
                    ' style. Any other empty value still goes through IsValidValue.
                    If values(i) = "" AndAlso argument.ArgumentOptional Then Continue For
                    ' The loop goes on after a bad value, so a single line can report several
                    ' faults.
                    If Not IsValidValue(argument.ArgumentType, values(i)) Then
                        _faults.Add("Line " & lineNumber & ": " & theFunction.FunctionName & ": " & argument.ArgumentName & " """ & values(i) & """ is not valid")
                        lineIsValid = False
                    End If
                Next
                If Not lineIsValid Then Continue For

                Dim line As New ScriptLine With {.LineNumber = lineNumber, .TheFunction = theFunction, .Values = values}
                ' Fonts and fills are made now, so a later step's name check sees only those made
                ' above it. A font or fill redefined under the same name replaces the earlier one.
                ' Because steps look it up during Process, every step then uses the last
                ' definition.
                If theFunction.FunctionType = ScriptFunctionProcessingType.CreateObject Then
                    CreateFontOrFill(line)
                Else
                    _lines.Add(line)
                End If
            Next
            ' This check runs only when nothing else failed. It reports the last line of the
            ' script because no single line is at fault.
            If _faults.Count = 0 AndAlso Not _lines.Exists(Function(l) l.TheFunction.FunctionType = ScriptFunctionProcessingType.ImageSave) Then
                _faults.Add("Line " & scriptLines.Length & ": the script has no SaveTo line")
            End If
            ' Set even when faults were found. Process checks the fault count as well.
            _parsed = True
            Return _faults.Count = 0
        End Function

        Private Function IsValidValue(ByVal type As ArgumentValueType, ByVal value As String) As Boolean
            Dim number As Integer
            ' AllowLeadingSign accepts "+5" and "-3" but rejects blanks, separators and decimals
            ' such as "3.0". Values beyond the Integer range fail to parse and are refused.
            Dim isNumber As Boolean = Integer.TryParse(value, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, number)
            Dim flag As Boolean
            Select Case type
                Case ArgumentValueType.IntegerValueAny : Return isNumber
                Case ArgumentValueType.IntegerValueGreaterEqualZero : Return isNumber AndAlso number >= 0
                Case ArgumentValueType.IntegerValueGreaterEqualOne : Return isNumber AndAlso number >= 1
                ' Both 0 and 100 pass. The percentage check is inclusive.
                Case ArgumentValueType.IntegerValuePercentage : Return isNumber AndAlso number >= 0 AndAlso number <= 100
                Case ArgumentValueType.StringValue : Return True
                ' Relative names are resolved against the current directory, and only at parse
                ' time. A file removed afterwards fails only when that image is processed.
                Case ArgumentValueType.StringValueFileNameExisting : Return IO.File.Exists(value)
                Case ArgumentValueType.StringValueFolderName
                    ' Any non-blank path, relative or absolute, without invalid path characters.
                    Return value.Trim() <> "" AndAlso value.IndexOfAny(IO.Path.GetInvalidPathChars()) < 0
                Case ArgumentValueType.StringValueSubFolderName
                    ' One folder name, as the save options accept it.
                    Return value.Trim() <> "" AndAlso value.IndexOfAny(IO.Path.GetInvalidFileNameChars()) < 0
                Case ArgumentValueType.StringValueFontName, ArgumentValueType.UserFontNameName, ArgumentValueType.UserFillNameName
                    Return value.Trim() <> ""
                ' Only fonts created on lines above count, matched with the dictionary's
                ' case-sensitive comparer.
                Case ArgumentValueType.UserFontNameValue : Return _fonts.ContainsKey(value)
                Case ArgumentValueType.UserFillNameValue : Return _fills.ContainsKey(value)
                ' Depends on CanSave, and so on Configuration.UsingFreeImageLibrary at the moment
                ' Parse runs. The extension found is discarded here.
                Case ArgumentValueType.ImageFormatValue : Return FindSaveFormat(value, "") IsNot Nothing
                ' Boolean.TryParse takes True or False in any case, so "true" and "FALSE" both
                ' pass.
                Case ArgumentValueType.BooleanValue : Return Boolean.TryParse(value, flag)
                Case ArgumentValueType.FlipMethodValue : Return IsEnumName(GetType(ImageProcessor.Flip), value)
                Case ArgumentValueType.RotateMethodValue : Return IsEnumName(GetType(ImageProcessor.Rotation), value)
                Case ArgumentValueType.ResolutionMeasurementValue : Return String.Equals(value, "Dpi", StringComparison.OrdinalIgnoreCase)
                ' Zero or more style words with no separator. Text such as BoldItalic or
                ' RegularBold passes, and so does an empty value.
                Case ArgumentValueType.FontStyleValue : Return Regex.IsMatch(value, "^(Regular|Bold|Italic)*$", RegexOptions.IgnoreCase)
                Case ArgumentValueType.ArgbColorValue : Return ParseArgb(value) IsNot Nothing
                Case ArgumentValueType.PositionValue : Return IsEnumName(GetType(ImageProcessor.Position), value)
                Case ArgumentValueType.AlignmentValue : Return IsEnumName(GetType(ImageProcessor.Alignment), value)
                Case ArgumentValueType.OverlayTransparencyMethod : Return IsEnumName(GetType(ImageProcessor.ImageOverlayTransparency), value)
                Case ArgumentValueType.InterpolationModeValue : Return IsEnumName(GetType(InterpolationMode), value)
                Case ArgumentValueType.SmoothingModeValue : Return IsEnumName(GetType(SmoothingMode), value)
                Case ArgumentValueType.TextRenderingModeValue : Return IsEnumName(GetType(System.Drawing.Text.TextRenderingHint), value)
            End Select
            ' Types with no case above are refused.
            Return False
        End Function

        ''' <summary>
        ''' A member name of the enum, in any case; "Invalid" (of the drawing modes) is refused.
        ''' </summary>
        Private Shared Function IsEnumName(ByVal enumType As Type, ByVal value As String) As Boolean
            If String.Equals(value, "Invalid", StringComparison.OrdinalIgnoreCase) Then Return False
            ' Only names are compared. A numeric text such as "2" is refused, even though
            ' Enum.Parse in ToEnum would accept it.
            Return Array.Exists([Enum].GetNames(enumType), Function(n) String.Equals(n, value, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Shared Function ToEnum(Of T)(ByVal value As String) As T
            ' Ignores case to match IsEnumName, so every value that passed Parse converts here
            ' without throwing.
            Return DirectCast([Enum].Parse(GetType(T), value, True), T)
        End Function

        Private Shared Function ToInteger(ByVal value As String) As Integer
            ' Same number style as the TryParse in IsValidValue, so checked values parse without
            ' error.
            Return Integer.Parse(value, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Argb(a, r, g, b) with each part 0 to 255, or Nothing.
        ''' </summary>
        Private Shared Function ParseArgb(ByVal value As String) As Color?
            ' Each part may have up to three digits, so values up to 999 match the pattern. The
            ' range is checked below.
            Dim theMatch As Match = Regex.Match(value, "^Argb\([ \t]*(\d{1,3})[ \t]*,[ \t]*(\d{1,3})[ \t]*,[ \t]*(\d{1,3})[ \t]*,[ \t]*(\d{1,3})[ \t]*\)$", RegexOptions.IgnoreCase)
            If Not theMatch.Success Then Return Nothing
            Dim parts(3) As Integer
            For i As Integer = 0 To 3
                parts(i) = ToInteger(theMatch.Groups(i + 1).Value)
                ' For example, Argb(300, 0, 0, 0) matches the pattern but returns Nothing here.
                If parts(i) > 255 Then Return Nothing
            Next
            ' Parts are passed in alpha, red, green, blue order.
            Return Color.FromArgb(parts(0), parts(1), parts(2), parts(3))
        End Function

        ''' <summary>
        ''' The saveable format an ImageFormatValue names, and the extension it saves with: the export
        ''' writes the chosen extension without its dot, or pbm/pgm/ppm with "ascii" or "raw".
        ''' </summary>
        Private Shared Function FindSaveFormat(ByVal value As String, ByRef extension As String) As ImageFormat
            ' Even indexes are ASCII forms and odd indexes raw forms. The parity test below
            ' depends on this order.
            Dim portableFormats As String() = {"pbmascii", "pbmraw", "pgmascii", "pgmraw", "ppmascii", "ppmraw"}
            Dim portableIndex As Integer = Array.IndexOf(portableFormats, value.ToLowerInvariant())
            ' For example, "png" gives ".png" and "PPMRaw" gives index 5 and then ".ppm".
            extension = "." & value.ToLowerInvariant()
            If portableIndex >= 0 Then extension = "." & value.Substring(0, 3).ToLowerInvariant()
            For Each theFormat As ImageFormat In SupportedImageFormat.GetImageFormats()
                ' Catalogue order decides which format wins when more than one saveable format
                ' lists the extension. For a portable value, an odd index needs a format member
                ' name ending in Raw and an even index needs one that does not. For example,
                ' pgmascii (index 2) selects the non-Raw PGM entry.
                If theFormat.CanSave AndAlso Array.IndexOf(theFormat.ValidExtensions, extension) >= 0 Then
                    ' PBM, PGM and PPM each list the ASCII form first and the raw form second.
                    If portableIndex < 0 OrElse (portableIndex Mod 2 = 1) = theFormat.Format.ToString().EndsWith("Raw") Then Return theFormat
                End If
            Next
            Return Nothing
        End Function

        Private Sub CreateFontOrFill(ByVal line As ScriptLine)
            ' Indexes follow the argument order declared in CreateFunctions for each create
            ' function.
            Dim v As String() = line.Values
            If line.TheFunction.FunctionName = "CreateFont" Then
                ' Values were checked by Parse, so Boolean.Parse and ToInteger do not throw here.
                ' FontStyleRegular starts False and is turned on only by the style text.
                Dim theFont As New TextFont With {.FontName = v(1), .FontStyleRegular = False, _
                    .FontEffectStrikeout = Boolean.Parse(v(3)), .FontEffectUnderline = Boolean.Parse(v(4)), .FontSize = ToInteger(v(5))}
                ' The export appends the set flags, Regular, Bold, BoldItalic, Italic, with no separator.
                For Each style As Match In Regex.Matches(v(2), "BoldItalic|Regular|Bold|Italic", RegexOptions.IgnoreCase)
                    ' The alternation tries BoldItalic before Bold at each position, so
                    ' "RegularBoldItalic" sets Regular and BoldItalic rather than Bold and Italic.
                    ' An empty style sets no flag.
                    Select Case style.Value.ToLowerInvariant()
                        Case "regular" : theFont.FontStyleRegular = True
                        Case "bold" : theFont.FontStyleBold = True
                        Case "bolditalic" : theFont.FontStyleBoldItalic = True
                        Case "italic" : theFont.FontStyleItalic = True
                    End Select
                Next
                ' Indexer assignment, so a later CreateFont with the same name replaces this font.
                _fonts(v(0)) = theFont
                Return
            End If

            ' ParseArgb already succeeded for this value during validation, so .Value always has a
            ' colour.
            Dim theFill As New Fill With {.ColorOne = ParseArgb(v(1)).Value}
            Select Case line.TheFunction.FunctionName
                Case "CreateFillSolid"
                    theFill.Style = Fill.FillStyle.Solid
                Case "CreateFillHatched"
                    theFill.Style = Fill.FillStyle.Hatched
                    theFill.ColorTwo = ParseArgb(v(2)).Value
                    ' Any non-negative integer is cast as it stands.
                    theFill.HatchedStyle = CType(ToInteger(v(3)), HatchStyle)
                Case "CreateFillLinearGradient"
                    theFill.Style = Fill.FillStyle.LinearGradient
                    theFill.ColorTwo = ParseArgb(v(2)).Value
                    theFill.LinearGradientAngle = ToInteger(v(3))
            End Select
            ' Replaces any earlier fill of the same name.
            _fills(v(0)) = theFill
        End Sub

#End Region

#Region "Process"

        ''' <summary>
        ''' Runs the checked script on each image, in parallel up to
        ''' Configuration.MaximumParallelImagesForScriptProcessing images when
        ''' Configuration.EnableMultiCoreCpuScriptProcessing is on. Processes nothing unless Parse
        ''' succeeded. Returns True when every image was saved; Results tells each image's outcome.
        ''' </summary>
        Public Function Process(ByVal imageFileNames As IList(Of String)) As Boolean
            ' Cleared before the guard, so a refused call leaves Results empty.
            _results.Clear()
            If Not _parsed OrElse _faults.Count > 0 Then Return False
            ' One slot per image: parallel workers write separate slots, and Results keeps the
            ' list order. An empty list gives an empty array, and the call returns True.
            Dim results(imageFileNames.Count - 1) As String
            Dim failedCount As Integer = 0
            ' Interlocked because this lambda may run on several threads at once when multi-core
            ' processing is on.
            Dim processOne As Action(Of Integer) = Sub(i As Integer)
                                                       If Not ProcessImageFile(imageFileNames(i), results(i)) Then Threading.Interlocked.Increment(failedCount)
                                                   End Sub
            If Configuration.EnableMultiCoreCpuScriptProcessing Then
                ' The configured limit is passed to ParallelOptions as it stands. Workers share
                ' _lines, _fonts and _fills and only read them.
                Dim options As New Threading.Tasks.ParallelOptions With {.MaxDegreeOfParallelism = Configuration.MaximumParallelImagesForScriptProcessing}
                Threading.Tasks.Parallel.For(0, imageFileNames.Count, options, processOne)
            Else
                For i As Integer = 0 To imageFileNames.Count - 1
                    processOne(i)
                Next
            End If
            ' Added only after every image has finished, in list order.
            _results.AddRange(results)
            Return failedCount = 0
        End Function

        ''' <summary>
        ''' The Go button's order: settings, load, the output path (text steps receive it), then each
        ''' step as written.
        ''' </summary>
        Private Function ProcessImageFile(ByVal imageFileName As String, ByRef result As String) As Boolean
            ' Stays empty until the first save line's path is worked out, so a failure before that
            ' leaves no path.
            Dim outputPath As String = ""
            Try
                ' A new processor per image, disposed on leaving the Using block, even when a step
                ' throws.
                Using processor As New ImageProcessor
                    For Each line As ScriptLine In _lines
                        ' Settings apply before Load wherever they appear in the script. The step
                        ' loop below has no case for them, so they run only here.
                        If line.TheFunction.FunctionType = ScriptFunctionProcessingType.GeneralSetting Then ApplySetting(processor, line)
                    Next
                    processor.Load(imageFileName)
                    ' Parse guarantees at least one save line. Only the first one fixes the path
                    ' that text steps receive and that the result reports.
                    Dim saveLine As ScriptLine = _lines.Find(Function(l) l.TheFunction.FunctionType = ScriptFunctionProcessingType.ImageSave)
                    outputPath = DetermineOutputPath(saveLine, processor.ProcessImageFile)

                    ' A While loop with a manual index, because a Flip step can consume the Rotate
                    ' line that follows it.
                    Dim index As Integer = 0
                    While index < _lines.Count
                        Dim line As ScriptLine = _lines(index)
                        Dim v As String() = line.Values
                        ' FunctionName comes from the catalogue, so these exact-case names match
                        ' whatever case the script used.
                        Select Case line.TheFunction.FunctionName
                            ' Fills and fonts are looked up now, after the whole parse, so the
                            ' last definition of a name is the one used.
                            Case "AddBorder" : processor.AddBorder(_fills(v(0)), ToInteger(v(1)), ToInteger(v(2)), ToInteger(v(3)), ToInteger(v(4)))
                            Case "Crop" : processor.Crop(New Rectangle(ToInteger(v(0)), ToInteger(v(1)), ToInteger(v(2)), ToInteger(v(3))))
                            Case "OverlayImage"
                                processor.OverlayImage(v(0), ToEnum(Of ImageProcessor.ImageOverlayTransparency)(v(1)), ParseArgb(v(2)).Value, _
                                                       New Point(ToInteger(v(3)), ToInteger(v(4))), ToInteger(v(5)))
                            Case "UnderlayImage"
                                processor.UnderlayImage(v(0), ToEnum(Of ImageProcessor.ImageOverlayTransparency)(v(1)), ParseArgb(v(2)).Value, _
                                                        New Point(ToInteger(v(3)), ToInteger(v(4))), ToInteger(v(5)))
                            Case "OverlayImageByPosition"
                                processor.OverlayImageByPosition(v(0), ToEnum(Of ImageProcessor.ImageOverlayTransparency)(v(1)), ParseArgb(v(2)).Value, _
                                                                 ToEnum(Of ImageProcessor.Position)(v(3)), ToInteger(v(4)), ToInteger(v(5)), ToInteger(v(6)))
                            Case "UnderlayImageByPosition"
                                processor.UnderlayImageByPosition(v(0), ToEnum(Of ImageProcessor.ImageOverlayTransparency)(v(1)), ParseArgb(v(2)).Value, _
                                                                  ToEnum(Of ImageProcessor.Position)(v(3)), ToInteger(v(4)), ToInteger(v(5)), ToInteger(v(6)))
                            Case "Resize" : processor.Resize(New Size(ToInteger(v(0)), ToInteger(v(1))))
                            Case "ResizeMaximumSize" : processor.ResizeMaximumSize(New Size(ToInteger(v(0)), ToInteger(v(1))))
                            Case "ResizeWithinDimensions" : processor.ResizeWithinDimensions(New Size(ToInteger(v(0)), ToInteger(v(1))))
                            Case "ResizeWithinDimensionsAddBackground" : processor.ResizeWithinDimensionsAddBackground(New Size(ToInteger(v(0)), ToInteger(v(1))), _fills(v(2)))
                            Case "ResizePercentage" : processor.ResizePercentage(ToInteger(v(0)))
                            Case "ResizeScaleByLargestDimension" : processor.ResizeScaleByLargestDimension(ToInteger(v(0)))
                            Case "ResizeScaleToHeight" : processor.ResizeScaleToHeight(ToInteger(v(0)))
                            Case "ResizeScaleToWidth" : processor.ResizeScaleToWidth(ToInteger(v(0)))
                            Case "Flip"
                                ' The export writes one rotate/flip setting as a Flip line then a Rotate
                                ' line; the Go button makes one FlipRotate call of the two.
                                Dim rotation As ImageProcessor.Rotation = ImageProcessor.Rotation.None
                                ' Only the immediately following line is joined. Index moves past
                                ' it here and once more at the loop's end, so the Rotate line is
                                ' not run again.
                                If index + 1 < _lines.Count AndAlso _lines(index + 1).TheFunction.FunctionName = "Rotate" Then
                                    index += 1
                                    rotation = ToEnum(Of ImageProcessor.Rotation)(_lines(index).Values(0))
                                End If
                                processor.FlipRotate(ToEnum(Of ImageProcessor.Flip)(v(0)), rotation)
                            ' A Rotate line that does not directly follow a Flip rotates without
                            ' flipping.
                            Case "Rotate" : processor.FlipRotate(ImageProcessor.Flip.None, ToEnum(Of ImageProcessor.Rotation)(v(0)))
                            Case "AddTextWithRotation"
                                ' The fourth value, the angle, is passed after the point. The
                                ' output path lets the text step use the file being written.
                                processor.AddText(v(0), _fonts(v(1)), _fills(v(2)), ImageProcessor.Orientation.FreeAngle, New Point(ToInteger(v(4)), ToInteger(v(5))), _
                                                  ToInteger(v(3)), ToEnum(Of ImageProcessor.Alignment)(v(6)), ToInteger(v(7)), outputPath)
                            Case "AddTextByPositionWithRotation"
                                processor.AddTextByPosition(v(0), _fonts(v(1)), _fills(v(2)), ImageProcessor.Orientation.FreeAngle, ToEnum(Of ImageProcessor.Position)(v(4)), _
                                                            ToInteger(v(5)), ToInteger(v(6)), ToInteger(v(3)), ToEnum(Of ImageProcessor.Alignment)(v(7)), ToInteger(v(8)), outputPath)
                            ' The measurement value can only be Dpi, so it is not read.
                            Case "SetResolution" : processor.SetResolution(ToInteger(v(0)), ImageProcessor.ResolutionMeasurement.DotsPerInch)
                            Case "SetResolutionToOriginal" : processor.SetResolutionToOriginal()
                            Case "SaveToFolderJpeg", "SaveToSubFolderJpeg"
                                ' Every save line works out its own path, so a script with several
                                ' save lines writes several files. Results report only the first
                                ' path.
                                processor.SaveJpeg(DetermineOutputPath(line, processor.ProcessImageFile), ToInteger(v(1)), Boolean.Parse(v(2)))
                            Case "SaveToFolderTiff", "SaveToSubFolderTiff"
                                processor.SaveTiff(DetermineOutputPath(line, processor.ProcessImageFile), Boolean.Parse(v(1)))
                            Case "SaveToFolder", "SaveToSubFolder"
                                ' The format resolves again from the same value that
                                ' FindSaveFormat accepted during Parse.
                                processor.Save(DetermineOutputPath(line, processor.ProcessImageFile), FindSaveFormat(v(1), "").Format)
                        End Select
                        index += 1
                    End While
                End Using
                result = "Processed: " & imageFileName & " -> " & outputPath
                Return True
            Catch ex As Exception
                result = "Failed: " & imageFileName & ": " & ex.Message
                Return False
            End Try
        End Function

        Private Shared Sub ApplySetting(ByVal processor As ImageProcessor, ByVal line As ScriptLine)
            Dim value As String = line.Values(0)
            Select Case line.TheFunction.FunctionName
                Case "ProcessingInterpolationMode"
                    ' An empty mode, allowed because the argument is optional, leaves the
                    ' processor's own interpolation mode in place.
                    If value <> "" Then processor.ProcessingInterpolationMode = ToEnum(Of InterpolationMode)(value)
                Case "ProcessingSmoothingMode" : processor.ProcessingSmoothingMode = ToEnum(Of SmoothingMode)(value)
                Case "ProcessingTextRenderHint" : processor.ProcessingTextRenderHint = ToEnum(Of System.Drawing.Text.TextRenderingHint)(value)
            End Select
        End Sub

        ''' <summary>
        ''' The file a save line writes, worked out as the Go button does: the folder (with the
        ''' source's folders below it, less their root, when the structure is recreated) or the
        ''' sub-folder of the source's folder, then the source's name with the format's extension.
        ''' JPEG and TIFF lines name no extension and save with the format's first one.
        ''' </summary>
        Private Shared Function DetermineOutputPath(ByVal saveLine As ScriptLine, ByVal imageFile As ImageFile) As String
            Dim v As String() = saveLine.Values
            Dim name As String = saveLine.TheFunction.FunctionName
            Dim extension As String = ""
            Dim formats As ImageFormatCollection = SupportedImageFormat.GetImageFormats()
            ' JPEG and TIFF lines name no format, so the first extension of that catalogue entry
            ' is used.
            If name.EndsWith("Jpeg") Then
                extension = formats.GetImageFormatFromSupportedImageFileFormat(SupportedImageFormat.SupportedImageFileFormat.Jpeg).ValidExtensions(0)
            ElseIf name.EndsWith("Tiff") Then
                extension = formats.GetImageFormatFromSupportedImageFileFormat(SupportedImageFormat.SupportedImageFileFormat.Tiff).ValidExtensions(0)
            Else
                ' Only the ByRef extension is kept. For example, "pbmraw" gives ".pbm".
                FindSaveFormat(v(1), extension)
            End If

            Dim separator As String = IO.Path.DirectorySeparatorChar.ToString()
            Dim directory As String
            ' For example, with \ as separator, a source at C:\Photos\a.jpg and a
            ' SaveToSubFolderJpeg line naming small go to C:\Photos\small\ with a .jpg extension.
            If name.StartsWith("SaveToSubFolder") Then
                directory = imageFile.Folder
                If Not directory.EndsWith(separator) Then directory &= separator
                directory &= v(0)
            Else
                directory = v(0)
                ' The recreate flag is always the last argument of the SaveToFolder forms.
                If Boolean.Parse(v(v.Length - 1)) Then
                    ' Removing the root turns C:\Photos\Trips into Photos\Trips, or /home/u/pics
                    ' into home/u/pics. The tree can then sit below the chosen folder.
                    Dim sourceFolder As String = imageFile.Folder.Remove(0, IO.Path.GetPathRoot(imageFile.Folder).Length)
                    ' A separator is added only when neither side supplies one. For example,
                    ' D:\Out and Photos\Trips give D:\Out\Photos\Trips.
                    If directory <> "" AndAlso Not directory.EndsWith(separator) AndAlso Not sourceFolder.StartsWith(separator) Then directory &= separator
                    directory &= sourceFolder
                End If
            End If
            ' Ensures the name starts a new path part, even when the folder was given without a
            ' trailing separator.
            If Not directory.EndsWith(separator) Then directory &= separator
            ' The source's extension is replaced, not kept. For example, a.jpg saved as PNG
            ' becomes a.png.
            Return directory & IO.Path.GetFileNameWithoutExtension(imageFile.Name) & extension
        End Function

#End Region

    End Class

End Namespace
