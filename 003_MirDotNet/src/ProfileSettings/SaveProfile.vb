Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class SaveProfile
    ''' <summary>The selected index of the image file type of the file which should be saved during the next save operation</summary>
    Private _saveProcessedImageFileTypeSelectedIndex As Integer = 4
    ''' <summary>The compression level of the Tiff file, which should be saved during the next save operation, default is "Lzw lossless"</summary>
    Private _saveTiffCompressionLevel As ProcessingControlEnum.TiffCompressionLevelMethod = ProcessingControlEnum.TiffCompressionLevelMethod.Lzw
    ''' <summary>The quality factor of the Jpeg file which should be saved during the next save operation, default is "100%"</summary>
    Private _saveJpegQuality As Integer = 100
    ''' <summary>Whether the metainformation of the image file including the resolution should be retained while it is being saved during the next file saving operation, default is "enabled"</summary>
    Private _saveRetainMetaInformation As Boolean = True
    ''' <summary>The interpolation method which should be used to save an image file with a resolution different from 96 dpi, default is "Bicubic highest quality"</summary>
    Private _saveInterpolationMethod As ProcessingControlEnum.InterpolationMethod = ProcessingControlEnum.InterpolationMethod.BicubicHighQuality
    ''' <summary>Whether a prefix should be added to the image file during the next saving operation</summary>
    Private _saveImageFileRenamingAddPrefix As Boolean
    ''' <summary>Whether a suffix should be added to the image file during the next saving operation</summary>
    Private _saveImageFileRenamingAddSuffix As Boolean
    ''' <summary>The prefix which should be added to the image file during the next saving operation</summary>
    Private _saveImageFileRenamingPrefix As String = ""
    ''' <summary>The suffix which should be added to the image file during the next saving operation</summary>
    Private _saveImageFileRenamingSuffix As String = ""
    ''' <summary>The resolution method which should be applied to the image file during the next saving operation, default is "manually set"</summary>
    Private _saveResolutionMethod As ProcessingControlEnum.ResolutionMethod = ProcessingControlEnum.ResolutionMethod.ManuallySet
    ''' <summary>The resolution which should be applied to the image file in DPI during the next saving operation, default is "96"</summary>
    Private _saveResolution As Integer = 96
    ''' <summary>The folder method of the output folder which should be used to store processed image files, default is "use a specific folder"</summary>
    Private _saveOutputFolderMethod As ProcessingControlEnum.OuputFolderMethod = ProcessingControlEnum.OuputFolderMethod.Folder
    ''' <summary>The path of the folder which should be used to store processed image files, default is "C:\MIR\"</summary>
    Private _saveOutputFolder As String = "C:\MIR\"
    ''' <summary>The path of the sub folder which should be used to store processed image files, default is "."</summary>
    Private _saveOutputSubFolder As String = "."
    ''' <summary>Whether a warning should be shown if an image file should be replaced, default is "yes"</summary>
    Private _saveFileReplaceWarning As Boolean = True
    ''' <summary>Whether the current folder structure should be retained while recreated in the output folder, default is "false"</summary>
    Private _saveRecreateFolderStructure As Boolean

    ''' <summary>Gets or sets the save processed image file type selected index.</summary>
    ''' <value>The save processed image file type selected index.</value>
    Public Property SaveProcessedImageFileTypeSelectedIndex() As Integer
        Get
            Return _saveProcessedImageFileTypeSelectedIndex
        End Get
        Set(ByVal value As Integer)
            _saveProcessedImageFileTypeSelectedIndex = value
        End Set
    End Property

    ''' <summary>Gets or sets the save Tiff compression level.</summary>
    ''' <value>The save Tiff compression level.</value>
    Public Property SaveTiffCompressionLevel() As ProcessingControlEnum.TiffCompressionLevelMethod
        Get
            Return _saveTiffCompressionLevel
        End Get
        Set(ByVal value As ProcessingControlEnum.TiffCompressionLevelMethod)
            _saveTiffCompressionLevel = value
        End Set
    End Property

    ''' <summary>Gets or sets the save JPEG quality.</summary>
    ''' <value>The save JPEG quality.</value>
    Public Property SaveJpegQuality() As Integer
        Get
            Return _saveJpegQuality
        End Get
        Set(ByVal value As Integer)
            _saveJpegQuality = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [save retain meta information].</summary>
    ''' <value><c>true</c> if [save retain meta information]; otherwise, <c>false</c>.</value>
    Public Property SaveRetainMetaInformation() As Boolean
        Get
            Return _saveRetainMetaInformation
        End Get
        Set(ByVal value As Boolean)
            _saveRetainMetaInformation = value
        End Set
    End Property

    ''' <summary>Gets or sets the interpolation method.</summary>
    ''' <value>The interpolation method.</value>
    Public Property SaveInterpolationMethod() As ProcessingControlEnum.InterpolationMethod
        Get
            Return _saveInterpolationMethod
        End Get
        Set(ByVal value As ProcessingControlEnum.InterpolationMethod)
            _saveInterpolationMethod = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [save image file renaming add prefix].</summary>
    ''' <value><c>true</c> if [save image file renaming add prefix]; otherwise, <c>false</c>.</value>
    Public Property SaveImageFileRenamingAddPrefix() As Boolean
        Get
            Return _saveImageFileRenamingAddPrefix
        End Get
        Set(ByVal value As Boolean)
            _saveImageFileRenamingAddPrefix = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [save image file renaming add suffix].</summary>
    ''' <value><c>true</c> if [save image file renaming add suffix]; otherwise, <c>false</c>.</value>
    Public Property SaveImageFileRenamingAddSuffix() As Boolean
        Get
            Return _saveImageFileRenamingAddSuffix
        End Get
        Set(ByVal value As Boolean)
            _saveImageFileRenamingAddSuffix = value
        End Set
    End Property

    ''' <summary>Gets or sets the save image file renaming prefix method.</summary>
    ''' <value>The save image file renaming prefix method.</value>
    Public Property SaveImageFileRenamingPrefix() As String
        Get
            Return _saveImageFileRenamingPrefix
        End Get
        Set(ByVal value As String)
            _saveImageFileRenamingPrefix = value
        End Set
    End Property

    ''' <summary>Gets or sets the save image file renaming suffix method.</summary>
    ''' <value>The save image file renaming suffix method.</value>
    Public Property SaveImageFileRenamingSuffix() As String
        Get
            Return _saveImageFileRenamingSuffix
        End Get
        Set(ByVal value As String)
            _saveImageFileRenamingSuffix = value
        End Set
    End Property

    ''' <summary>Gets or sets the save resolution method.</summary>
    ''' <value>The save resolution method.</value>
    Public Property SaveResolutionMethod() As ProcessingControlEnum.ResolutionMethod
        Get
            Return _saveResolutionMethod
        End Get
        Set(ByVal value As ProcessingControlEnum.ResolutionMethod)
            _saveResolutionMethod = value
        End Set
    End Property

    ''' <summary>Gets or sets the save resolution.</summary>
    ''' <value>The save resolution.</value>
    Public Property SaveResolution() As Integer
        Get
            Return _saveResolution
        End Get
        Set(ByVal value As Integer)
            _saveResolution = value
        End Set
    End Property

    ''' <summary>Gets or sets the save output folder method.</summary>
    ''' <value>The save output folder method.</value>
    Public Property SaveOutputFolderMethod() As ProcessingControlEnum.OuputFolderMethod
        Get
            Return _saveOutputFolderMethod
        End Get
        Set(ByVal value As ProcessingControlEnum.OuputFolderMethod)
            _saveOutputFolderMethod = value
        End Set
    End Property

    ''' <summary>Gets or sets the save output folder.</summary>
    ''' <value>The save output folder.</value>
    Public Property SaveOutputFolder() As String
        Get
            Return _saveOutputFolder
        End Get
        Set(ByVal value As String)
            _saveOutputFolder = value
        End Set
    End Property

    ''' <summary>Gets or sets the save output sub folder.</summary>
    ''' <value>The save output sub folder.</value>
    Public Property SaveOutputSubFolder() As String
        Get
            Return _saveOutputSubFolder
        End Get
        Set(ByVal value As String)
            _saveOutputSubFolder = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [save file replace warning].</summary>
    ''' <value><c>true</c> if [save file replace warning]; otherwise, <c>false</c>.</value>
    Public Property SaveFileReplaceWarning() As Boolean
        Get
            Return _saveFileReplaceWarning
        End Get
        Set(ByVal value As Boolean)
            _saveFileReplaceWarning = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [save recreate folder structure].</summary>
    ''' <value><c>true</c> if [save recreate folder structure]; otherwise, <c>false</c>.</value>
    Public Property SaveRecreateFolderStructure() As Boolean
        Get
            Return _saveRecreateFolderStructure
        End Get
        Set(ByVal value As Boolean)
            _saveRecreateFolderStructure = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As SaveProfile
        Dim copy As New SaveProfile()

        With copy
            .SaveProcessedImageFileTypeSelectedIndex = _saveProcessedImageFileTypeSelectedIndex
            .SaveTiffCompressionLevel = _saveTiffCompressionLevel
            .SaveJpegQuality = _saveJpegQuality
            .SaveRetainMetaInformation = _saveRetainMetaInformation
            .SaveInterpolationMethod = _saveInterpolationMethod
            .SaveImageFileRenamingAddPrefix = _saveImageFileRenamingAddPrefix
            .SaveImageFileRenamingAddSuffix = _saveImageFileRenamingAddSuffix
            .SaveImageFileRenamingPrefix = _saveImageFileRenamingPrefix
            .SaveImageFileRenamingSuffix = _saveImageFileRenamingSuffix
            .SaveResolutionMethod = _saveResolutionMethod
            .SaveResolution = _saveResolution
            .SaveOutputFolderMethod = _saveOutputFolderMethod
            .SaveOutputFolder = _saveOutputFolder
            .SaveOutputSubFolder = _saveOutputSubFolder
            .SaveFileReplaceWarning = _saveFileReplaceWarning
            .SaveRecreateFolderStructure = _saveRecreateFolderStructure
        End With

        Return copy
    End Function
End Class
End Namespace
