''' <summary>
''' The image formats the library knows, and the catalogue of them.
''' </summary>
Public NotInheritable Class SupportedImageFormat

    ''' <summary>
    ''' NotSupported is the first member, so it has the value 0 and is what an unset field of this
    ''' enum holds. The members are listed alphabetically, which is unrelated to the catalogue order
    ''' below.
    ''' </summary>
    Public Enum SupportedImageFileFormat
        NotSupported
        Bmp
        Emf
        Exif
        Gif
        Hdr
        Ico
        Jpeg
        Pbm
        PbmRaw
        Pgm
        PgmRaw
        Png
        Ppm
        PpmRaw
        Targa
        Tiff
        Wbmp
        Wmf
        Xpm
    End Enum

    ''' <summary>
    ''' Formats .NET loads and saves come first, then those it only loads, then the FreeImage ones.
    ''' Profiles store a position in the list of saveable extensions, so this order must not change:
    ''' the default position 4 is JPEG (*.jpg), whether FreeImage is on or off.
    ''' </summary>
    Public Shared Function GetImageFormats() As ImageFormatCollection
        ' A new collection is built on each call, so each caller gets its own list of entries.
        Dim formats As New ImageFormatCollection
        ' Flattening the extensions of the six load-and-save entries gives .bmp, .dib, .gif, .ico,
        ' .jpg. That puts JPEG at zero-based position 4, the profile default.
        formats.Add(New ImageFormat(SupportedImageFileFormat.Bmp, "Windows Bitmap", New String() {".bmp", ".dib"}, True, True, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Gif, "Graphics Interchange Format", New String() {".gif"}, True, True, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Ico, "Windows Icon", New String() {".ico"}, True, True, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Jpeg, "JPEG", New String() {".jpg", ".jpeg", ".jpe", ".jfif"}, True, True, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Png, "Portable Network Graphics", New String() {".png"}, True, True, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Tiff, "Tagged Image File Format", New String() {".tif", ".tiff"}, True, True, False, False))
        ' These three entries pass False as the second flag, unlike the six above. Inserting any
        ' entry before them would shift every stored position.
        formats.Add(New ImageFormat(SupportedImageFileFormat.Emf, "Enhanced Metafile", New String() {".emf"}, True, False, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Wmf, "Windows Metafile", New String() {".wmf"}, True, False, False, False))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Exif, "Exchangeable Image File", New String() {".exif"}, True, False, False, False))
        ' The remaining entries pass False for the first two flags and True for the last two.
        ' Because they come after every .NET entry, the positions of the .NET formats stay the
        ' same whether they are present or not.
        formats.Add(New ImageFormat(SupportedImageFileFormat.Hdr, "High Dynamic Range", New String() {".hdr"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Pbm, "Portable Bitmap (ASCII)", New String() {".pbm"}, False, False, True, True))
        ' The ASCII and raw entries share one extension, so only the enum value tells them apart.
        formats.Add(New ImageFormat(SupportedImageFileFormat.PbmRaw, "Portable Bitmap (Raw)", New String() {".pbm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Pgm, "Portable Greymap (ASCII)", New String() {".pgm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.PgmRaw, "Portable Greymap (Raw)", New String() {".pgm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Ppm, "Portable Pixelmap (ASCII)", New String() {".ppm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.PpmRaw, "Portable Pixelmap (Raw)", New String() {".ppm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Targa, "Truevision Targa", New String() {".tga", ".targa"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Wbmp, "Wireless Bitmap", New String() {".wbmp", ".wbm"}, False, False, True, True))
        formats.Add(New ImageFormat(SupportedImageFileFormat.Xpm, "X11 Pixmap", New String() {".xpm"}, False, False, True, True))
        ' The result has 19 entries: one for each enum member except NotSupported.
        Return formats
    End Function

End Class
