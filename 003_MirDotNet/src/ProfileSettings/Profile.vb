Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization
Imports RennoRix
Imports System.Runtime.Serialization.Formatters.Binary

Namespace ProfileSettings
<Serializable>
Friend Class Profile
    ''' <summary>The one and only processing profile which contains the complete settings</summary>
    Private _processing As ProcessingProfile = New ProcessingProfile()
    ''' <summary>The one and only resizing profile which contains the complete settings</summary>
    Private _resizing As ResizingProfile = New ResizingProfile()
    ''' <summary>The one and only rotating and flipping profile which contains the complete settings</summary>
    Private _rotateFlip As RotateFlipProfile = New RotateFlipProfile()
    ''' <summary>The one and only border profile which contains the complete settings</summary>
    Private _border As BorderProfile = New BorderProfile()
    ''' <summary>The one and only crop profile which contains the complete settings</summary>
    Private _crop As CropProfile = New CropProfile()
    ''' <summary>The one and only text profile which contains the complete settings</summary>
    Private _text As TextProfile = New TextProfile()
    ''' <summary>The one and only image overlay profile which contains the complete settings</summary>
    Private _imageOverlay As ImageOverlayProfile = New ImageOverlayProfile()
    ''' <summary>The one and only save profile which contains the complete settings</summary>
    Private _save As SaveProfile = New SaveProfile()

    ''' <summary>Gets or sets the processing profile.</summary>
    ''' <value>The processing profile.</value>
    Public Property Processing As ProcessingProfile
        Get
            Return _processing
        End Get
        Set(ByVal value As ProcessingProfile)
            _processing = value
        End Set
    End Property

    ''' <summary>Gets or sets the resizing profile.</summary>
    ''' <value>The resizing profile.</value>
    Public Property Resizing As ResizingProfile
        Get
            Return _resizing
        End Get
        Set(ByVal value As ResizingProfile)
            _resizing = value
        End Set
    End Property

    ''' <summary>Gets or sets the rotate flip profile.</summary>
    ''' <value>The rotate flip profile.</value>
    Public Property RotateFlip As RotateFlipProfile
        Get
            Return _rotateFlip
        End Get
        Set(ByVal value As RotateFlipProfile)
            _rotateFlip = value
        End Set
    End Property

    ''' <summary>Gets or sets the border profile.</summary>
    ''' <value>The border profile.</value>
    Public Property Border As BorderProfile
        Get
            Return _border
        End Get
        Set(ByVal value As BorderProfile)
            _border = value
        End Set
    End Property

    ''' <summary>Gets or sets the crop profile.</summary>
    ''' <value>The crop profile.</value>
    Public Property Crop As CropProfile
        Get
            Return _crop
        End Get
        Set(ByVal value As CropProfile)
            _crop = value
        End Set
    End Property

    ''' <summary>Gets or sets the text profile.</summary>
    ''' <value>The text profile.</value>
    Public Property Text As TextProfile
        Get
            Return _text
        End Get
        Set(ByVal value As TextProfile)
            _text = value
        End Set
    End Property

    ''' <summary>Gets or sets the image overlay profile.</summary>
    ''' <value>The image overlay profile.</value>
    Public Property ImageOverlay As ImageOverlayProfile
        Get
            Return _imageOverlay
        End Get
        Set(ByVal value As ImageOverlayProfile)
            _imageOverlay = value
        End Set
    End Property

    ''' <summary>Gets or sets the save profile.</summary>
    ''' <value>The save profile.</value>
    Public Property Save As SaveProfile
        Get
            Return _save
        End Get
        Set(ByVal value As SaveProfile)
            _save = value
        End Set
    End Property

    ''' <summary>Convenience method to write settings to file.</summary>
    ''' <param name="fileName">Filename of profile file.</param>
    ''' <param name="usingIsolatedStorage">Whether to save to Isolated storage.</param>
    ''' <param name="settings">Settings to save.</param>
    ''' <returns>Operation result success?</returns>
    Public Shared Function SaveProfile(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean, ByVal settings As Profile) As Boolean
        'Force the thread language to Invariant Culture to ensure that the "Double" values are always serialized and de-serialized using the same format throughout the world.
        Dim currentThreadCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        Dim theStream As System.IO.Stream
        Dim store As IsolatedStorageFile = Nothing
        Try
            If usingIsolatedStorage Then
                store = IsolatedStorageFile.GetUserStoreForAssembly()
                theStream = New IsolatedStorageFileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write, store)
            Else
                theStream = New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
            End If
        Catch ex As Exception
            If store IsNot Nothing Then store.Dispose()
            System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
            Return False
        End Try

        Dim theFormatter As IFormatter = New BinaryFormatter()
        Dim bSuccess As Boolean = False
        Try
            theFormatter.[Serialize](theStream, settings)
            bSuccess = True
        Catch ex As SerializationException
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
            theStream.Flush()
            theStream.Close()
            theStream.Dispose()
            theStream = Nothing
            If store IsNot Nothing Then store.Dispose()
        End Try

        Return bSuccess
    End Function

    ''' <summary>Convenience method to read settings from file.</summary>
    ''' <param name="fileName">Filename of profile file.</param>
    ''' <param name="usingIsolatedStorage">Whether to load from Isolated storage.</param>
    ''' <returns>Profile settings object or Nothing.</returns>
    Public Shared Function LoadProfile(ByVal fileName As String, ByVal usingIsolatedStorage As Boolean) As Profile
        'Force the thread language to Invariant Culture to ensure that the "Double" values are always serialized and de-serialized using the same format throughout the world.
        Dim currentThreadCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        Dim theStream As System.IO.Stream
        Dim store As IsolatedStorageFile = Nothing
        Try
            If usingIsolatedStorage Then
                store = IsolatedStorageFile.GetUserStoreForAssembly()
                theStream = New IsolatedStorageFileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, store)
            Else
                If (System.IO.File.Exists(fileName)) Then
                    theStream = New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                Else
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            If store IsNot Nothing Then store.Dispose()
            System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
            Return Nothing
        End Try

        Dim theFormatter As IFormatter = New BinaryFormatter()
        'only the types of a profile may be read back from the file
        theFormatter.Binder = New ProfileBinder()
        Dim theResult As Profile = Nothing

        Try
            theResult = DirectCast(theFormatter.Deserialize(theStream), Profile)
        Catch ex As SerializationException
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = currentThreadCulture
            theStream.Flush()
            theStream.Close()
            theStream.Dispose()
            theStream = Nothing
            If store IsNot Nothing Then store.Dispose()
        End Try

        Return theResult
    End Function

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As Profile
        Dim copy As Profile = New Profile()

        With copy
            .Processing = _processing.DeepCopy()
            .Resizing = _resizing.DeepCopy()
            .RotateFlip = _rotateFlip.DeepCopy()
            .Border = _border.DeepCopy()
            .Crop = _crop.DeepCopy()
            .Text = _text.DeepCopy()
            .ImageOverlay = _imageOverlay.DeepCopy()
            .Save = _save.DeepCopy()
        End With

        Return copy
    End Function

    ''' <summary>
    ''' Whether a type named in a profile file, old or current, is one of the framework types that
    ''' profile fields hold. Only the simple assembly name is compared, so any version matches.
    ''' </summary>
    Friend Shared Function IsProfileFrameworkType(ByVal assemblyName As String, ByVal typeName As String) As Boolean
        Dim profileFrameworkTypes As Type() = {GetType(Color), GetType(Drawing2D.HatchStyle), GetType(ArrayList)}
        Dim simpleAssemblyName As String = assemblyName.Split(","c)(0).Trim()
        Return Array.Exists(profileFrameworkTypes, Function(t) t.FullName = typeName AndAlso t.Assembly.GetName().Name = simpleAssemblyName)
    End Function

    ''' <summary>
    ''' Limits which types the stored file may name when it is read back.
    ''' </summary>
    Private NotInheritable Class ProfileBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Allows the types of this program and of RennoRix, and the profile framework types. They
        ''' are bound as before, by returning Nothing. Any other type throws, and LoadProfile turns
        ''' that into a Nothing result.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim simpleAssemblyName As String = assemblyName.Split(","c)(0).Trim()
            For Each ownAssembly As Reflection.Assembly In {GetType(Profile).Assembly, GetType(Fill).Assembly}
                If ownAssembly.GetName().Name = simpleAssemblyName AndAlso ownAssembly.GetType(typeName) IsNot Nothing Then Return Nothing
            Next
            If IsProfileFrameworkType(assemblyName, typeName) Then Return Nothing
            Throw New SerializationException("Unexpected type in profile file: " & typeName)
        End Function
    End Class

End Class
End Namespace
