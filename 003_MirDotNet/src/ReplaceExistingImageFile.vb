Friend Class ReplaceExistingImageFile
    ''' <summary>The image file, for which a warning should be displayed, if a file with same file name already exists in the same target folder</summary>
    Private _ImageFileIndex As Integer = -1
    ''' <summary>The path of the target folder, in which the file with same file to be checked</summary>
    Private _ImageFileOutputPath As String = ""
    ''' <summary>True, if the file with same file should be replaced, false if the one to be saved should be renamed</summary>
    Private _ReplaceFile As Boolean = True

    ''' <summary>Gets or sets the index of the image file.</summary>
    ''' <value>The index of the image file.</value>
    Public Property ImageFileIndex() As Integer
        Get
            Return _ImageFileIndex
        End Get
        Set(ByVal value As Integer)
            _ImageFileIndex = value
        End Set
    End Property

    ''' <summary>Gets or sets the image file output path.</summary>
    ''' <value>The image file output path.</value>
    Public Property ImageFileOutputPath() As String
        Get
            Return _ImageFileOutputPath
        End Get
        Set(ByVal value As String)
            _ImageFileOutputPath = value
        End Set
    End Property

    ''' <summary>Gets or sets a value indicating whether [replace file].</summary>
    ''' <value><c>true</c> if [replace file]; otherwise, <c>false</c>.</value>
    Public Property ReplaceFile() As Boolean
        Get
            Return _ReplaceFile
        End Get
        Set(ByVal value As Boolean)
            _ReplaceFile = value
        End Set
    End Property

    '''<summary>Create an instance of the structure.</summary>
    '''<param name="theImageFileIndex">The image index.</param>
    ''' <param name="theImageFileOutputPath">The image file output path.</param>
    ''' <param name="shouldReplace">if set to <c>true</c> [should replace].</param>
    ''' <remarks>The loose coupling of parameters from properties and hence objects is good programmer style, hence the below.</remarks>
    Public Sub New(ByVal theImageFileIndex As Integer, ByVal theImageFileOutputPath As String, ByVal shouldReplace As Boolean)
        ImageFileIndex = theImageFileIndex
        ImageFileOutputPath = theImageFileOutputPath
        ReplaceFile = shouldReplace
    End Sub
End Class
