' Computes the standard reflected CRC-32 over a byte array or a whole file and returns it as eight
' uppercase hex digits. The byte overload runs every byte through UpdateCrcValueWithByte, which
' uses RightShift to emulate an unsigned shift on signed Integer values.
Imports System.IO
Imports System.Convert

  ''' <summary>
  ''' Provides basic CRC32 generation routines.
  ''' </summary>
Friend NotInheritable Class Crc
    Public Shared Function CreateCrc32(ByVal byteArray() As Byte) As String
        ' From CRC-32 Algorithm as documented in RFC 1952 (GZIP)
        Dim crcValue As Integer
        ' As an Integer, &HFFFFFFFF is -1, the all-ones starting register.
        crcValue = &HFFFFFFFF

        For byteCurrentIndex As Integer = byteArray.GetLowerBound(0) To byteArray.GetUpperBound(0)
            UpdateCrcValueWithByte(crcValue, byteArray(byteCurrentIndex))
        Next byteCurrentIndex

        ' Return the one's complement.

        crcValue = Not (crcValue)

        ' Format as hex string.

        Dim hexResult As String = Hex(crcValue)

        ' Ensure an eight character result.

        hexResult = hexResult.PadLeft(8, "0"c)

        Return hexResult

    End Function

    Public Shared Function CreateCrc32(ByVal fileName As String) As String
        ' Calculates the CRC32 value of the specified file.

        If File.Exists(fileName) = False Then
            ' A missing or unopenable file yields the same eight-zero string rather than an
            ' exception.
            Return "00000000"
        End If

        Dim fileStream As FileStream
        Try
            fileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Catch
            Return "00000000"
        End Try

        Dim byteArray(ToInt32(fileStream.Length) - 1) As Byte
        fileStream.Read(byteArray, 0, ToInt32(fileStream.Length))
        fileStream.Close()
        fileStream = Nothing
        Return CreateCrc32(byteArray)

    End Function

    Private Shared Function RightShift(ByVal valueToShift As Integer) As Integer
        ' Clearing the low bit makes the integer division by 2 exact for negative values, and the
        ' mask clears the sign bit, so &HFFFFFFFD becomes &H7FFFFFFE, as a logical shift would
        ' give.
        Dim temp As Integer = valueToShift And &HFFFFFFFE
        temp = temp \ 2
        temp = temp And 2147483647
        Return (temp)
    End Function

    Private Shared Sub UpdateCrcValueWithByte(ByRef crcValue As Integer, ByVal byteCurrent As Byte)

        crcValue = crcValue Xor byteCurrent
        For valueShiftIterator As Byte = 0 To 7
            Dim temp As Integer = crcValue And 1
            If temp = 0 Then
                crcValue = RightShift(crcValue)
            Else
                crcValue = RightShift(crcValue) Xor &HEDB88320
            End If
        Next
    End Sub

End Class
