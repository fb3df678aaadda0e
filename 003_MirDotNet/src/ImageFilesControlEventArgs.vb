' Event data that carries one ImageFile, which raisers and handlers can read or replace through a
' property.
Imports RennoRix

Class ImageFilesControlEventArgs
    Inherits EventArgs

    Private _theImageFile As ImageFile

    Public Property TheImageFile() As ImageFile
        Get
            Return _theImageFile
        End Get
        Set(ByVal value As ImageFile)
            _theImageFile = value
        End Set
    End Property

End Class
