''' <summary>
''' One entry of the image format catalogue: what the format is called, its extensions and who can
''' read and write it.
''' </summary>
Public Class ImageFormat
    Private _format As SupportedImageFormat.SupportedImageFileFormat
    Private _description As String
    Private _validExtensions As String()
    Private _nativelyCanLoad As Boolean
    Private _nativelyCanSave As Boolean
    Private _freeImageCanLoad As Boolean
    Private _freeImageCanSave As Boolean

    Public Sub New(ByVal format As SupportedImageFormat.SupportedImageFileFormat, ByVal description As String, ByVal validExtensions As String(), _
                   ByVal nativelyCanLoad As Boolean, ByVal nativelyCanSave As Boolean, ByVal freeImageCanLoad As Boolean, ByVal freeImageCanSave As Boolean)
        _format = format
        _description = description
        _validExtensions = validExtensions
        _nativelyCanLoad = nativelyCanLoad
        _nativelyCanSave = nativelyCanSave
        _freeImageCanLoad = freeImageCanLoad
        _freeImageCanSave = freeImageCanSave
    End Sub

    Public ReadOnly Property Format() As SupportedImageFormat.SupportedImageFileFormat
        Get
            Return _format
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    ''' <summary>
    ''' Lower case, with the leading dot; the first one is the usual extension.
    ''' </summary>
    Public ReadOnly Property ValidExtensions() As String()
        Get
            Return _validExtensions
        End Get
    End Property

    Public ReadOnly Property NativelyCanLoad() As Boolean
        Get
            Return _nativelyCanLoad
        End Get
    End Property

    Public ReadOnly Property NativelyCanSave() As Boolean
        Get
            Return _nativelyCanSave
        End Get
    End Property

    Public ReadOnly Property FreeImageCanLoad() As Boolean
        Get
            Return _freeImageCanLoad
        End Get
    End Property

    Public ReadOnly Property FreeImageCanSave() As Boolean
        Get
            Return _freeImageCanSave
        End Get
    End Property

    ''' <summary>
    ''' FreeImage counts only while Configuration.UsingFreeImageLibrary is on.
    ''' </summary>
    Public ReadOnly Property CanLoad() As Boolean
        Get
            Return _nativelyCanLoad Or (_freeImageCanLoad And Configuration.UsingFreeImageLibrary)
        End Get
    End Property

    Public ReadOnly Property CanSave() As Boolean
        Get
            Return _nativelyCanSave Or (_freeImageCanSave And Configuration.UsingFreeImageLibrary)
        End Get
    End Property
End Class

''' <summary>
''' The catalogue, in the order SupportedImageFormat.GetImageFormats gives it.
''' </summary>
Public Class ImageFormatCollection
    Inherits System.Collections.ObjectModel.Collection(Of ImageFormat)

    ''' <summary>
    ''' The first entry of that format, or Nothing.
    ''' </summary>
    Public Function GetImageFormatFromSupportedImageFileFormat(ByVal format As SupportedImageFormat.SupportedImageFileFormat) As ImageFormat
        For Each theFormat As ImageFormat In Me
            If theFormat.Format = format Then Return theFormat
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Every extension of the formats that can load now, once each (PBM ASCII and raw share .pbm).
    ''' </summary>
    Public Function GetSupportedLoadExtensions() As System.Collections.Specialized.StringCollection
        Dim extensions As New System.Collections.Specialized.StringCollection
        For Each theFormat As ImageFormat In Me
            If theFormat.CanLoad Then
                For Each theExtension As String In theFormat.ValidExtensions
                    If extensions.Contains(theExtension) = False Then extensions.Add(theExtension)
                Next
            End If
        Next
        Return extensions
    End Function

    ''' <summary>
    ''' An open-dialog filter with one entry per loadable format, led by an entry for all of them
    ''' when includeAllSupportedImages is True. Example entry: "Windows Bitmap (*.bmp;*.dib)|*.bmp;*.dib".
    ''' </summary>
    Public Function CreateSupportedImageFormatOpenFilter(ByVal includeAllSupportedImages As Boolean) As String
        Dim entries As New List(Of String)
        If includeAllSupportedImages Then
            Dim allPatterns As New List(Of String)
            For Each theExtension As String In GetSupportedLoadExtensions()
                allPatterns.Add("*" & theExtension)
            Next
            entries.Add("All supported images|" & String.Join(";", allPatterns.ToArray()))
        End If
        For Each theFormat As ImageFormat In Me
            If theFormat.CanLoad Then
                Dim patterns As String = "*" & String.Join(";*", theFormat.ValidExtensions)
                entries.Add(theFormat.Description & " (" & patterns & ")|" & patterns)
            End If
        Next
        Return String.Join("|", entries.ToArray())
    End Function
End Class
