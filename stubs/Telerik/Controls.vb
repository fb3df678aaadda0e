' Stand-in for Telerik's WinForms controls (not the vendor's code): the form, label, buttons,
' toggles, text box, panels, spin editor and progress bar, each on the plain WinForms control
' that does the work, with only the members the program calls.

Imports System.Text.RegularExpressions
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls.UI

    ''' <summary>A form that takes the application theme when it loads.</summary>
    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            ThemeResolutionService.ApplyTheme(Me)
            MyBase.OnLoad(e)
        End Sub
    End Class

    ''' <summary>
    ''' A label that sizes itself to its text by default. Text written as markup
    ''' ("&lt;html&gt;&lt;u&gt;&lt;b&gt;…") is kept without its tags, in the bold/italic/underline they ask for.
    ''' </summary>
    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize

        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If value IsNot Nothing AndAlso value.StartsWith("<html>", StringComparison.OrdinalIgnoreCase) Then
                    Dim style As FontStyle = FontStyle.Regular
                    If value.IndexOf("<b>", StringComparison.OrdinalIgnoreCase) >= 0 Then style = style Or FontStyle.Bold
                    If value.IndexOf("<i>", StringComparison.OrdinalIgnoreCase) >= 0 Then style = style Or FontStyle.Italic
                    If value.IndexOf("<u>", StringComparison.OrdinalIgnoreCase) >= 0 Then style = style Or FontStyle.Underline
                    Font = New Font(Font, style)
                    value = Regex.Replace(value, "<[^>]*>", String.Empty)
                End If
                MyBase.Text = value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Public Property BorderVisible As Boolean
            Get
                Return BorderStyle <> BorderStyle.None
            End Get
            Set(value As Boolean)
                BorderStyle = If(value, BorderStyle.FixedSingle, BorderStyle.None)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        ''' <summary>A WinForms button already wraps long text.</summary>
        Public Property TextWrap As Boolean

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A radio button whose ToggleState is its Checked state. Turning one on turns off the others
    ''' in the same container; every change raises ToggleStateChanged.
    ''' </summary>
    Public Class RadRadioButton
        Inherits RadioButton
        Implements ISupportInitialize

        Public Event ToggleStateChanged As StateChangedEventHandler

        Public Property ToggleState As ToggleState
            Get
                Return If(Checked, ToggleState.On, ToggleState.Off)
            End Get
            Set(value As ToggleState)
                Checked = (value = ToggleState.On)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A check box whose ToggleState is its CheckState; every change raises ToggleStateChanged.</summary>
    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize

        Private _reported As ToggleState = ToggleState.Off

        Public Event ToggleStateChanged As StateChangedEventHandler

        Public Property ToggleState As ToggleState
            Get
                Return CType(CheckState, ToggleState)
            End Get
            Set(value As ToggleState)
                CheckState = CType(value, CheckState)
            End Set
        End Property

        ' Setting Checked raises only CheckedChanged on some runtimes and setting CheckState both
        ' events on others, so both are watched and each new state is reported once.
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            ReportToggleState()
        End Sub

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            ReportToggleState()
        End Sub

        Private Sub ReportToggleState()
            If ToggleState = _reported Then Return
            _reported = ToggleState
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(_reported))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        ''' <summary>
        ''' The designers turn TabStop off on every box (the vendor's inner box still took the
        ''' tab), so it is ignored here to keep the boxes reachable by Tab.
        ''' </summary>
        Public Shadows Property TabStop As Boolean
            Get
                Return MyBase.TabStop
            End Get
            Set(value As Boolean)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group box whose header is its Text; header/footer images are not drawn.</summary>
    Public Class RadGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        Public Property HeaderText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property HeaderMargin As Padding
        Public Property HeaderImageIndex As Integer = -1
        Public Property HeaderImageKey As String = String.Empty
        Public Property FooterImageIndex As Integer = -1
        Public Property FooterImageKey As String = String.Empty

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A numeric up-down whose Value is kept within Minimum..Maximum instead of throwing.</summary>
    Public Class RadSpinEditor
        Inherits NumericUpDown

        Public ReadOnly Property RootElement As New RootRadElement(Me)

        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(value As Decimal)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property

        Public Property TextAlignment As HorizontalAlignment
            Get
                Return TextAlign
            End Get
            Set(value As HorizontalAlignment)
                TextAlign = value
            End Set
        End Property

        Public Property ShowBorder As Boolean
            Get
                Return BorderStyle <> BorderStyle.None
            End Get
            Set(value As Boolean)
                BorderStyle = If(value, BorderStyle.Fixed3D, BorderStyle.None)
            End Set
        End Property

        ''' <summary>Ignored, as on RadTextBox, so the editor stays reachable by Tab.</summary>
        Public Shadows Property TabStop As Boolean
            Get
                Return MyBase.TabStop
            End Get
            Set(value As Boolean)
            End Set
        End Property
    End Class

    ''' <summary>A progress bar whose Value1 is its value, kept within Minimum..Maximum.</summary>
    Public Class RadProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        ''' <summary>
        ''' Keeps its size when the form scales to its font (only its place moves), as the program's
        ''' Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay expects: it then sizes it once.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        End Sub

        Public Property Value1 As Integer
            Get
                Return Value
            End Get
            Set(value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property

        ''' <summary>Dashed bar and text placement: the plain bar draws neither.</summary>
        Public Property Dash As Boolean
        Public Property TextAlignment As ContentAlignment

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
