Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.Security.Cryptography

''' <summary>
''' Extracts zip archives with the Xceed Zip library, setting its license key first.
''' </summary>
NotInheritable Class ZipHelper
    Public Shared Function UnZip(ByVal zipFile As String, ByVal outputFolder As String) As Boolean
        ' Runs outside the Try, so a failure while decrypting the key reaches the caller rather
        ' than returning False.
        Licenser.LicenseKey = GetKey()

        Try
            If IO.File.Exists(zipFile) = False Then Return False

            Dim ZipArchive1 = New ZipArchive(New DiskFile(zipFile))

            Dim DiskFolder1 = New DiskFolder(outputFolder)
            ZipArchive1.CopyFilesTo(DiskFolder1, True, True)
            Return True
        Catch ex As Exception
            ' Any failure while opening or extracting becomes False, so a corrupt archive and an
            ' unwritable folder look the same to callers.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Recovers the license text by Base64-decoding cipherText and reading it through a DES
    ''' decryptor built from byteKey and byteVector.
    ''' </summary>
    Private Shared Function GetKey() As String
        Dim byteKey() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim byteVector() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim cipherText As String = "ENCRYPTED_LICENSE_KEY_PLACEHOLDER"
        Dim clearText As String = ""

        Dim des As New DESCryptoServiceProvider()
        Dim ms As MemoryStream = New MemoryStream(Convert.FromBase64String(cipherText))
        Dim cs As CryptoStream = New CryptoStream(ms, des.CreateDecryptor(byteKey, byteVector), CryptoStreamMode.Read)
        Dim sr As StreamReader = New StreamReader(cs)

        clearText = sr.ReadToEnd()

        Return clearText
    End Function

End Class
