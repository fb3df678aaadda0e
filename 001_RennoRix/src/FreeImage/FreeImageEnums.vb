Namespace FreeImage

    ''' <summary>
    ''' FreeImage's FREE_IMAGE_FORMAT numbers (FreeImage.h) for the formats the library hands to it.
    ''' </summary>
    Public Enum FreeImageFileFormat
        Unknown = -1
        Bmp = 0
        Ico = 1
        Pbm = 7
        PbmRaw = 8
        Pgm = 11
        PgmRaw = 12
        Ppm = 14
        PpmRaw = 15
        Targa = 17
        Tiff = 18
        Wbmp = 19
        Xpm = 23
        Gif = 25
        Hdr = 26
    End Enum

    ''' <summary>
    ''' FreeImage save flags. JPEG_QUALITYBAD has the same value as TIFF_NONE, so SaveTiff uses it
    ''' for an uncompressed TIFF.
    ''' </summary>
    Public Enum FreeImageEncoderFlag
        JpegQualityBad = &H800
        TiffLzw = &H4000
    End Enum

    Public Enum FreeImageBitPerPixel
        BitPerPixel1 = 1
        BitPerPixel4 = 4
        BitPerPixel8 = 8
        BitPerPixel24 = 24
        BitPerPixel32 = 32
    End Enum

End Namespace
