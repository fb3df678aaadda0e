' Runs a dialog for choosing a text font's family, style, underline/strikeout effects and size,
' editing the TextFont held in _font. On load it lists the installed families that can be built in
' at least one standard style, selects the family matching _font, and builds the style list from
' the styles that family supports. Changing the family rebuilds the style list and refreshes the
' preview, but _isLoading mutes that handler during load so the font's own style is kept. OK
' writes the controls back into _font and clears _hasCanceled; callers read SelectedFont and
' HasCanceled after the form closes.
Imports System.Drawing.Text
Imports System.Globalization
Imports RennoRix
Imports Telerik.WinControls.UI

Partial Class FontForm
   Inherits RadForm

   Private _font As New TextFont
   ''' <summary>
   ''' Starts True, so any close other than through the OK button reports a cancel.
   ''' </summary>
   Private _hasCanceled As Boolean = True
   ''' <summary>
   ''' Set for the whole of FontForm_Load, because setting the list's SelectedIndex there can raise
   ''' SelectedValueChanged, which would reset the style to Regular.
   ''' </summary>
   Private _isLoading As Boolean = False

   Public Sub New()
      InitializeComponent()
   End Sub

   ''' <summary>
   ''' The getter hands back _font itself, which the OK handler fills in. A Nothing assignment is
   ''' ignored, so _font keeps its current object.
   ''' </summary>
   Public Property SelectedFont() As TextFont
      Get
         Return _font
      End Get
      Set(ByVal value As TextFont)
         If value IsNot Nothing Then
            _font = value.CreateCopy()
         End If
      End Set
   End Property

   Public ReadOnly Property HasCanceled() As Boolean
      Get
         Return _hasCanceled
      End Get
   End Property

   Private Sub FontForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
      _isLoading = True
      ResourceForm()
      TweakTheme()
      LoadFontNameList(uiFontNameRadListControl, _font)

      ' If several style flags are True, the last test wins (BoldItalic over Italic over Bold over
      ' Regular). If none is True, the variable keeps its default value 0, which is Regular.
      Dim selectedFontStyle As SelectableFontStyle
      If _font.FontStyleRegular = True Then selectedFontStyle = SelectableFontStyle.Regular
      If _font.FontStyleBold = True Then selectedFontStyle = SelectableFontStyle.Bold
      If _font.FontStyleItalic = True Then selectedFontStyle = SelectableFontStyle.Italic
      If _font.FontStyleBoldItalic = True Then selectedFontStyle = SelectableFontStyle.BoldItalic
      ' Styles are probed for the family actually selected in the list, which may differ from
      ' _font.FontName when that name was not found.
      LoadFontStyleCombo(CType(uiFontNameRadListControl.SelectedValue, String), selectedFontStyle)

      uiFontEffectsStrikeoutCheckbox.Checked = _font.FontEffectStrikeout
      uiFontEffectsUnderlineCheckbox.Checked = _font.FontEffectUnderline
      uiFontSizeRadSpinEditor.Value = CType(CInt(_font.FontSize), Decimal)

      ' The preview shows only the family name, not the loaded style, size or effects.
      UpdatePreviewFont()
      ConfigureHelp()

      'correct control location and size on non-standard dpi screens
      Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(uiFontNameRadListControl, Me.CurrentAutoScaleDimensions, True, True)
      Helper.CorrectControlLocationAndSizeForNonStandardDpiDisplay(uiFontStyleComboBox, Me.CurrentAutoScaleDimensions, True, True)
      _isLoading = False
   End Sub

   Private Sub uiOkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiOkButton.Click

      ' The list has no selection when _font named a family that is not installed, so the user
      ' must pick one before OK is accepted.
      If uiFontNameRadListControl.SelectedItem Is Nothing Then
         MessageBox.Show(Me, My.Resources.Resource.FontForm_SelectFont_Message, My.Resources.Resource.FontForm_SelectFont_Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
         Exit Sub
      End If

      _font.FontName = CType(uiFontNameRadListControl.SelectedValue, String)

      ' All four flags are cleared first, so at most one is set by the tests below. An empty style
      ' combo gives a SelectedValue of Nothing, which converts to 0 and so sets Regular.
      _font.FontStyleRegular = False
      _font.FontStyleBold = False
      _font.FontStyleBoldItalic = False
      _font.FontStyleItalic = False

      Dim chosenFontStyle = CType(uiFontStyleComboBox.SelectedValue, SelectableFontStyle)
      If chosenFontStyle = SelectableFontStyle.Regular Then
         _font.FontStyleRegular = True
      End If
      If chosenFontStyle = SelectableFontStyle.Bold Then
         _font.FontStyleBold = True
      End If
      If chosenFontStyle = SelectableFontStyle.Italic Then
         _font.FontStyleItalic = True
      End If
      If chosenFontStyle = SelectableFontStyle.BoldItalic Then
         _font.FontStyleBoldItalic = True
      End If

      ' LoadFontStyleCombo disables a checkbox when the family cannot be built with that effect.
      ' In that case False is stored whatever the checkmark shows.
      If uiFontEffectsStrikeoutCheckbox.Enabled = True Then
         _font.FontEffectStrikeout = uiFontEffectsStrikeoutCheckbox.Checked
      Else
         _font.FontEffectStrikeout = False
      End If

      If uiFontEffectsUnderlineCheckbox.Enabled = True Then
         _font.FontEffectUnderline = uiFontEffectsUnderlineCheckbox.Checked
      Else
         _font.FontEffectUnderline = False
      End If

      ' Convert.ToInt32 rounds the Decimal to the nearest integer, with ties going to the even
      ' number (12.5 becomes 12).
      _font.FontSize = Convert.ToInt32(uiFontSizeRadSpinEditor.Value, CultureInfo.InvariantCulture)
      _hasCanceled = False
      Me.Close()
   End Sub

   Private Sub uiCancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiCancelButton.Click
      _hasCanceled = True
      Me.Close()
   End Sub

   Private Sub uiFontNameRadListControl_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiFontNameRadListControl.SelectedValueChanged
      If _isLoading = True Then Exit Sub

      ' The style list is rebuilt with Regular preferred. If the new family lacks Regular, the
      ' first style it offers is selected instead.
      If uiFontNameRadListControl.Items.Count > 0 And uiFontNameRadListControl.SelectedIndex >= 0 Then
         LoadFontStyleCombo(CType(uiFontNameRadListControl.SelectedValue, String), SelectableFontStyle.Regular)
         UpdatePreviewFont()
      End If
   End Sub

   Private Sub ResourceForm()
      Me.Text = My.Resources.Resource.FontForm_Text
      uiFontGroupbox.Text = My.Resources.Resource.FontForm_uiFontGroupbox
      uiFontStyleGroupbox.Text = My.Resources.Resource.FontForm_uiFontStyleGroupbox
      uiFontEffectsGroupbox.Text = My.Resources.Resource.FontForm_uiFontEffectsGroupbox
      uiFontEffectsStrikeoutCheckbox.Text = My.Resources.Resource.FontForm_uiFontEffectsStrikeoutCheckbox
      uiFontEffectsUnderlineCheckbox.Text = My.Resources.Resource.FontForm_uiFontEffectsUnderlineCheckbox
      uiFontSizeGroupbox.Text = My.Resources.Resource.FontForm_uiFontSizeGroupbox
      uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK
      uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
   End Sub

   Private Sub TweakTheme()
      ' Only the Black and Silver themes change colors; every other theme keeps the designer
      ' colors.
      Select Case Helper.ConfigurationSettings.SelectedTheme
         Case Helper.MirTheme.Black
            uiFontEffectsStrikeoutCheckbox.ForeColor = Color.White
            uiFontEffectsUnderlineCheckbox.ForeColor = Color.White
            uiFontPreviewControl.BackColor = Color.FromArgb(255, 232, 232, 232)
         Case Helper.MirTheme.Silver
            uiFontPreviewControl.BackColor = Color.FromArgb(255, 232, 232, 232)
      End Select

      ' The preview's solid fill takes the list's text color, so the preview text matches the
      ' current theme.
      Dim previewFill As New RennoRix.Fill
      previewFill.Style = Fill.FillStyle.Solid
      previewFill.ColorOne = uiFontNameRadListControl.ForeColor
      uiFontPreviewControl.SelectedFill = previewFill
   End Sub

   ''' <summary>
   ''' A fresh TextFont with only FontName set is used, so all its other properties stay at
   ''' TextFont's defaults.
   ''' </summary>
   Private Sub UpdatePreviewFont()
      Dim previewFont As New RennoRix.TextFont
      previewFont.FontName = CType(uiFontNameRadListControl.SelectedValue, String)
      uiFontPreviewControl.SelectedText = previewFont.FontName
      uiFontPreviewControl.SelectedFont = previewFont
   End Sub

   ''' <summary>
   ''' A family is listed only if GetFirstSupportedFontStyle does not throw. If no listed family
   ''' matches theSelectedFont.FontName and that name is not empty, selectedIndex stays -1 and the
   ''' list has no selection.
   ''' </summary>
   Private Sub LoadFontNameList(ByVal theListControl As RadListControl, ByVal theSelectedFont As TextFont)
      theListControl.Items.Clear()

      Dim fontCollection As New InstalledFontCollection()
      Dim selectedIndex As Integer = -1

      For Each fontFamilyToCheck As FontFamily In fontCollection.Families
         Dim isSupported As Boolean = True
         Dim supportedFontStyle As FontStyle = FontStyle.Regular

         Try
            supportedFontStyle = GetFirstSupportedFontStyle(fontFamilyToCheck.Name)
         Catch ex As ArgumentException
            isSupported = False
         End Try

         If isSupported = True Then
            Dim fontItem As New RadListDataItem(fontFamilyToCheck.Name)
            fontItem.Value = fontFamilyToCheck.Name
            fontItem.Text = fontFamilyToCheck.Name

            theListControl.Items.Add(fontItem)

            ' The index is read after Add, so it is the item's real position in the list.
            Dim fontItemIndexInCombo As Integer = theListControl.Items.IndexOf(fontItem)

            If theSelectedFont.FontName = fontFamilyToCheck.Name Then
               selectedIndex = fontItemIndexInCombo
            End If
         End If
      Next
      fontCollection.Dispose()

      'for when there is no valid FontName defined (new Font created_ then select 1st item in list
      If theSelectedFont.FontName = "" Then
         If theListControl.Items.Count > 0 Then
            selectedIndex = 0
         End If
      End If
      theListControl.SelectedIndex = selectedIndex
   End Sub

   ''' <summary>
   ''' Tries Regular, Bold, Italic, then Bold+Italic at size 12, disposing each Font at once, and
   ''' returns the first style that constructs. LoadFontNameList uses the call only to learn whether
   ''' it throws.
   ''' </summary>
   Private Function GetFirstSupportedFontStyle(ByVal familyName As String) As FontStyle
      Dim previewFont As Font = Nothing

      Try
         previewFont = New Font(familyName, 12, FontStyle.Regular)
         previewFont.Dispose()
         Return FontStyle.Regular
      Catch ex As ArgumentException
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Bold)
         previewFont.Dispose()
         Return FontStyle.Bold
      Catch ex As ArgumentException
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Italic)
         previewFont.Dispose()
         Return FontStyle.Italic
      Catch ex As ArgumentException
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Bold Or FontStyle.Italic)
         previewFont.Dispose()
         Return FontStyle.Bold Or FontStyle.Italic
      Catch ex As ArgumentException
      End Try

      ' LoadFontNameList catches this ArgumentException and leaves the family out of the list.
      Throw New ArgumentException("Font does not support any of the standard font styles!")
   End Function

   ''' <summary>
   ''' Regular is 0, which is the value a Nothing or unset style converts to in FontForm_Load and
   ''' the OK handler.
   ''' </summary>
   Private Enum SelectableFontStyle
      Regular
      Bold
      Italic
      BoldItalic
   End Enum

   ''' <summary>
   ''' Each style and effect is probed by constructing a size-12 Font; an ArgumentException marks it
   ''' unsupported. Supported styles are added in the fixed order Regular, Bold, Italic, BoldItalic.
   ''' Example: a family that builds only Bold and Italic, with Regular preferred, gives two items;
   ''' indexToSelect stays 0, so Bold is selected.
   ''' </summary>
   Private Sub LoadFontStyleCombo(ByVal familyName As String, ByVal preferredFontStyle As SelectableFontStyle)
      Dim regularAllowed As Boolean = True
      Dim boldAllowed As Boolean = True
      Dim italicAllowed As Boolean = True
      Dim boldItalicAllowed As Boolean = True
      Dim previewFont As Font = Nothing

      Try
         previewFont = New Font(familyName, 12, FontStyle.Regular)
         previewFont.Dispose()
      Catch ex As ArgumentException
         regularAllowed = False
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Bold)
         previewFont.Dispose()
      Catch ex As ArgumentException
         boldAllowed = False
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Italic)
         previewFont.Dispose()
      Catch ex As ArgumentException
         italicAllowed = False
      End Try

      Try
         previewFont = New Font(familyName, 12, FontStyle.Bold Or FontStyle.Italic)
         previewFont.Dispose()
      Catch ex As ArgumentException
         boldItalicAllowed = False
      End Try

      ' The underline and strikeout checkboxes are enabled here per family, and the OK handler
      ' reads these Enabled states.
      Try
         previewFont = New Font(familyName, 12, FontStyle.Underline)
         previewFont.Dispose()
         uiFontEffectsUnderlineCheckbox.Enabled = True
      Catch ex As ArgumentException
         uiFontEffectsUnderlineCheckbox.Enabled = False
      End Try
      Try
         previewFont = New Font(familyName, 12, FontStyle.Strikeout)
         previewFont.Dispose()
         uiFontEffectsStrikeoutCheckbox.Enabled = True
      Catch ex As ArgumentException
         uiFontEffectsStrikeoutCheckbox.Enabled = False
      End Try

      uiFontStyleComboBox.Items.Clear()
      ' Defaults to 0, so the first offered style is chosen when the preferred one is missing.
      Dim indexToSelect As Integer = 0
      Dim itemIndex As Integer = -1

      If regularAllowed = True Then
         Dim regularItem As New RadListDataItem(My.Resources.Resource.FontForm_FontStyle_Regular)
         regularItem.Value = SelectableFontStyle.Regular
         uiFontStyleComboBox.Items.Add(regularItem)
         itemIndex = uiFontStyleComboBox.Items.IndexOf(regularItem)
         If preferredFontStyle = SelectableFontStyle.Regular Then indexToSelect = itemIndex
      End If

      If boldAllowed = True Then
         Dim boldItem As New RadListDataItem(My.Resources.Resource.FontForm_FontStyle_Bold)
         boldItem.Value = SelectableFontStyle.Bold
         uiFontStyleComboBox.Items.Add(boldItem)
         itemIndex = uiFontStyleComboBox.Items.IndexOf(boldItem)
         If preferredFontStyle = SelectableFontStyle.Bold Then indexToSelect = itemIndex
      End If

      If italicAllowed = True Then
         Dim italicItem As New RadListDataItem(My.Resources.Resource.FontForm_FontStyle_Italic)
         italicItem.Value = SelectableFontStyle.Italic
         uiFontStyleComboBox.Items.Add(italicItem)
         itemIndex = uiFontStyleComboBox.Items.IndexOf(italicItem)
         If preferredFontStyle = SelectableFontStyle.Italic Then indexToSelect = itemIndex
      End If

      If boldItalicAllowed = True Then
         Dim boldItalicItem As New RadListDataItem(My.Resources.Resource.FontForm_FontStyle_BoldItalic)
         boldItalicItem.Value = SelectableFontStyle.BoldItalic
         uiFontStyleComboBox.Items.Add(boldItalicItem)
         itemIndex = uiFontStyleComboBox.Items.IndexOf(boldItalicItem)
         If preferredFontStyle = SelectableFontStyle.BoldItalic Then indexToSelect = itemIndex
      End If

      ' A family that supports no style leaves the combo empty with no selection.
      If uiFontStyleComboBox.Items.Count > 0 Then
         uiFontStyleComboBox.SelectedIndex = indexToSelect
      Else
         uiFontStyleComboBox.SelectedIndex = -1
      End If
   End Sub

   Private Sub ConfigureHelp()
      ' F1 on the form opens the frmfont.html topic in the help file whose path Helper supplies.
      uiHelpProvider.HelpNamespace = Helper.GetHelpFilePath()
      uiHelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
      uiHelpProvider.SetHelpKeyword(Me, "frmfont.html")
   End Sub
End Class
