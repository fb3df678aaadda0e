Namespace Exif
    ''' <summary>
    ''' An EXIF rational value: numerator over denominator.
    ''' </summary>
    Friend Class ExifRational
        Private _numerator As Integer
        Private _denominator As Integer

        Public Sub New(ByVal numerator As Integer, ByVal denominator As Integer)
            _numerator = numerator
            _denominator = denominator
        End Sub

        ''' <summary>
        ''' The fraction as written, e.g. "1/250".
        ''' </summary>
        Public Function GetString() As String
            Return _numerator.ToString() & "/" & _denominator.ToString()
        End Function

        ''' <summary>
        ''' The value as a Double; a zero denominator gives infinity or NaN.
        ''' </summary>
        Public Function GetDouble() As Double
            Return _numerator / _denominator
        End Function
    End Class
End Namespace
