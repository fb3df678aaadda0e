' Stand-in for Telerik's WinForms controls (not the vendor's code): the colour selector, built
' from plain WinForms controls, and the swatch panel it lays its colours out in.

Imports Telerik.WinControls

Namespace Telerik.WinControls.Layouts

    ''' <summary>A wrapping row of colour swatches; clicking one raises ColorPicked.</summary>
    Public Class SwatchLayoutPanel
        Inherits FlowLayoutPanel

        Public Event ColorPicked As ColorChangedEventHandler

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Sub AddSwatch(color As Color)
            Dim swatch As New Panel With {.BackColor = color, .Size = New Size(20, 20), .Margin = New Padding(2), .BorderStyle = BorderStyle.FixedSingle}
            AddHandler swatch.Click, Sub() RaiseEvent ColorPicked(Me, New ColorChangedEventArgs(color))
            Controls.Add(swatch)
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' Picks a colour from basic, system and web colours or by red/green/blue values, shows it next
    ''' to the old colour, and keeps custom colours. Its child controls come in a fixed order:
    ''' Controls(3) is the add-colour button, Controls(5) Cancel and Controls(7) OK.
    ''' </summary>
    Public Class RadColorSelector
        Inherits UserControl

        Private ReadOnly _tabs As New TabControl With {.Location = New Point(8, 8), .Size = New Size(340, 340), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right}
        Private ReadOnly _basicTab As New TabPage("Basic")
        Private ReadOnly _systemTab As New TabPage("System")
        Private ReadOnly _webTab As New TabPage("Web")
        Private ReadOnly _professionalTab As New TabPage("Professional")
        Private ReadOnly _selectedHeading As New RadLabel With {.Text = "New", .Location = New Point(356, 30), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _selectedSwatch As New Panel With {.Location = New Point(356, 50), .Size = New Size(140, 50), .BorderStyle = BorderStyle.FixedSingle, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _addButton As New RadButton With {.Text = "Add New Color", .Location = New Point(356, 200), .Size = New Size(140, 28), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _oldHeading As New RadLabel With {.Text = "Current", .Location = New Point(356, 110), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _cancelButton As New RadButton With {.Text = "Cancel", .Location = New Point(366, 358), .Size = New Size(130, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Private ReadOnly _oldSwatch As New Panel With {.Location = New Point(356, 130), .Size = New Size(140, 50), .BorderStyle = BorderStyle.FixedSingle, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _okButton As New RadButton With {.Text = "OK", .Location = New Point(223, 358), .Size = New Size(130, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Private ReadOnly _customColors As New Layouts.SwatchLayoutPanel With {.Location = New Point(356, 240), .Size = New Size(140, 108), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Private ReadOnly _channels As NumericUpDown() = {New NumericUpDown(), New NumericUpDown(), New NumericUpDown()}
        Private _selectedColor As Color = Color.Black
        Private _showingColor As Boolean

        Public Event OkButtonClicked As ColorChangedEventHandler
        Public Event CancelButtonClicked As ColorChangedEventHandler

        Public Sub New()
            MinimumSize = New Size(509, 396)
            Size = MinimumSize

            Dim basic As New Layouts.SwatchLayoutPanel With {.Dock = DockStyle.Fill}
            Dim levels = {0, 128, 192, 255}
            For Each red In levels
                For Each green In levels
                    For Each blue In levels
                        basic.AddSwatch(Color.FromArgb(red, green, blue))
                    Next
                Next
            Next
            AddHandler basic.ColorPicked, AddressOf SwatchPicked
            _basicTab.Controls.Add(basic)

            Dim known = [Enum].GetValues(GetType(KnownColor)).Cast(Of KnownColor)().Select(Function(k) Color.FromKnownColor(k))
            _systemTab.Controls.Add(NamedColorList(known.Where(Function(c) c.IsSystemColor)))
            _webTab.Controls.Add(NamedColorList(known.Where(Function(c) Not c.IsSystemColor AndAlso c.A = 255)))

            ' The Professional tab in this stub has only red, green and blue boxes and no alpha
            ' box, so any channel edit gives an opaque colour. Telerik's Professional tab also
            ' offers HSL values and a hex field.
            Dim names = {"Red", "Green", "Blue"}
            For i = 0 To 2
                _professionalTab.Controls.Add(New Label With {.Text = names(i), .Location = New Point(12, 18 + 32 * i), .AutoSize = True})
                _channels(i).Maximum = 255
                _channels(i).Location = New Point(80, 16 + 32 * i)
                AddHandler _channels(i).ValueChanged, AddressOf ChannelChanged
                _professionalTab.Controls.Add(_channels(i))
            Next

            _tabs.TabPages.AddRange({_basicTab, _systemTab, _webTab, _professionalTab})
            AddHandler _addButton.Click, Sub() _customColors.AddSwatch(SelectedColor)
            AddHandler _customColors.ColorPicked, AddressOf SwatchPicked
            AddHandler _okButton.Click, Sub() RaiseEvent OkButtonClicked(Me, New ColorChangedEventArgs(SelectedColor))
            AddHandler _cancelButton.Click, Sub() RaiseEvent CancelButtonClicked(Me, New ColorChangedEventArgs(OldColor))

            Controls.AddRange(New Control() {_tabs, _selectedHeading, _selectedSwatch, _addButton, _oldHeading, _cancelButton, _oldSwatch, _okButton, _customColors})
            SelectedColor = _selectedColor
        End Sub

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                _selectedColor = value
                _selectedSwatch.BackColor = value
                _showingColor = True
                _channels(0).Value = value.R
                _channels(1).Value = value.G
                _channels(2).Value = value.B
                _showingColor = False
            End Set
        End Property

        Public Property OldColor As Color
            Get
                Return _oldSwatch.BackColor
            End Get
            Set(value As Color)
                _oldSwatch.BackColor = value
            End Set
        End Property

        Public Property ShowSystemColors As Boolean
            Get
                Return _tabs.TabPages.Contains(_systemTab)
            End Get
            Set(value As Boolean)
                If value = ShowSystemColors Then Return
                If value Then _tabs.TabPages.Insert(1, _systemTab) Else _tabs.TabPages.Remove(_systemTab)
            End Set
        End Property

        Public Property AddNewColorButtonText As String
            Get
                Return _addButton.Text
            End Get
            Set(value As String)
                _addButton.Text = value
            End Set
        End Property

        Public Property BasicTabHeading As String
            Get
                Return _basicTab.Text
            End Get
            Set(value As String)
                _basicTab.Text = value
            End Set
        End Property

        Public Property SystemTabHeading As String
            Get
                Return _systemTab.Text
            End Get
            Set(value As String)
                _systemTab.Text = value
            End Set
        End Property

        Public Property WebTabHeading As String
            Get
                Return _webTab.Text
            End Get
            Set(value As String)
                _webTab.Text = value
            End Set
        End Property

        Public Property ProfessionalTabHeading As String
            Get
                Return _professionalTab.Text
            End Get
            Set(value As String)
                _professionalTab.Text = value
            End Set
        End Property

        Public Property SelectedColorLabelHeading As String
            Get
                Return _selectedHeading.Text
            End Get
            Set(value As String)
                _selectedHeading.Text = value
            End Set
        End Property

        Public Property OldColorLabelHeading As String
            Get
                Return _oldHeading.Text
            End Get
            Set(value As String)
                _oldHeading.Text = value
            End Set
        End Property

        Private Sub SwatchPicked(sender As Object, args As ColorChangedEventArgs)
            SelectedColor = args.Color
        End Sub

        Private Sub ChannelChanged(sender As Object, e As EventArgs)
            If Not _showingColor Then SelectedColor = Color.FromArgb(CInt(_channels(0).Value), CInt(_channels(1).Value), CInt(_channels(2).Value))
        End Sub

        ' A list of named colours, each drawn with a swatch before its name; picking one selects it.
        Private Function NamedColorList(colors As IEnumerable(Of Color)) As ListBox
            Dim list As New ListBox With {.Dock = DockStyle.Fill, .DrawMode = DrawMode.OwnerDrawFixed, .ItemHeight = 18}
            list.Items.AddRange(colors.Cast(Of Object)().ToArray())
            AddHandler list.DrawItem,
                Sub(sender As Object, e As DrawItemEventArgs)
                    e.DrawBackground()
                    If e.Index < 0 Then Return
                    Dim shown = DirectCast(list.Items(e.Index), Color)
                    Using brush As New SolidBrush(shown)
                        e.Graphics.FillRectangle(brush, e.Bounds.X + 2, e.Bounds.Y + 2, 24, e.Bounds.Height - 4)
                    End Using
                    TextRenderer.DrawText(e.Graphics, shown.Name, e.Font, New Point(e.Bounds.X + 30, e.Bounds.Y + 2), e.ForeColor)
                End Sub
            AddHandler list.SelectedIndexChanged, Sub() If list.SelectedIndex >= 0 Then SelectedColor = DirectCast(list.SelectedItem, Color)
            Return list
        End Function
    End Class

End Namespace
