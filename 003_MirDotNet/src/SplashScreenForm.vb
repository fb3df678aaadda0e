Imports System.Globalization

Public NotInheritable Class SplashScreenForm

    Private Sub SplashForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FindScreenDisplayDpi()

        Dim cultureCode As String = ConvertLanguageMenuItemNameToCultureCode(ConfigurationSettings.SelectedLanguageToolKey)
        Dim culture As CultureInfo = New CultureInfo(cultureCode)
        ' The culture must be set before the label texts are read, or the resource lookups resolve
        ' in the previous UI culture.
        System.Threading.Thread.CurrentThread.CurrentUICulture = culture

        uiCopyrightLabel.Text = My.Resources.Resource.AboutForm_uiCopyrightLabel
        uiVersionLabel.Text = My.Resources.Resource.AboutForm_uiVersionLabel & Space(1) & My.Application.Info.Version.ToString

        'Correct location and size of controls if screen is set to non-standard dpi
        CorrectControlLocationAndSizeForNonStandardDpiDisplay(Me.Controls, Me.CurrentAutoScaleDimensions, False, True)

    End Sub

    Private Sub FindScreenDisplayDpi()
        Using screenGraphics As Graphics = Me.CreateGraphics
            ScreenDisplayXDpi = screenGraphics.DpiX
            ScreenDisplayYDpi = screenGraphics.DpiY
        End Using
    End Sub


End Class
