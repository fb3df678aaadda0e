' Stand-in for Xceed.Zip (not the vendor's library): the licence key holder and the zip archive that the updater's
' ZipHelper uses, extracting through System.IO.Compression.
Imports System.IO.Compression
Imports Xceed.FileSystem

Namespace Xceed.Zip

    Public NotInheritable Class Licenser
        ' The key is only kept, as handed in.
        Public Shared Property LicenseKey As String
    End Class

    Public Class ZipArchive
        Private ReadOnly _zipFile As DiskFile

        Public Sub New(zipFile As DiskFile)
            _zipFile = zipFile
        End Sub

        ' Extracts the archive's files into the folder; sub-folders only when recursive.
        Public Sub CopyFilesTo(destinationFolder As DiskFolder, recursive As Boolean, replaceExistingFiles As Boolean)
            Using archive = ZipFile.OpenRead(_zipFile.FullName)
                For Each entry In archive.Entries
                    Dim name = entry.FullName.Replace("\"c, "/"c)
                    If Not recursive AndAlso name.TrimEnd("/"c).Contains("/") Then Continue For
                    Dim target = Path.Combine(destinationFolder.FullName, name.Replace("/"c, Path.DirectorySeparatorChar))
                    If name.EndsWith("/") Then
                        Directory.CreateDirectory(target)
                    ElseIf replaceExistingFiles OrElse Not File.Exists(target) Then
                        Directory.CreateDirectory(Path.GetDirectoryName(target))
                        entry.ExtractToFile(target, True)
                    End If
                Next
            End Using
        End Sub
    End Class

End Namespace
