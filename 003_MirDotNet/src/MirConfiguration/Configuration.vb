' Persists user interface settings (language key, window state, window size and position, theme
' and the last folder images were added from) as one BinaryFormatter object graph, stored either
' in a plain file or in the user's isolated storage for the assembly. SaveConfiguration and
' LoadConfiguration are shared entry points. Both switch the thread to the invariant culture while
' they work and put the original culture back on the normal exit paths. Loading goes through
' ConfigurationBinder, which limits the types the file may name, and the OnDeserializing handler
' supplies defaults for window fields that older files lack.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.IO

Namespace MirConfiguration

<Serializable()> _
Friend Class Configuration

    ''' <summary>
    ''' These defaults apply only to a newly constructed instance, because a loaded file overwrites
    ''' them with its stored values; these fields carry no OptionalField, so a file that lacks any
    ''' of them fails to deserialize.
    ''' </summary>
    Private _selectedLanguageToolKey As String = "uiLanguageEnglishTool"

    Private _applicationMainWindowState As Windows.Forms.FormWindowState = Windows.Forms.FormWindowState.Maximized

    Private _lastPathAddedImagesFrom As String = ""

    Private _selectedTheme As Helper.MirTheme = Helper.MirTheme.Blue

    ''' <summary>
    ''' OptionalField lets files written without this field still load. BinaryFormatter runs no
    ''' constructor or initializer on load, so the defaults are set again in SetDefaultWindowSize.
    ''' </summary>
    <OptionalField()> _
    Private _applicationMainWindowWidth As Integer = 1024

    <OptionalField()> _
    Private _applicationMainWindowHeight As Integer = 700

    <OptionalField()> _
    Private _applicationMainWindowLocationX As Integer = 0

    <OptionalField()> _
    Private _applicationMainWindowLocationY As Integer = 0

    ''' <summary>
    ''' Runs before the stored field values are applied, so values in the file win; a file written
    ''' before width and height existed loads at 1024 by 700, while the two location fields keep the
    ''' runtime default of 0.
    ''' </summary>
    <OnDeserializing()> _
    Private Sub SetDefaultWindowSize(ByVal context As StreamingContext)
        _applicationMainWindowWidth = 1024
        _applicationMainWindowHeight = 700
    End Sub

    Public Property SelectedLanguageToolKey() As String
        Get
            Return _selectedLanguageToolKey
        End Get
        Set(value As String)
            _selectedLanguageToolKey = value
        End Set
    End Property

    Public Property ApplicationMainWindowState() As Windows.Forms.FormWindowState
        Get
            Return _applicationMainWindowState
        End Get
        Set(value As Windows.Forms.FormWindowState)
            _applicationMainWindowState = value
        End Set
    End Property

    Public Property LastPathAddedImagesFrom() As String
        Get
            Return _lastPathAddedImagesFrom
        End Get
        Set(value As String)
            _lastPathAddedImagesFrom = value
        End Set
    End Property

    Public Property SelectedTheme() As Helper.MirTheme
        Get
            Return _selectedTheme
        End Get
        Set(value As Helper.MirTheme)
            _selectedTheme = value
        End Set
    End Property

#Region "Customisable Prop & Methods"

    Public Property ApplicationMainWindowWidth() As Integer
        Get
            Return _applicationMainWindowWidth
        End Get
        Set(value As Integer)
            _applicationMainWindowWidth = value
        End Set
    End Property

    Public Property ApplicationMainWindowHeight() As Integer
        Get
            Return _applicationMainWindowHeight
        End Get
        Set(value As Integer)
            _applicationMainWindowHeight = value
        End Set
    End Property

    Public Property ApplicationMainWindowLocationX() As Integer
        Get
            Return _applicationMainWindowLocationX
        End Get
        Set(value As Integer)
            _applicationMainWindowLocationX = value
        End Set
    End Property

    Public Property ApplicationMainWindowLocationY() As Integer
        Get
            Return _applicationMainWindowLocationY
        End Get
        Set(value As Integer)
            _applicationMainWindowLocationY = value
        End Set
    End Property

#End Region

#Region "Saving and loading customization class methods"

    ''' <summary>
    ''' Returns True only when the whole graph was written; a failure to open the stream, a
    ''' SerializationException while writing, or an IOException while flushing or closing all give
    ''' False rather than an exception.
    ''' </summary>
    Shared Function SaveConfiguration(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean, ByVal settings As Configuration) As Boolean
        Dim originalCurrentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Serialization then runs under the same culture whatever the user's regional settings
        ' are.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        Dim serializer As IFormatter
        Dim fileStream As Stream

        Try
            ' Both branches open with FileMode.Create, so an existing file of that name is
            ' truncated and rewritten in full on each save; the isolated store is scoped to the
            ' current user and this assembly.
            If usingIsolatedStorage Then
                Dim isolatedStorageFile As System.IO.IsolatedStorage.IsolatedStorageFile
                isolatedStorageFile = System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                fileStream = New System.IO.IsolatedStorage.IsolatedStorageFileStream(fileName, FileMode.Create, FileAccess.Write, isolatedStorageFile)
            Else
                fileStream = New FileStream(fileName, FileMode.Create, FileAccess.Write)
            End If
        Catch ex As Exception
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCurrentCulture
            Return False
        End Try

        serializer = New BinaryFormatter()
        Dim result As Boolean = False
        Try
            ' The inner Finally closes the stream even when serialization fails, which leaves
            ' result False; an IOException raised by Flush or Close is caught by the outer
            ' handler.
            Try
                serializer.Serialize(fileStream, settings)
                result = True
            Catch ex As SerializationException
            Finally
                'release resources
                fileStream.Flush()
                fileStream.Close()
                fileStream.Dispose()
                fileStream = Nothing
            End Try
        Catch ex As IOException
            result = False
        End Try

        System.Threading.Thread.CurrentThread.CurrentCulture = originalCurrentCulture
        Return result
    End Function

    ''' <summary>
    ''' Returns a new default Configuration when the plain file is missing or the stream cannot be
    ''' opened, but Nothing when the stream opens and its contents cannot be deserialized, including
    ''' when the binder rejects a type; callers must handle both outcomes.
    ''' </summary>
    Shared Function LoadConfiguration(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean) As Configuration
        Dim originalCurrentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        Dim formatter As IFormatter
        Dim stream As Stream

        'read in all settings from the config file
        Try
            ' The isolated branch has no existence check; opening a missing file there throws, and
            ' the handler below turns that into defaults.
            If usingIsolatedStorage Then
                Dim isolatedStorageFile As System.IO.IsolatedStorage.IsolatedStorageFile
                isolatedStorageFile = System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly()
                stream = New System.IO.IsolatedStorage.IsolatedStorageFileStream(fileName, FileMode.Open, FileAccess.Read, isolatedStorageFile)

            Else
                If System.IO.File.Exists(fileName) Then
                    stream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Else
                    System.Threading.Thread.CurrentThread.CurrentCulture = originalCurrentCulture
                    Return New Configuration()
                End If
            End If
        Catch ex As Exception
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCurrentCulture
            Return New Configuration()
        End Try

        formatter = New BinaryFormatter()
        'only the types of the configuration may be read back from the file
        formatter.Binder = New ConfigurationBinder()

        ' Stays Nothing if Deserialize throws a SerializationException, which is swallowed below.
        Dim settings As Configuration = Nothing
        Try
            settings = CType(formatter.Deserialize(stream), Configuration)
        Catch ex As SerializationException

        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCurrentCulture
            'release resources
            stream.Flush()
            stream.Close()
            stream.Dispose()
            stream = Nothing
        End Try

        Return settings
    End Function

    Private NotInheritable Class ConfigurationBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' BinaryFormatter calls this for each type named in the stream. It matches on the full
        ''' type name alone and ignores assemblyName, so a Helper.MirTheme record written under any
        ''' assembly name resolves to the local enum. A name outside the three listed types throws,
        ''' which makes LoadConfiguration return Nothing.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim allowedTypes As Type() = {GetType(Configuration), GetType(Windows.Forms.FormWindowState), GetType(Helper.MirTheme)}
            For Each allowedType As Type In allowedTypes
                If allowedType.FullName = typeName Then
                    Return allowedType
                End If
            Next
            Throw New SerializationException("Unexpected type in configuration file: " & typeName)
        End Function
    End Class

#End Region

End Class

End Namespace
