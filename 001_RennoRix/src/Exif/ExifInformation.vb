' Reads Exif metadata from an image's property items by matching them against a fixed table of
' known tags. GetKnownExifTags builds that table as a fresh ExifTagCollection. TagExists checks a
' tag's Id against a separate Id list, and GetValueTag then finds the first property item with
' that Id and hands its raw bytes to the tag for formatting. DebugAllTags ties these together,
' walking the table and writing one tab-separated line per tag that is present. Callers must pass
' an Id list and a property-item array that describe the same image, because presence is decided
' from the first and values come from the second. No state is kept between calls.
Namespace Exif
''' <summary>
''' Every member is Shared, so callers use the class name directly and no instance ever holds data.
''' </summary>
Friend NotInheritable Class ExifInformation

    ''' <summary>
    ''' Only tests for presence. Array.IndexOf scans the Id list in order and returns -1 when the Id
    ''' is absent, so any index of zero or more means found. An empty list gives False. A list that
    ''' is Nothing makes Array.IndexOf throw ArgumentNullException instead of returning False.
    ''' </summary>
    Public Shared Function TagExists(tag As ExifTag, thePropertyItemIdList() As Integer) As Boolean

        If Array.IndexOf(thePropertyItemIdList, tag.Id) >= 0 Then Return True
        Return False

    End Function

    ''' <summary>
    ''' Returns the tag's formatted value, or an empty string when the tag is missing. The optional
    ''' date format goes to the tag unchanged and is never read here. Presence comes from the Id
    ''' list but the value comes from the items array, so an Id that is listed but has no matching
    ''' item also yields an empty string instead of an error.
    ''' </summary>
    Public Shared Function GetValueTag(tag As ExifTag, thePropertyItemIdList() As Integer, thePropertyItems() As Drawing.Imaging.PropertyItem, Optional dateFormattingString As String = "") As String

        ' Returning early skips the item scan for absent tags. DebugAllTags already filters with
        ' TagExists, so when called from there this test always passes.
        If Not TagExists(tag, thePropertyItemIdList) Then Return ""
        ' Stays empty if the loop below finds no item with the tag's Id.
        Dim s As String = ""

        ' Linear scan over all items; DebugAllTags repeats it once for each known tag present, so
        ' a dump costs roughly tags times items comparisons.
        For i = 0 To thePropertyItems.Length - 1

            ' Matching uses the numeric Id alone, with no directory information. A GPS entry such
            ' as Id 2 therefore matches any item whose Id is 2. If several items share an Id, only
            ' the first is used because of Exit For.
            If thePropertyItems(i).Id = tag.Id Then
                ' The item's raw byte array goes to the tag, and the tag decides how to turn it
                ' into text; the date format is forwarded as given.
                s = tag.GetValue(thePropertyItems(i).Value, dateFormattingString)
                Exit For
            End If
        Next

        Return s

    End Function

    ''' <summary>
    ''' Builds a readable dump of every known tag present in the image, in the order the collection
    ''' from GetKnownExifTags enumerates. For example, if only Make and Model are present, the
    ''' result is two lines: "Make:", a tab, the value and CR LF, then the same for Model. With no
    ''' known tags present, the result is an empty string.
    ''' </summary>
    Public Shared Function DebugAllTags(thePropertyItemIdList() As Integer, thePropertyItems() As Drawing.Imaging.PropertyItem) As String
        Dim strOutput As String = ""
        ' Rebuilt on every call, so dumping many images allocates the whole table each time.
        Dim exifTags As ExifTagCollection = GetKnownExifTags()

        For Each tag In exifTags
            ' Iteration runs over the known table, not over the image's items, so Ids that are not
            ' in the table never appear in the output.
            If Not TagExists(tag, thePropertyItemIdList) Then Continue For

            ' The line is labelled with FieldName, not the longer description text.
            Dim line As String = tag.FieldName & ":" & ControlChars.Tab

            ' No date format is supplied, so every tag's formatter gets the default empty string.
            ' ControlChars.NewLine is carriage return plus line feed, so each line ends in CR LF.
            line &= GetValueTag(tag, thePropertyItemIdList, thePropertyItems) & ControlChars.NewLine

            ' Strings are immutable, so each append copies the whole accumulated text into a new
            ' string.
            strOutput &= line

        Next

        Return strOutput

    End Function
   
    Private Sub New()
        'no instantiation
    End Sub

    ''' <summary>
    ''' Get a list of known exif tags.
    ''' </summary>
    ''' <returns>An ExifTagCollection.</returns>
    Public Shared Function GetKnownExifTags() As ExifTagCollection
        ' Each call creates a new collection with new ExifTag objects, so changing the returned
        ' collection does not affect later calls.
        Dim list As ExifTagCollection = New ExifTagCollection()

        ' Width passes two types, Short and Long, where most entries pass one. The same two-type
        ' pattern recurs for height, strip layout and the valid pixel dimensions. The last
        ' argument is the Exif version value stored on the tag.
        list.Add(New ExifTag(&H100, "Image width", "ImageWidth", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H101, "Image height", "ImageLength", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H102, "Number of bits per component", "BitsPerSample", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H103, "Compression scheme", "Compression", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H106, "Pixel composition", "PhotometricInterpretation", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H112, "Orientation of image", "Orientation", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H115, "Number of components", "SamplesPerPixel", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H11C, "Image data arrangement", "PlanarConfiguration", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H212, "Subsampling ratio of Y to C", "YCbCrSubSampling", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H213, "Y and C positioning", "YCbCrPositioning", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H11A, "Image resolution in width direction", "XResolution", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H11B, "Image resolution in height direction", "YResolution", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H128, "Unit of X and Y resolution", "ResolutionUnit", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        ' StripOffsets, RowsPerStrip and StripByteCounts also carry both Short and Long types.
        list.Add(New ExifTag(&H111, "Image data location", "StripOffsets", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H116, "Number of rows per strip", "RowsPerStrip", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H117, "Bytes per compressed strip", "StripByteCounts", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H201, "Offset to JPEG SOI", "JPEGInterchangeFormat", ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H202, "Bytes of JPEG data", "JPEGInterchangeFormatLength", ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H12D, "Transfer function", "TransferFunction", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H13E, "White point chromaticity", "WhitePoint", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H13F, "Chromaticities of primaries", "PrimaryChromaticities", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H211, "Color space transformation matrix coefficients", "YCbCrCoefficients", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H214, "Pair of black and white reference values", "ReferenceBlackWhite", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        ' The date-and-time entries here and at DateTimeOriginal and DateTimeDigitized are
        ' Ascii-typed. GetValueTag forwards its optional format string to these tags as it does to
        ' every other tag.
        list.Add(New ExifTag(&H132, "File change date and time", "DateTime", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H10E, "Image title", "ImageDescription", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H10F, "Image input equipment manufacturer", "Make", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H110, "Image input equipment model", "Model", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H131, "Software used", "Software", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H13B, "Person who created the image", "Artist", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8298, "Copyright holder", "Copyright", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        ' Undefined-typed entries such as this one give GetValue raw bytes with no declared
        ' element type to guide conversion.
        list.Add(New ExifTag(&H9000, "Exif version", "ExifVersion", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA000, "Supported FlashPix version", "FlashPixVersion", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA001, "Color space information", "ColorSpace", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9101, "Meaning of each component", "ComponentsConfiguration", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9102, "Image compression mode", "CompressedBitsPerPixel", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA002, "Valid image width", "PixelXDimension", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA003, "Valid image height", "PixelYDimension", ExifTag.ExifTagType.Short, ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9286, "User comments", "UserComment", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA004, "Related audio file", "RelatedSoundFile", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9003, "Date and time of original data generation", "DateTimeOriginal", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9004, "Date and time of digital data generation", "DateTimeDigitized", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9290, "DateTime subseconds", "SubSecTime", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9291, "DateTimeOriginal subseconds", "SubSecTimeOriginal", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9292, "DateTimeDigitized subseconds", "SubSecTimeDigitized", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        ' Unlike its neighbours, this FieldName contains spaces, so its DebugAllTags label reads
        ' "Interoperability IFD Pointer:".
        list.Add(New ExifTag(&HA005, "Pointer of Interoperability IFD", "Interoperability IFD Pointer", ExifTag.ExifTagType.Long, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H829A, "Exposure time", "ExposureTime", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H829D, "F number", "FNumber", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8822, "Exposure program", "ExposureProgram", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8824, "Spectral sensitivity", "SpectralSensitivity", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8827, "ISO speed rating", "ISOSpeedRatings", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8828, "Optoelectric conversion factor", "OECF", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        ' ShutterSpeedValue, BrightnessValue and ExposureBiasValue are the only SRational entries
        ' in the table; every other rational entry uses Rational.
        list.Add(New ExifTag(&H9201, "Shutter speed", "ShutterSpeedValue", ExifTag.ExifTagType.SRational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9202, "Aperture", "ApertureValue", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9203, "Brightness", "BrightnessValue", ExifTag.ExifTagType.SRational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9204, "Exposure bias", "ExposureBiasValue", ExifTag.ExifTagType.SRational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9205, "Maximum lens aperture", "MaxApertureValue", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9206, "Subject distance", "SubjectDistance", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9207, "Metering mode", "MeteringMode", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9208, "Light source", "LightSource", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9209, "Flash", "Flash", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H920A, "Lens focal length", "FocalLength", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA20B, "Flash energy", "FlashEnergy", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA20C, "Spatial frequency response", "SpatialFrequencyResponse", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA20E, "Focal plane X resolution", "FocalPlaneXResolution", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA20F, "Focal plane Y resolution", "FocalPlaneYResolution", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA210, "Focal plane resolution unit", "FocalPlaneResolutionUnit", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA214, "Subject location", "SubjectLocation", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA215, "Exposure index", "ExposureIndex", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA217, "Sensing method", "SensingMethod", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA300, "File source", "FileSource", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA301, "Scene type", "SceneType", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA302, "CFA pattern", "CFAPattern", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointOne))
        ' The GPS entries start here with small Ids counting up from 0. No other entry in this
        ' table uses these Ids, but because lookups compare the Id alone, each one matches any
        ' property item carrying that number.
        list.Add(New ExifTag(&H0, "GPS tag version", "GPSVersionID", ExifTag.ExifTagType.Byte, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H1, "North or South Latitude", "GPSLatitudeRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H2, "Latitude", "GPSLatitude", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H3, "East or West Longitude", "GPSLongitudeRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H4, "Longitude", "GPSLongitude", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        ' GPSVersionID and GPSAltitudeRef are the only Byte-typed entries in the table.
        list.Add(New ExifTag(&H5, "Altitude reference", "GPSAltitudeRef", ExifTag.ExifTagType.Byte, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H6, "Altitude", "GPSAltitude", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H7, "GPS time (atomic clock)", "GPSTimeStamp", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H8, "GPS satellites used for measurement", "GPSSatellites", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H9, "GPS receiver status", "GPSStatus", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HA, "GPS measurement mode", "GPSMeasureMode", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HB, "Measurement precision", "GPSDOP", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HC, "Speed unit", "GPSSpeedRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HD, "Speed of GPS receiver", "GPSSpeed", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HE, "Reference for direction of movement", "GPSTrackRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&HF, "Direction of movement", "GPSTrack", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H10, "Reference for direction of image", "GPSImgDirectionRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H11, "Direction of image", "GPSImgDirection", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H12, "Geodetic survey data used", "GPSMapDatum", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H13, "Reference for latitude of destination", "GPSDestLatitudeRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H14, "Latitude of destination", "GPSDestLatitude", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H15, "Reference for longitude of destination", "GPSDestLongitudeRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H16, "Longitude of destination", "GPSDestLongitude", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H17, "Reference for bearing of destination", "GPSDestBearingRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H18, "Bearing of destination", "GPSDestBearing", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H19, "Reference for distance to destination", "GPSDestDistanceRef", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointOne))
        list.Add(New ExifTag(&H1A, "Distance to destination", "GPSDestDistance", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointOne))
        ' Entries from here to the end are marked TwoPointTwo. No method in this class reads the
        ' version value, so it does not affect lookups or the dump.
        list.Add(New ExifTag(&HA420, "Unique image ID", "ImageUniqueID", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&H9214, "Subject area", "SubjectArea", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA401, "Custom image processing", "CustomRendered", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA402, "Exposure mode", "ExposureMode", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA403, "White balance", "WhiteBalance", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA404, "Digital zoom ratio", "DigitalZoomRatio", ExifTag.ExifTagType.Rational, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA405, "Focal length in 35 mm film", "FocalLengthIn35mmFilm", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA406, "Scene capture type", "SceneCaptureType", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA407, "Gain control", "GainControl", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA408, "Contrast", "Contrast", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA409, "Saturation", "Saturation", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA40A, "Sharpness", "Sharpness", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA40B, "Device settings description", "DeviceSettingDescription", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&HA40C, "Subject distance range", "SubjectDistanceRange", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))
        ' The later GPS entries continue the small-Id sequence after GPSDestDistance, running from
        ' &H1B to &H1E.
        list.Add(New ExifTag(&H1B, "Name of GPS processing method", "GPSProcessingMethod", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&H1C, "Name of GPS area", "GPSAreaInformation", ExifTag.ExifTagType.Undefined, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&H1D, "GPS date", "GPSDateStamp", ExifTag.ExifTagType.Ascii, ExifTag.ExifTagVersion.TwoPointTwo))
        list.Add(New ExifTag(&H1E, "GPS differential correction", "GPSDifferential", ExifTag.ExifTagType.Short, ExifTag.ExifTagVersion.TwoPointTwo))

        ' DebugAllTags walks this collection with For Each, so its line order is whatever order
        ' the collection enumerates.
        Return list
    End Function

End Class
End Namespace
