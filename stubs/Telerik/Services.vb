' Stand-in for Telerik's WinForms controls (not the vendor's code): the theme service. A theme
' package here is a small text resource of "key=colour" lines (BackColor, ForeColor,
' ControlColor, EditBackColor, EditForeColor; colours as names or "R, G, B").

Imports System.IO
Imports System.Reflection
Imports Telerik.WinControls.Themes
Imports Telerik.WinControls.UI

Namespace Telerik.WinControls.Themes

    ''' <summary>A theme read from a package: its name and its colours by key.</summary>
    Public Class ThemePalette
        Private ReadOnly _colors As New Dictionary(Of String, Color)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(name As String, reader As TextReader)
            Me.Name = name
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                Dim at = line.IndexOf("="c)
                If at > 0 AndAlso Not line.TrimStart().StartsWith("#") Then
                    _colors(line.Substring(0, at).Trim()) = CType(New ColorConverter().ConvertFromInvariantString(line.Substring(at + 1).Trim()), Color)
                End If
                line = reader.ReadLine()
            Loop
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>The colour under key, or Color.Empty when the package has none.</summary>
        Public Function GetColor(key As String) As Color
            Dim found As Color = Color.Empty
            _colors.TryGetValue(key, found)
            Return found
        End Function
    End Class

End Namespace

Namespace Telerik.WinControls

    ''' <summary>
    ''' Keeps the loaded theme packages and applies the one named by ApplicationThemeName to the
    ''' open forms, and to each RadForm as it loads.
    ''' </summary>
    Public NotInheritable Class ThemeResolutionService
        Private Shared ReadOnly _themes As New Dictionary(Of String, ThemePalette)(StringComparer.OrdinalIgnoreCase)
        Private Shared _applicationThemeName As String

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Loads the embedded resource of that name (looked for in the program and every loaded
        ''' assembly) as a theme named by its last part before ".tssp", e.g. "MirDotNet.MirBlue.tssp"
        ''' gives "MirBlue". False when no assembly has it.
        ''' </summary>
        Public Shared Function LoadPackageResource(resourceName As String) As Boolean
            Dim assemblies = New Assembly() {Assembly.GetEntryAssembly()}.Concat(AppDomain.CurrentDomain.GetAssemblies())
            For Each candidate In assemblies
                If candidate Is Nothing OrElse candidate.IsDynamic Then Continue For
                Dim stream = candidate.GetManifestResourceStream(resourceName)
                If stream Is Nothing Then Continue For
                Dim name = Path.GetFileNameWithoutExtension(resourceName)
                name = name.Substring(name.LastIndexOf("."c) + 1)
                Using reader As New StreamReader(stream)
                    _themes(name) = New ThemePalette(name, reader)
                End Using
                Return True
            Next
            Return False
        End Function

        Public Shared Property ApplicationThemeName As String
            Get
                Return _applicationThemeName
            End Get
            Set(value As String)
                _applicationThemeName = value
                For Each openForm In Application.OpenForms.Cast(Of Form)().ToList()
                    ApplyTheme(openForm)
                Next
            End Set
        End Property

        ''' <summary>Colours a form and its controls with the application theme, if one is loaded.</summary>
        Friend Shared Sub ApplyTheme(target As Control)
            Dim palette As ThemePalette = Nothing
            If _applicationThemeName IsNot Nothing AndAlso _themes.TryGetValue(_applicationThemeName, palette) Then
                ApplyTheme(target, palette)
            End If
        End Sub

        ' Forms and Telerik containers take the theme's back and fore colours, buttons its control
        ' colour, editors its edit colours. Labels, toggles and the program's own controls keep
        ' what they were given and show their container's colours through.
        Private Shared Sub ApplyTheme(target As Control, palette As ThemePalette)
            If TypeOf target Is Form Then
                SetColors(target, palette.GetColor("BackColor"), palette.GetColor("ForeColor"))
            ElseIf TypeOf target Is RadButton Then
                SetColors(target, palette.GetColor("ControlColor"), palette.GetColor("ForeColor"))
            ElseIf TypeOf target Is RadTextBox OrElse TypeOf target Is RadSpinEditor OrElse TypeOf target Is RadDropDownList OrElse TypeOf target Is RadListControl Then
                SetColors(target, palette.GetColor("EditBackColor"), palette.GetColor("EditForeColor"))
            ElseIf (TypeOf target Is ScrollableControl OrElse TypeOf target Is GroupBox) AndAlso IsTelerikType(target.GetType()) Then
                SetColors(target, palette.GetColor("BackColor"), palette.GetColor("ForeColor"))
            End If
            For Each child As Control In target.Controls
                ApplyTheme(child, palette)
            Next
        End Sub

        Private Shared Sub SetColors(target As Control, back As Color, fore As Color)
            If Not back.IsEmpty Then target.BackColor = back
            If Not fore.IsEmpty Then target.ForeColor = fore
        End Sub

        Private Shared Function IsTelerikType(type As Type) As Boolean
            Do While type IsNot Nothing
                If type.Namespace IsNot Nothing AndAlso type.Namespace.StartsWith("Telerik.WinControls") Then Return True
                type = type.BaseType
            Loop
            Return False
        End Function
    End Class

End Namespace
