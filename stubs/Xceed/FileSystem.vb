' Stand-in for Xceed.FileSystem (not the vendor's library): the disk file and folder that the updater's ZipHelper names.
Namespace Xceed.FileSystem

    Public Class DiskFile
        Public ReadOnly Property FullName As String

        Public Sub New(fullName As String)
            Me.FullName = fullName
        End Sub
    End Class

    Public Class DiskFolder
        Public ReadOnly Property FullName As String

        Public Sub New(fullName As String)
            Me.FullName = fullName
        End Sub
    End Class

End Namespace
