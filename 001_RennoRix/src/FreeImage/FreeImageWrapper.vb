Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace FreeImage

    ''' <summary>
    ''' Loads and saves images through the native FreeImage library ("FreeImage", mapped for Mono to
    ''' libfreeimage.so.3 by RennoRix.dll.config). Pixels cross as 32-bit BGRA rows, top row first,
    ''' which is the layout of a Format32bppArgb bitmap.
    ''' </summary>
    Public NotInheritable Class FreeImageWrapper

        Private Const FIT_BITMAP As Integer = 1
        Private Const PNM_SAVE_ASCII As Integer = 1
        Private Const FIQ_WUQUANT As Integer = 0
        Private Const FITMO_DRAGO03 As Integer = 0
        Private Const RedMask As UInteger = &HFF0000UI
        Private Const GreenMask As UInteger = &HFF00UI
        Private Const BlueMask As UInteger = &HFFUI

        Private Sub New()
        End Sub

        ''' <summary>
        ''' True when the native library can be loaded, so that the program can turn on
        ''' Configuration.UsingFreeImageLibrary.
        ''' </summary>
        Public Shared Function IsAvailable() As Boolean
            Try
                FreeImage_GetVersion()
                Return True
            Catch ex As DllNotFoundException
                Return False
            Catch ex As EntryPointNotFoundException
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Detects the format from the file's content, or else from its extension. Images that are
        ''' not plain bitmaps (HDR's float pixels) are tone-mapped first.
        ''' </summary>
        Public Shared Function LoadImage(ByVal fileName As String) As Image
            Dim fif As FreeImageFileFormat = FreeImage_GetFileType(fileName, 0)
            If fif = FreeImageFileFormat.Unknown Then fif = FreeImage_GetFIFFromFilename(fileName)
            Dim dib As IntPtr = FreeImage_Load(fif, fileName, 0)
            If dib = IntPtr.Zero Then Throw New FreeImageException("LoadImage: FreeImage could not load " & fileName)
            Try
                If FreeImage_GetImageType(dib) <> FIT_BITMAP Then dib = Swap(dib, FreeImage_ToneMapping(dib, FITMO_DRAGO03, 0, 0))
                dib = Swap(dib, FreeImage_ConvertTo32Bits(dib))
                Dim theBitmap As New Bitmap(CInt(FreeImage_GetWidth(dib)), CInt(FreeImage_GetHeight(dib)), PixelFormat.Format32bppArgb)
                Dim data As BitmapData = theBitmap.LockBits(New Rectangle(0, 0, theBitmap.Width, theBitmap.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                FreeImage_ConvertToRawBits(data.Scan0, dib, data.Stride, 32, RedMask, GreenMask, BlueMask, True)
                theBitmap.UnlockBits(data)
                Return theBitmap
            Finally
                FreeImage_Unload(dib)
            End Try
        End Function

        ''' <summary>
        ''' Converts to the depth the format takes: 1 bit for PBM and WBMP, 8-bit grey for PGM, 24
        ''' bits for PPM and XPM, 256 colours for GIF, float RGB for HDR, 32 bits otherwise. The
        ''' plain PBM, PGM and PPM formats are written as ASCII, the Raw ones as binary.
        ''' </summary>
        Public Shared Sub SaveImage(ByVal theImage As Image, ByVal fileName As String, ByVal format As FreeImageFileFormat)
            If format = FreeImageFileFormat.Pbm Then
                SavePbmAscii(DirectCast(theImage, Bitmap), fileName)
                Return
            End If
            Dim dib As IntPtr = CreateDib(theImage)
            Try
                Select Case format
                    Case FreeImageFileFormat.PbmRaw, FreeImageFileFormat.Wbmp
                        dib = Swap(dib, FreeImage_ConvertToGreyscale(dib))
                        dib = Swap(dib, FreeImage_Threshold(dib, 128))
                        ' FreeImage writes the palette indices as they are (black is 0), but in PBM 1 is black.
                        If format = FreeImageFileFormat.PbmRaw Then FreeImage_Invert(dib)
                    Case FreeImageFileFormat.Pgm, FreeImageFileFormat.PgmRaw
                        dib = Swap(dib, FreeImage_ConvertToGreyscale(dib))
                    Case FreeImageFileFormat.Ppm, FreeImageFileFormat.PpmRaw, FreeImageFileFormat.Xpm
                        dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                    Case FreeImageFileFormat.Gif
                        dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                        dib = Swap(dib, FreeImage_ColorQuantize(dib, FIQ_WUQUANT))
                    Case FreeImageFileFormat.Hdr
                        dib = Swap(dib, FreeImage_ConvertToRGBF(dib))
                End Select
                Dim flags As Integer = 0
                Select Case format
                    Case FreeImageFileFormat.Pgm, FreeImageFileFormat.Ppm : flags = PNM_SAVE_ASCII
                End Select
                Save(format, dib, fileName, flags)
            Finally
                FreeImage_Unload(dib)
            End Try
        End Sub

        ''' <summary>
        ''' Writes a TIFF at the given depth (8 bits as 256 colours, 4 bits as grey, 1 bit as black and
        ''' white) with the given compression flag.
        ''' </summary>
        Public Shared Sub SaveImageTiff(ByVal theImage As Image, ByVal fileName As String, ByVal flag As FreeImageEncoderFlag, ByVal bitsPerPixel As FreeImageBitPerPixel)
            Dim dib As IntPtr = CreateDib(theImage)
            Try
                Select Case bitsPerPixel
                    Case FreeImageBitPerPixel.BitPerPixel1
                        dib = Swap(dib, FreeImage_ConvertToGreyscale(dib))
                        dib = Swap(dib, FreeImage_Threshold(dib, 128))
                    Case FreeImageBitPerPixel.BitPerPixel4
                        dib = Swap(dib, FreeImage_ConvertTo4Bits(dib))
                    Case FreeImageBitPerPixel.BitPerPixel8
                        dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                        dib = Swap(dib, FreeImage_ColorQuantize(dib, FIQ_WUQUANT))
                    Case FreeImageBitPerPixel.BitPerPixel24
                        dib = Swap(dib, FreeImage_ConvertTo24Bits(dib))
                End Select
                Save(FreeImageFileFormat.Tiff, dib, fileName, flag)
            Finally
                FreeImage_Unload(dib)
            End Try
        End Sub

        ''' <summary>
        ''' FreeImage 3.18 pads ASCII PBM rows to whole bytes, which readers take as pixels, so this
        ''' one is written here: 1 for a pixel darker than mid-grey, one line per row.
        ''' </summary>
        Private Shared Sub SavePbmAscii(ByVal theBitmap As Bitmap, ByVal fileName As String)
            Dim text As New System.Text.StringBuilder("P1" & vbLf & theBitmap.Width & " " & theBitmap.Height & vbLf)
            For y As Integer = 0 To theBitmap.Height - 1
                For x As Integer = 0 To theBitmap.Width - 1
                    Dim c As Color = theBitmap.GetPixel(x, y)
                    text.Append(If(0.2126 * c.R + 0.7152 * c.G + 0.0722 * c.B < 128, "1 ", "0 "))
                Next
                text.Append(vbLf)
            Next
            System.IO.File.WriteAllText(fileName, text.ToString())
        End Sub

        Private Shared Function CreateDib(ByVal theImage As Image) As IntPtr
            Dim theBitmap As Bitmap = DirectCast(theImage, Bitmap)
            Dim data As BitmapData = theBitmap.LockBits(New Rectangle(0, 0, theBitmap.Width, theBitmap.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim dib As IntPtr = FreeImage_ConvertFromRawBits(data.Scan0, data.Width, data.Height, data.Stride, 32, RedMask, GreenMask, BlueMask, True)
            theBitmap.UnlockBits(data)
            If dib = IntPtr.Zero Then Throw New FreeImageException("FreeImage could not take the image's pixels")
            Return dib
        End Function

        ''' <summary>
        ''' Frees the old bitmap and returns the converted one, which must exist. When it does not,
        ''' the old one is left for the caller's Finally to free.
        ''' </summary>
        Private Shared Function Swap(ByVal oldDib As IntPtr, ByVal newDib As IntPtr) As IntPtr
            If newDib = IntPtr.Zero Then Throw New FreeImageException("FreeImage could not convert the image")
            FreeImage_Unload(oldDib)
            Return newDib
        End Function

        Private Shared Sub Save(ByVal format As FreeImageFileFormat, ByVal dib As IntPtr, ByVal fileName As String, ByVal flags As Integer)
            If FreeImage_Save(format, dib, fileName, flags) = False Then
                Throw New FreeImageException("FreeImage could not save " & fileName)
            End If
        End Sub

#Region "Native"
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetVersion() As IntPtr
        End Function

        <DllImport("FreeImage")> Private Shared Function FreeImage_GetFileType(ByVal fileName As String, ByVal size As Integer) As FreeImageFileFormat
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetFIFFromFilename(ByVal fileName As String) As FreeImageFileFormat
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Load(ByVal format As FreeImageFileFormat, ByVal fileName As String, ByVal flags As Integer) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Save(ByVal format As FreeImageFileFormat, ByVal dib As IntPtr, ByVal fileName As String, ByVal flags As Integer) As Boolean
        End Function
        <DllImport("FreeImage")> Private Shared Sub FreeImage_Unload(ByVal dib As IntPtr)
        End Sub
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetImageType(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetWidth(ByVal dib As IntPtr) As UInteger
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_GetHeight(ByVal dib As IntPtr) As UInteger
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo4Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertToGreyscale(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo24Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertTo32Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertToRGBF(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Threshold(ByVal dib As IntPtr, ByVal threshold As Byte) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_Invert(ByVal dib As IntPtr) As Boolean
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ColorQuantize(ByVal dib As IntPtr, ByVal quantize As Integer) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ToneMapping(ByVal dib As IntPtr, ByVal tmo As Integer, ByVal first As Double, ByVal second As Double) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Function FreeImage_ConvertFromRawBits(ByVal bits As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal pitch As Integer, ByVal bpp As UInteger,
                                                                                  ByVal redMask As UInteger, ByVal greenMask As UInteger, ByVal blueMask As UInteger, ByVal topDown As Boolean) As IntPtr
        End Function
        <DllImport("FreeImage")> Private Shared Sub FreeImage_ConvertToRawBits(ByVal bits As IntPtr, ByVal dib As IntPtr, ByVal pitch As Integer, ByVal bpp As UInteger,
                                                                           ByVal redMask As UInteger, ByVal greenMask As UInteger, ByVal blueMask As UInteger, ByVal topDown As Boolean)
        End Sub
#End Region

    End Class

End Namespace
