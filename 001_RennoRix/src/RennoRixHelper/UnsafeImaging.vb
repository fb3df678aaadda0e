Imports System.Drawing
Imports System.Drawing.Imaging

Namespace RennoRixHelper

    ''' <summary>
    ''' Reads a bitmap's pixels in one block (LockBits) rather than pixel by pixel.
    ''' </summary>
    Friend Class UnsafeImaging
        Private _bitmap As Bitmap

        Public Sub New(ByVal theBitmap As Bitmap)
            _bitmap = theBitmap
        End Sub

        ''' <summary>
        ''' The smallest rectangle round every pixel that is not pure white; Rectangle.Empty when
        ''' every pixel is white. AddText draws black text on a white canvas and measures it here.
        ''' </summary>
        Public Function GetTextBoundingRectangle() As Rectangle
            Dim data As BitmapData = _bitmap.LockBits(New Rectangle(0, 0, _bitmap.Width, _bitmap.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim pixels(data.Stride * data.Height - 1) As Byte
            System.Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
            _bitmap.UnlockBits(data)
            Dim left As Integer = Integer.MaxValue, top As Integer = Integer.MaxValue, right As Integer = -1, bottom As Integer = -1
            For y As Integer = 0 To data.Height - 1
                For x As Integer = 0 To data.Width - 1
                    Dim i As Integer = y * data.Stride + x * 4
                    ' Bytes are blue, green, red, alpha.
                    If pixels(i) < 255 Or pixels(i + 1) < 255 Or pixels(i + 2) < 255 Then
                        If x < left Then left = x
                        If x > right Then right = x
                        If y < top Then top = y
                        bottom = y
                    End If
                Next
            Next
            If right < 0 Then Return Rectangle.Empty
            Return New Rectangle(left, top, right - left + 1, bottom - top + 1)
        End Function
    End Class

End Namespace
