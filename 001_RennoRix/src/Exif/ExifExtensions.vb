' Turns the raw little-endian byte value of an EXIF property into display text. Each ExifTag holds
' an id, two names and an ordered list of candidate value types. GetValue tries those types one
' after another and decodes the bytes with the ConvertByteArrayTo helpers. For known tag ids it
' then maps numeric codes to words through the private lookup tables, and it keeps the first
' decoding that does not throw. ExifTagCollection is a plain collection of these tags, with linear
' first-match lookups by name, by field name or by id.
Namespace Exif
    Friend Class ExifTag
        ''' <summary>
        ''' Numeric codes of the EXIF field types. The short aliases on the last line reuse the same
        ''' values, so ExifTagType.Short equals ExifTagType.UnsignedShort, and GetValue's Select
        ''' Case treats a tag built with either spelling the same way.
        ''' </summary>
        Public Enum ExifTagType As Short
            ''' <summary>
            ''' An 8-bit unsigned integer
            ''' </summary>
            UnsignedByte = 1

            ''' <summary>
            ''' A 7-Bit ASCII Code
            ''' </summary>
            AsciiString = 2

            ''' <summary>
            ''' A 16-bit unsigned integer
            ''' </summary>
            UnsignedShort = 3

            ''' <summary>
            ''' A 32-bit unsigned integer
            ''' </summary>
            UnsignedLong = 4

            ''' <summary>
            ''' A fraction consisting of a 32-bit unsigned numerator and a 32-bit unsigned denominator
            ''' </summary>
            UnsignedRational = 5

            ''' <summary>
            ''' An 8-bit signed integer
            ''' </summary>
            SignedByte = 6

            ''' <summary>
            ''' Any number - particular use in tag instructions
            ''' </summary>
            Undefined = 7

            ''' <summary>
            ''' A 16-bit signed integer
            ''' </summary>
            SignedShort = 8

            ''' <summary>
            ''' A 32-bit signed integer
            ''' </summary>
            SignedLong = 9

            ''' <summary>
            ''' A fraction consisting of a 32-bit signed numerator and a 32-bit signed denominator
            ''' </summary>
            SignedRational = 10

            ''' <summary>
            ''' A four-byte single precision IEEE floating-point value
            ''' </summary>
            SingleFloat = 11

            ''' <summary>
            ''' An eight-byte double precision IEEE floating-point value
            ''' </summary>
            DoubleFloat = 12

            ' Short names the tag list in ExifInformation uses.
            [Byte] = 1 : Ascii = 2 : [Short] = 3 : [Long] = 4 : Rational = 5 : SRational = 10
        End Enum

        Public Enum ExifTagVersion
            TwoPointOne
            TwoPointTwo
        End Enum

        Private _tagId As Integer = 0
        Private _tagName As String = ""
        Private _tagFieldName As String = ""
        ''' <summary>
        ''' The order of this list matters: GetValue tries the types from first to last and stops at
        ''' the first one that decodes without an exception.
        ''' </summary>
        Private _tagTypes As New List(Of ExifTagType) '-- There can be more than one type
        Private _exifVersion As ExifTagVersion = ExifTagVersion.TwoPointOne

        Public Property Id() As Integer
            Get
                Return Me._tagId
            End Get
            Set(ByVal value As Integer)
                Me._tagId = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me._tagName
            End Get
            Set(ByVal value As String)
                Me._tagName = value
            End Set
        End Property

        Public Property FieldName() As String
            Get
                Return Me._tagFieldName
            End Get
            Set(ByVal value As String)
                Me._tagFieldName = value
            End Set
        End Property

        ''' <summary>
        ''' Hands out the internal list itself, not a copy, so adding or removing types through this
        ''' property changes what later GetValue calls will try.
        ''' </summary>
        Public ReadOnly Property PossibleTagTypes() As List(Of ExifTagType)
            Get
                Return Me._tagTypes
            End Get
        End Property

        ''' <summary>
        ''' Returns "" for an empty array, and also when no types are listed or every listed type
        ''' fails, because result is only assigned once a decoding expression completes.
        ''' dateFormattingString is used only for the three date tag ids handled in the text branch.
        ''' </summary>
        Public Function GetValue(ByVal exifPropertyValue() As Byte, Optional ByVal dateFormattingString As String = "") As String
            Dim result As String = ""

            ' Besides giving empty data an empty answer, this early exit keeps
            ' exifPropertyValue(0) in the byte branch from being read on an empty array.
            If exifPropertyValue.Length = 0 Then
                Return ""
            End If

            For Each type In _tagTypes
                ' Any exception raised while decoding as this type is swallowed by the empty
                ' Catch, and the loop moves on to the next candidate type. The length checks in
                ' ConvertByteArrayToInt32 and ConvertByteArrayToInt16 and a short array in
                ' ConvertByteArrayToRational all fail this way.
                Try
                    Select Case type
                        ' Values of every type in this case are decoded as ASCII text, with at
                        ' most one trailing NUL removed by ConvertByteArrayToString.
                        Case ExifTagType.DoubleFloat, ExifTagType.AsciiString, ExifTagType.SingleFloat, ExifTagType.Undefined
                            Dim strValue As String = ConvertByteArrayToString(exifPropertyValue)

                            ' Only the tag id, not the field type, decides whether the text is
                            ' treated as a date.
                            Select Case _tagId
                                ' With a format string, the text is reparsed as a Date and
                                ' reformatted. If parsing fails, the raw text is kept, so the call
                                ' still succeeds instead of falling through to the next type.
                                Case &H132, &H9003, &H9004
                                    If dateFormattingString <> "" Then
                                        Try
                                            ' The escaped colons match literal colons in the
                                            ' stored text, and passing Nothing as the provider
                                            ' makes ParseExact use the current culture.
                                            Dim dateValue As Date = DateTime.ParseExact(strValue, "yyyy\:MM\:dd HH\:mm\:ss", Nothing)
                                            result = Format(dateValue, dateFormattingString)
                                        Catch ex As Exception
                                            result = strValue
                                        End Try
                                    Else
                                        result = strValue
                                    End If
                                Case Else
                                    result = strValue
                            End Select

                        ' Only the first byte is read, and any further bytes in the array are
                        ' ignored.
                        Case ExifTagType.UnsignedByte, ExifTagType.SignedByte
                            Dim value As Byte = exifPropertyValue(0)
                            result = value.ToString
                        ' Needs exactly four bytes; any other length throws, and the next
                        ' candidate type is tried. For example, {&H10, &H27, 0, 0} gives &H2710 =
                        ' 10000.
                        Case ExifTagType.UnsignedLong, ExifTagType.SignedLong
                            Dim value As Int32 = ConvertByteArrayToInt32(exifPropertyValue)
                            result = value.ToString
                        ' Uses the first eight bytes as numerator and denominator. For the tag ids
                        ' listed below, the ExifRational is shown through its GetString; for every
                        ' other id it is shown through GetDouble.
                        Case ExifTagType.UnsignedRational, ExifTagType.SignedRational
                            Dim value As ExifRational = ConvertByteArrayToRational(exifPropertyValue)
                            Select Case _tagId
                                Case &H829A, &H9201, &HA20E, &HA20F, &HA404
                                    result = value.GetString
                                Case Else
                                    result = value.GetDouble.ToString
                            End Select
                        ' Needs exactly two bytes, read little-endian. For example, {&H06, &H00}
                        ' gives 6, which for tag &H112 becomes "Right-Top". A listed id whose code
                        ' has no entry in its table yields "Reserved", not the number.
                        Case ExifTagType.UnsignedShort, ExifTagType.SignedShort
                            Dim value As Short = ConvertByteArrayToInt16(exifPropertyValue)
                            Select Case _tagId
                                Case &H112
                                    result = ConvertOrientationToString(value)
                                Case &H213
                                    result = ConvertYCbCrPositioningToString(value)
                                ' These two ids share the resolution-unit table.
                                Case &H128, &HA210
                                    result = ConvertResolutionUnitToString(value)
                                Case &HA001
                                    result = ConvertColorSpaceToString(value)
                                Case &H9207
                                    result = ConvertMeteringModeToString(value)
                                Case &HA217
                                    result = ConvertSensingMethodToString(value)
                                Case &HA401
                                    result = ConvertCustomRenderedToString(value)
                                Case &HA402
                                    result = ConvertExposureModeToString(value)
                                Case &HA403
                                    result = ConvertWhiteBalanceToString(value)
                                Case &HA406
                                    result = ConvertSceneCaptureTypeToString(value)
                                Case &HA408
                                    result = ConvertContrastToString(value)
                                Case &HA409
                                    result = ConvertSaturationToString(value)
                                Case &HA40A
                                    result = ConvertSharpnessToString(value)
                                Case &HA40C
                                    result = ConvertSubjectDistanceRangeToString(value)
                                Case &H9208
                                    result = ConvertLightSourceToString(value)
                                Case &H8822
                                    result = ConvertExposureProgramToString(value)
                                Case &H9209
                                    result = ConvertFlashToString(value)
                                ' Ids without a table fall back to the plain decimal number.
                                Case Else
                                    result = value.ToString
                            End Select
                    End Select

                    ' Reached only when the Select above finished without throwing, so the first
                    ' type that decodes wins and later types are never tried.
                    Exit For
                Catch ex As Exception

                End Try
            Next

            Return result
        End Function

        ''' <summary>
        ''' Each table below maps one code to a label and returns "Reserved" for any code it does
        ''' not list, so an unexpected value never throws.
        ''' </summary>
        Private Function ConvertOrientationToString(ByVal orientation As Short) As String
            Dim result As String = ""

            Select Case orientation
                Case 1
                    result = "Top-Left"
                Case 2
                    result = "Top-Right"
                Case 3
                    result = "Bottom-Right"
                Case 4
                    result = "Bottom-Left"
                Case 5
                    result = "Left-Top"
                Case 6
                    result = "Right-Top"
                Case 7
                    result = "Right-Bottom"
                Case 8
                    result = "Left-Bottom"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertYCbCrPositioningToString(ByVal yCbCrPositioning As Short) As String
            Dim result As String = ""

            Select Case yCbCrPositioning
                Case 1
                    result = "Centered"
                Case 2
                    result = "Co-sited"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Only 2 and 3 are named here; 1 falls through to "Reserved" like any other unlisted code.
        ''' </summary>
        Private Function ConvertResolutionUnitToString(ByVal resolutionUnit As Short) As String
            Dim result As String = ""

            Select Case resolutionUnit
                Case 2
                    result = "Inches"
                Case 3
                    result = "Centimeters"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Only code 1 has a label; every other code, including 0, gives "Reserved".
        ''' </summary>
        Private Function ConvertColorSpaceToString(ByVal colorSpace As Short) As String
            Dim result As String = ""

            Select Case colorSpace
                Case &H1
                    result = "sRGB"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' 255 is listed on its own, apart from the 0 to 6 run; every code in between gives
        ''' "Reserved".
        ''' </summary>
        Private Function ConvertMeteringModeToString(ByVal meteringMode As Short) As String
            Dim result As String = ""

            Select Case meteringMode
                Case 0
                    result = "Unknown"
                Case 1
                    result = "Average"
                Case 2
                    result = "CenterWeightedAverage"
                Case 3
                    result = "Spot"
                Case 4
                    result = "MultiSpot"
                Case 5
                    result = "Pattern"
                Case 6
                    result = "Partial"
                Case 255
                    result = "Other"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Code 6 has no entry, so it comes back as "Reserved" even though 5 and 7 are named.
        ''' </summary>
        Private Function ConvertSensingMethodToString(ByVal sensingMethod As Short) As String
            Dim result As String = ""

            Select Case sensingMethod
                Case 1
                    result = "Not Defined"
                Case 2
                    result = "One-chip Color Area Sensor"
                Case 3
                    result = "Two-chip Color Area Sensor"
                Case 4
                    result = "Three-chip Color Area Sensor"
                Case 5
                    result = "Color Sequential Area Sensor"
                Case 7
                    result = "Trilinear Sensor"
                Case 8
                    result = "Color Sequential Linear Sensor"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertCustomRenderedToString(ByVal customRendered As Short) As String
            Dim result As String = ""

            Select Case customRendered
                Case 0
                    result = "Normal Process"
                Case 1
                    result = "Custom Process"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertExposureModeToString(ByVal exposureMode As Short) As String
            Dim result As String = ""

            Select Case exposureMode
                Case 0
                    result = "Auto Exposure"
                Case 1
                    result = "Manual Exposure"
                Case 2
                    result = "Auto Bracket"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertWhiteBalanceToString(ByVal whiteBalance As Short) As String
            Dim result As String = ""

            Select Case whiteBalance
                Case 0
                    result = "Auto"
                Case 1
                    result = "Manual"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertSceneCaptureTypeToString(ByVal sceneCaptureType As Short) As String
            Dim result As String = ""

            Select Case sceneCaptureType
                Case 0
                    result = "Standard"
                Case 1
                    result = "Landscape"
                Case 2
                    result = "Portrait"
                Case 3
                    result = "Night scene"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertContrastToString(ByVal contrast As Short) As String
            Dim result As String = ""

            Select Case contrast
                Case 0
                    result = "Normal"
                Case 1
                    result = "Soft"
                Case 2
                    result = "Hard"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertSaturationToString(ByVal saturation As Short) As String
            Dim result As String = ""

            Select Case saturation
                Case 0
                    result = "Normal"
                Case 1
                    result = "Low"
                Case 2
                    result = "High"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertSharpnessToString(ByVal sharpness As Short) As String
            Dim result As String = ""

            Select Case sharpness
                Case 0
                    result = "Normal"
                Case 1
                    result = "Soft"
                Case 2
                    result = "Hard"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertSubjectDistanceRangeToString(ByVal subjectDistanceRange As Short) As String
            Dim result As String = ""

            Select Case subjectDistanceRange
                Case 0
                    result = "Unknown"
                Case 1
                    result = "Macro"
                Case 2
                    result = "Close View"
                Case 3
                    result = "Distant View"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Codes 5 to 8, 16 and 25 to 254 are not listed and give "Reserved".
        ''' </summary>
        Private Function ConvertLightSourceToString(ByVal lightSource As Short) As String
            Dim result As String = ""

            Select Case lightSource
                Case &H0
                    result = "Unknown"
                Case &H1
                    result = "Daylight"
                Case &H2
                    result = "Fluorescent"
                Case &H3
                    result = "Tungsten (incandescent light)"
                Case &H4
                    result = "Flash"
                Case &H9
                    result = "Fine Weather"
                Case &HA
                    result = "Cloudy Weather"
                Case &HB
                    result = "Shade"
                Case &HC
                    result = "Daylight Fluorescent (D 5700 – 7100K)"
                Case 13
                    result = "Day White Fluorescent (N 4600 – 5400K)"
                Case 14
                    result = "Cool White Fluorescent (W 3900 – 4500K)"
                Case 15
                    result = "White Fluorescent (WW 3200 – 3700K)"
                Case 17
                    result = "Standard Light A"
                Case 18
                    result = "Standard Light B"
                Case 19
                    result = "Standard Light C"
                Case 20
                    result = "D55"
                Case 21
                    result = "D65"
                Case 22
                    result = "D75"
                Case 23
                    result = "D50"
                Case 24
                    result = "ISO Studio Tungsten"
                Case 255
                    result = "Other Light Source"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        Private Function ConvertExposureProgramToString(ByVal exposureProgram As Short) As String
            Dim result As String = ""

            Select Case exposureProgram
                Case 0
                    result = "Not defined"
                Case 1
                    result = "Manual"
                Case 2
                    result = "Normal"
                Case 3
                    result = "Aperture Priority"
                Case 4
                    result = "Shutter Priority"
                Case 5
                    result = "Creative"
                Case 6
                    result = "Action"
                Case 7
                    result = "Portrait"
                Case 8
                    result = "Landscape"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Only the listed combinations have text. Any other value, for example 3, gives "Reserved"
        ''' rather than being assembled from its individual bits.
        ''' </summary>
        Private Function ConvertFlashToString(ByVal flash As Short) As String
            Dim result As String = ""

            Select Case flash
                Case 0
                    result = "Flash Not Fired"
                Case 1
                    result = "Flash Fired"
                Case 5
                    result = "Flash Strobe Return Light Not Detected"
                Case 7
                    result = "Flash Strobe Return Light Detected"
                Case 9
                    result = "Flash Fired (Compulsory Flash Mode)"
                Case 13
                    result = "Flash Fired (Compulsory Flash Mode, Return Light Not Detected)"
                Case 15
                    result = "Flash Fired (Compulsory Flash Mode, Return Light Detected)"
                Case 16
                    result = "Flash Not Fired (Compulsory Flash Mode)"
                Case 24
                    result = "Flash Not Fired (Auto Mode)"
                Case 25
                    result = "Flash Fired (Auto Mode)"
                Case 29
                    result = "Flash Fired (Auto Mode, Return Light Not Detected)"
                Case 31
                    result = "Flash Fired (Auto Mode, Return Light Detected)"
                Case 32
                    result = "No Flash Function"
                Case 65
                    result = "Flash Fired (Red-eye Reduction Mode)"
                Case 69
                    result = "Flash Fired (Red-eye Reduction Mode, Return Light Not Detected)"
                Case 71
                    result = "Flash Fired (Red-eye Reduction Mode, Return Light Detected)"
                Case 73
                    result = "Flash Fired (Compulsory Flash Mode, Red-eye Reduction Mode)"
                Case 77
                    result = "Flash Fired (Compulsory Flash Mode, Red-eye Reduction Mode, Return Light Not Detected)"
                Case 79
                    result = "Flash Fired (Compulsory Flash Mode, Red-eye Reduction Mode, Return Light Detected)"
                Case 89
                    result = "Flash Fired (Auto Mode, Red-eye Reduction Mode)"
                Case 93
                    result = "Flash Fired (Auto Mode, Return Light Not Detected, Red-eye Reduction Mode)"
                Case 95
                    result = "Flash Fired (Auto Mode, Return Light Detected, Red-eye Reduction Mode)"
                Case Else
                    result = "Reserved"
            End Select

            Return result
        End Function

        ''' <summary>
        ''' Decodes with ASCIIEncoding, which turns bytes above 127 into '?', then strips at most
        ''' one trailing NUL. For example, "AB" followed by two NULs comes back as "AB" plus one
        ''' NUL.
        ''' </summary>
        Public Function ConvertByteArrayToString(ByVal byteArray() As Byte) As String
            Dim asciiEncoding As New System.Text.ASCIIEncoding
            Dim result As String = asciiEncoding.GetString(byteArray)

            If result.EndsWith(ChrW(0), StringComparison.Ordinal) Then
                result = result.Substring(0, result.Length - 1)
            End If

            Return result
        End Function

        ''' <summary>
        ''' Little-endian: byteArray(0) is the low byte and byteArray(3) the high byte. Any length
        ''' other than four throws ExifException, which GetValue catches in order to try the next
        ''' type.
        ''' </summary>
        Public Function ConvertByteArrayToInt32(ByVal byteArray() As Byte) As Int32
            If byteArray.Length <> 4 Then
                Throw New ExifException("ConvertByteArrayToInt32 - Byte Array Not Correct Length")
            End If

            Return (CInt(byteArray(3)) << 24) Or (CInt(byteArray(2)) << 16) Or (CInt(byteArray(1)) << 8) Or byteArray(0)
        End Function

        ''' <summary>
        ''' The same little-endian rule applies to two bytes. For example, {&amp;H01, &amp;H02}
        ''' gives &amp;H0201 = 513, and any length other than two throws.
        ''' </summary>
        Public Function ConvertByteArrayToInt16(ByVal byteArray() As Byte) As Int16
            If byteArray.Length <> 2 Then
                Throw New ExifException("ConvertByteArrayToInt16 - Byte Array Not Correct Length")
            End If

            Return CShort((CShort(byteArray(1)) << 8) Or byteArray(0))
        End Function

        ''' <summary>
        ''' Splits an eight-byte value into two four-byte little-endian halves, numerator first. An
        ''' array shorter than eight bytes makes Array.Copy throw, and bytes past the eighth are
        ''' ignored.
        ''' </summary>
        Public Function ConvertByteArrayToRational(ByVal byteArray() As Byte) As ExifRational
            Dim numeratorByteArray(3) As Byte
            Dim denominatorByteArray(3) As Byte

            Array.Copy(byteArray, 0, numeratorByteArray, 0, 4)
            Array.Copy(byteArray, 4, denominatorByteArray, 0, 4)

            Dim result As New ExifRational(ConvertByteArrayToInt32(numeratorByteArray), ConvertByteArrayToInt32(denominatorByteArray))
            Return result
        End Function

        ''' <summary>
        ''' Leaves the type list empty; the other constructors chain here and then add types in the
        ''' order they are given.
        ''' </summary>
        Public Sub New(ByVal tagId As Integer, ByVal tagName As String, ByVal tagFieldName As String, ByVal exifVersion As ExifTagVersion)
            Me._tagId = tagId
            Me._tagName = tagName
            Me._tagFieldName = tagFieldName
            Me._exifVersion = exifVersion
        End Sub

        Public Sub New(ByVal tagId As Integer, ByVal tagName As String, ByVal tagFieldName As String, ByVal tagType As ExifTagType, ByVal exifVersion As ExifTagVersion)
            Me.New(tagId, tagName, tagFieldName, exifVersion)
            Me._tagTypes.Add(tagType)
        End Sub

        ''' <summary>
        ''' Copies the elements, so later changes to the caller's list do not affect this tag.
        ''' </summary>
        Public Sub New(ByVal tagId As Integer, ByVal tagName As String, ByVal tagFieldName As String, ByVal tagTypes As List(Of ExifTagType), ByVal exifVersion As ExifTagVersion)
            Me.New(tagId, tagName, tagFieldName, exifVersion)

            For Each tagType In tagTypes
                Me._tagTypes.Add(tagType)
            Next
        End Sub

        ''' <summary>
        ''' tagTypeFirst is tried before tagTypeSecond in GetValue.
        ''' </summary>
        Public Sub New(ByVal tagId As Integer, ByVal tagName As String, ByVal tagFieldName As String, ByVal tagTypeFirst As ExifTagType, ByVal tagTypeSecond As ExifTagType, ByVal exifVersion As ExifTagVersion)
            Me.New(tagId, tagName, tagFieldName, exifVersion)

            Me._tagTypes.Add(tagTypeFirst)
            Me._tagTypes.Add(tagTypeSecond)
        End Sub

        ''' <summary>
        ''' Leaves id 0, empty names and no types, so GetValue returns "" until types are added
        ''' through PossibleTagTypes.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' The lookups below scan in insertion order and return the first match, so with duplicate
    ''' names or ids the earlier tag wins. Nothing means no tag matched.
    ''' </summary>
    Friend Class ExifTagCollection
        Inherits Collections.ObjectModel.Collection(Of ExifTag)

        ''' <summary>
        ''' Trims and lower-cases both sides, so " Exposure Time " matches "exposure time". A
        ''' Nothing argument fails on the Trim call.
        ''' </summary>
        Public Function GetExifTagByTagName(ByVal name As String) As ExifTag
            name = name.Trim.ToLower

            For Each tag As ExifTag In Me
                If tag.Name.Trim.ToLower = name Then
                    Return tag
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' Uses the same trimmed, case-insensitive comparison as GetExifTagByTagName, but against
        ''' FieldName.
        ''' </summary>
        Public Function GetExifTagByTagFieldName(ByVal name As String) As ExifTag
            name = name.Trim.ToLower

            For Each tag As ExifTag In Me
                If tag.FieldName.Trim.ToLower = name Then
                    Return tag
                End If
            Next

            Return Nothing
        End Function

        Public Function GetExifTagByTagId(ByVal id As Integer) As ExifTag
            For Each tag As ExifTag In Me
                If tag.Id = id Then
                    Return tag
                End If
            Next

            Return Nothing
        End Function
    End Class

End Namespace
