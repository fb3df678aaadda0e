''' <summary>
''' One image file on disk, as listed in the program's grid and handed to ImageProcessor.Load.
''' </summary>
Public Class ImageFile
    Private _fullPath As String
    Private _size As Long

    ''' <summary>
    ''' Throws FileNotFoundException when the file does not exist.
    ''' </summary>
    Public Sub New(ByVal fileName As String)
        Dim info As New System.IO.FileInfo(fileName)
        If info.Exists = False Then
            Throw New System.IO.FileNotFoundException("Image file does not exist", fileName)
        End If
        _fullPath = info.FullName
        _size = info.Length
    End Sub

    Public ReadOnly Property FullPath() As String
        Get
            Return _fullPath
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public ReadOnly Property Exists() As Boolean
        Get
            Return System.IO.File.Exists(_fullPath)
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return System.IO.Path.GetFileName(_fullPath)
        End Get
    End Property

    Public ReadOnly Property Folder() As String
        Get
            Return System.IO.Path.GetDirectoryName(_fullPath)
        End Get
    End Property

    ''' <summary>
    ''' Lower case with the leading dot, as the catalogue lists extensions.
    ''' </summary>
    Public ReadOnly Property Extension() As String
        Get
            Return System.IO.Path.GetExtension(_fullPath).ToLowerInvariant()
        End Get
    End Property

    ''' <summary>
    ''' Size in bytes when the file was added.
    ''' </summary>
    Public ReadOnly Property Size() As Long
        Get
            Return _size
        End Get
    End Property

    Public ReadOnly Property SizeInKiloBytes() As Long
        Get
            Return CLng(Math.Ceiling(_size / 1024))
        End Get
    End Property

    ''' <summary>
    ''' The first catalogue entry listing this extension, or Nothing.
    ''' </summary>
    Public ReadOnly Property Format() As ImageFormat
        Get
            For Each theFormat As ImageFormat In SupportedImageFormat.GetImageFormats()
                If Array.IndexOf(theFormat.ValidExtensions, Extension) >= 0 Then Return theFormat
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property FormatDescription() As String
        Get
            Dim theFormat As ImageFormat = Format
            If theFormat Is Nothing Then Return ""
            Return theFormat.Description
        End Get
    End Property
End Class

Public Class ImageFileCollection
    Inherits System.Collections.ObjectModel.Collection(Of ImageFile)
End Class
