' Redirects the type names recorded in a stored profile to types in the running MirDotNet assembly
' during deserialization. Every assembly name is replaced with the current one, built from
' Application.ProductVersion, so profiles written by any build resolve against this build.
' Namespace prefixes are rewritten into Util.Mir2ProfileSettings, and nested types of several
' controls and of the image processor go to ProfileSupport nested types. Unresolved names throw
' unless they are profile framework types.
#Region " Imports "

Imports System.Runtime.Serialization
Imports System.Reflection
Imports System.Windows.Forms

#End Region

Namespace Util.Mir2ProfileSettings

    Friend NotInheritable Class Mir2DeserializationBinder
        Inherits SerializationBinder

#Region " Serialization/Deserialization Functions "

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As System.Type
            Dim typeToDeserialize As Type = Nothing
            ' Computed from the names as stored, before either is rewritten below; the check is
            ' made on the incoming names, not the redirected ones.
            Dim isProfileFrameworkType As Boolean = ProfileSettings.Profile.IsProfileFrameworkType(assemblyName, typeName)
            Dim currentAssemblyName As String = "MirDotNet, Version=" & Application.ProductVersion.ToString & ", Culture=neutral, PublicKeyToken=b1bbfba2450b1583"
            ' Applied to every type, framework types included, so all lookups below are made in
            ' this assembly.
            assemblyName = currentAssemblyName
            Dim mir2StringSearch As String = "MirDotNet.Util.Mir2ProfileSettings."
            ' The specific prefixes must be tested before the general ones:
            ' "MirDotNet.RennoRix.ImageProcessor+X" would otherwise be caught by the
            ' "MirDotNet.RennoRix." branch and become
            ' "MirDotNet.Util.Mir2ProfileSettings.ImageProcessor+X" instead of
            ' "...Mir2ProfileSettings.ProfileSupport+X". Replace acts on the whole string, so
            ' every occurrence of the prefix is rewritten, not only the leading one.
            If typeName.StartsWith("MirDotNet.ProfileSettings.") Then
                typeName = typeName.Replace("MirDotNet.ProfileSettings.", mir2StringSearch)
            ElseIf typeName.StartsWith("MirDotNet.RennoRix.ImageProcessor+") Then
                typeName = typeName.Replace("MirDotNet.RennoRix.ImageProcessor+", mir2StringSearch & "ProfileSupport+")
            ElseIf typeName.StartsWith("MirDotNet.ResizingOptionsControl+") Then
                typeName = typeName.Replace("MirDotNet.ResizingOptionsControl+", mir2StringSearch & "ProfileSupport+")
            ElseIf typeName.StartsWith("MirDotNet.TextOptionsControl+") Then
                typeName = typeName.Replace("MirDotNet.TextOptionsControl+", mir2StringSearch & "ProfileSupport+")
            ElseIf typeName.StartsWith("MirDotNet.ImageOverlayOptionsControl+") Then
                typeName = typeName.Replace("MirDotNet.ImageOverlayOptionsControl+", mir2StringSearch & "ProfileSupport+")
            ElseIf typeName.StartsWith("MirDotNet.SaveOptionsControl+") Then
                typeName = typeName.Replace("MirDotNet.SaveOptionsControl+", mir2StringSearch & "ProfileSupport+")
            ElseIf typeName.StartsWith("MirDotNet.RennoRix.") Then
                typeName = typeName.Replace("MirDotNet.RennoRix.", mir2StringSearch)
            ElseIf typeName.StartsWith("MirDotNet.") Then
                typeName = typeName.Replace("MirDotNet.", mir2StringSearch)
            End If
            ' Type.GetType returns Nothing when the name cannot be resolved. That Nothing is passed
            ' back unchanged for the framework types that a profile holds; any other type throws,
            ' and LoadProfile turns that into a Nothing result.
            typeToDeserialize = Type.GetType(String.Format("{0}, {1}", typeName, assemblyName))
            If typeToDeserialize Is Nothing AndAlso Not isProfileFrameworkType Then Throw New SerializationException("Unexpected type in profile file: " & typeName)
            Return typeToDeserialize
        End Function

#End Region

    End Class

End Namespace
