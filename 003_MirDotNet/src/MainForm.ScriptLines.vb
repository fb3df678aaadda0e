' Turns image-processing settings (fills, text fonts, positions, text strings and image file
' formats) into script text. ConvertFillToScriptLine and ConvertTextFontToScriptLine each build a
' whole command line, with the given name in quotes. The position, text and extension converters
' return fragments that other script lines can embed. None of them reads form fields or depends on
' call order; each builds its string only from its arguments.
Imports RennoRix
Imports RennoRix.ImageProcessor

Partial Friend Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

#Region " Windows Form Designer generated code "

    Private Enum ImagePreview
        All = 0
        Processed = 1
        UnProcessed = 2
    End Enum


#End Region

#Region "Private SubRoutines"

    ''' <summary>
    ''' Builds the line in three steps: the command name chosen by style, then the quoted fill name,
    ''' then the style's arguments. For example, a Solid fill named "bg" with ColorOne A=255, R=0,
    ''' G=128, B=0 gives CreateFillSolid "bg", Argb(255, 0, 128, 0). A style outside the three cases
    ''' yields only a leading space and the quoted name with a trailing comma.
    ''' </summary>
    Public Function ConvertFillToScriptLine(ByVal theFill As Fill, ByVal fillName As String) As String
        'CreateFillLinearGradient(name, color1, color2, angle)
        'CreateFillHatched(name, color1, color2, HatchBrushStyle)
        'CreateFillSolid(name, color1)

        Dim scriptLine As String = ""

        Select Case theFill.Style
            Case Fill.FillStyle.Hatched
                scriptLine = "CreateFillHatched"
            Case Fill.FillStyle.LinearGradient
                scriptLine = "CreateFillLinearGradient"
            Case Fill.FillStyle.Solid
                scriptLine = "CreateFillSolid"
        End Select

        ' Chr(34) is the double-quote character, so the fill name is emitted as a quoted script
        ' string.
        scriptLine = scriptLine & " " & Chr(34) & fillName & Chr(34) & ", "

        Select Case theFill.Style
            Case Fill.FillStyle.Hatched
                scriptLine = scriptLine & "Argb(" & theFill.ColorOne.A.ToString & ", " & theFill.ColorOne.R.ToString & ", " & theFill.ColorOne.G.ToString & ", " & theFill.ColorOne.B.ToString & "), "
                scriptLine = scriptLine & "Argb(" & theFill.ColorTwo.A.ToString & ", " & theFill.ColorTwo.R.ToString & ", " & theFill.ColorTwo.G.ToString & ", " & theFill.ColorTwo.B.ToString & "), "
                ' The hatch style is written as its integer enum value, not its name.
                scriptLine = scriptLine & CInt(theFill.HatchedStyle).ToString

            Case Fill.FillStyle.LinearGradient
                scriptLine = scriptLine & "Argb(" & theFill.ColorOne.A.ToString & ", " & theFill.ColorOne.R.ToString & ", " & theFill.ColorOne.G.ToString & ", " & theFill.ColorOne.B.ToString & "), "
                scriptLine = scriptLine & "Argb(" & theFill.ColorTwo.A.ToString & ", " & theFill.ColorTwo.R.ToString & ", " & theFill.ColorTwo.G.ToString & ", " & theFill.ColorTwo.B.ToString & "), "
                ' CInt turns the angle into a whole number, so any fractional part is lost in the
                ' script.
                scriptLine = scriptLine & CInt(theFill.LinearGradientAngle).ToString

            Case Fill.FillStyle.Solid
                scriptLine = scriptLine & "Argb(" & theFill.ColorOne.A.ToString & ", " & theFill.ColorOne.R.ToString & ", " & theFill.ColorOne.G.ToString & ", " & theFill.ColorOne.B.ToString & ")"

        End Select

        Return scriptLine

    End Function


    ''' <summary>
    ''' Writes the script name and the font family as quoted strings, then the style, the strikeout
    ''' and underline flags as True/False, and finally the size, in the order shown in the sample
    ''' comment above.
    ''' </summary>
    Public Function ConvertTextFontToScriptLine(ByVal theTextFont As TextFont, ByVal textFontName As String) As String
        'CreateFont "testfont", "Ariel", Bold, False, False, 20

        Dim scriptLine As String = ""

        scriptLine = "CreateFont " & Chr(34) & textFontName & Chr(34) & ", " & Chr(34) & theTextFont.FontName & Chr(34) & ", "

        ' Each true style flag appends its word with no separator. If none is true, the style
        ' field is empty (", , "), and if Bold and Italic are both true it reads "BoldItalic".
        If theTextFont.FontStyleRegular = True Then
            scriptLine = scriptLine & "Regular"
        End If

        If theTextFont.FontStyleBold = True Then
            scriptLine = scriptLine & "Bold"
        End If

        If theTextFont.FontStyleBoldItalic = True Then
            scriptLine = scriptLine & "BoldItalic"
        End If

        If theTextFont.FontStyleItalic = True Then
            scriptLine = scriptLine & "Italic"
        End If

        scriptLine = scriptLine & ", "

        If theTextFont.FontEffectStrikeout = True Then
            scriptLine = scriptLine & "True , "
        Else
            scriptLine = scriptLine & "False , "
        End If

        If theTextFont.FontEffectUnderline = True Then
            scriptLine = scriptLine & "True , "
        Else
            scriptLine = scriptLine & "False , "
        End If

        scriptLine = scriptLine & theTextFont.FontSize.ToString

        Return scriptLine

    End Function

    ''' <summary>
    ''' Maps each of the nine positions to the identical word used in scripts; any other value
    ''' returns an empty string.
    ''' </summary>
    Private Function ConvertPositionToScript(ByVal thePosition As RennoRix.ImageProcessor.Position) As String

        Select Case thePosition
            Case Position.BottomLeft
                Return "BottomLeft"
            Case Position.BottomMiddle
                Return "BottomMiddle"
            Case Position.BottomRight
                Return "BottomRight"
            Case Position.MiddleLeft
                Return "MiddleLeft"
            Case Position.MiddleMiddle
                Return "MiddleMiddle"
            Case Position.MiddleRight
                Return "MiddleRight"
            Case Position.TopLeft
                Return "TopLeft"
            Case Position.TopMiddle
                Return "TopMiddle"
            Case Position.TopRight
                Return "TopRight"
        End Select

        Return ""

    End Function

    ''' <summary>
    ''' Encodes line breaks as $(ASCII, "13") and $(ASCII, "10") tokens so the text stays on one
    ''' script line. For example, "a" &amp; vbCrLf &amp; "b" becomes a$(ASCII, "13")$(ASCII, "10")b,
    ''' and a lone CR or LF becomes a single token.
    ''' </summary>
    Private Function ConvertTextStringForScript(ByVal theText As String) As String

        theText = theText.Replace(Chr(13) & Chr(10), "$(ASCII, " & Chr(34) & "13" & Chr(34) & ")$(ASCII, " & Chr(34) & "10" & Chr(34) & ")")
        theText = theText.Replace(Chr(13), "$(ASCII, " & Chr(34) & "13" & Chr(34) & ")")
        theText = theText.Replace(Chr(10), "$(ASCII, " & Chr(34) & "10" & Chr(34) & ")")

        Return theText

    End Function

    ''' <summary>
    ''' Netpbm extensions need the format to tell ASCII from raw, e.g. ".ppm" with PpmRaw gives
    ''' "ppmraw". Any other extension loses every dot, e.g. ".png" gives "png". The match is case
    ''' sensitive, so ".PBM" takes the Case Else branch and returns "PBM".
    ''' </summary>
    Private Function ConvertImageFileExtensionToScript(ByVal [extension] As String, ByVal format As RennoRix.SupportedImageFormat.SupportedImageFileFormat) As String

        Select Case [extension]
            Case ".pbm"
                If format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.Pbm Then
                    Return "pbmascii"
                ElseIf format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.PbmRaw Then
                    Return "pbmraw"
                End If
            Case ".ppm"
                If format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.Ppm Then
                    Return "ppmascii"
                ElseIf format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.PpmRaw Then
                    Return "ppmraw"
                End If
            Case ".pgm"
                If format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.Pgm Then
                    Return "pgmascii"
                ElseIf format = RennoRix.SupportedImageFormat.SupportedImageFileFormat.PgmRaw Then
                    Return "pgmraw"
                End If
            Case Else
                Return [extension].Replace(".", "")
        End Select

        ' Reached only when a netpbm extension comes with a format other than its two matching
        ' values.
        Return ""

    End Function

#End Region

End Class
