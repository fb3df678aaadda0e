''' <summary>
''' A dialog that shows a caught exception with a plain-text diagnostic report, and lets the user
''' copy the report, open a mail message to support, or reset the settings. The caller sets
''' TheException before showing the form. The Shown handler then localizes the controls, adjusts
''' colors for the theme, builds the report in four separately guarded sections (software, machine,
''' main exception, inner exception) and puts it in the textbox. Each section has its own Try, so a
''' failure in one adds a short note and the later sections are still built.
''' </summary>
Friend Class ErrorForm


    Private _theException As Exception
    ''' <summary>
    ''' The field is read only once, when the form is first shown, so the property must be set
    ''' before Show or ShowDialog; changing it afterwards does not rebuild the report.
    ''' </summary>
    Public Property TheException() As Exception
        Get
            Return _theException
        End Get
        Set(ByVal value As Exception)
            _theException = value
        End Set
    End Property

    Private Sub uiOkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiOkButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: ResourceForm sets the localized captions first, and TweakTheme then
    ''' recolors the link label for the active theme.
    ''' </summary>
    Private Sub ErrorForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ResourceForm()

        TweakTheme()

        uiSupportEmailLinklabel.Text = "<html><u><b>" & Helper.SupportEmailAddress & "</b></u>"


        Dim theErrorMessage As String = ""


        ' Software section. Note that this uses Application.ProductVersion, while the mail subject
        ' further down uses the assembly version, so the two strings can differ.
        Try


            theErrorMessage &= "Software Information: " & vbNewLine & vbNewLine


            theErrorMessage &= "Application: Multiple Image Resizer .NET" & vbNewLine


            theErrorMessage &= "Version: " & Application.ProductVersion.ToString() & vbNewLine


            If Helper.EnableMultiCoreCpuProcessing = True Then
                theErrorMessage &= "Multi-Core Processing Enabled: Yes" & vbNewLine & vbNewLine
            Else
                theErrorMessage &= "Multi-Core Processing Enabled: No" & vbNewLine & vbNewLine
            End If
        Catch ex As Exception
            theErrorMessage &= "Failed to load software information an error was detected whilst retrieving the information!" & vbNewLine & vbNewLine
        End Try

        Try

            theErrorMessage &= "Machine Information: " & vbNewLine & vbNewLine


            theErrorMessage &= "Operating System Name: " & My.Computer.Info.OSFullName & vbNewLine
            theErrorMessage &= "Operating System Platform: " & My.Computer.Info.OSPlatform & vbNewLine
            theErrorMessage &= "Operating System Version: " & My.Computer.Info.OSVersion & vbNewLine

            ' This reports whether the operating system is 64-bit, not whether this process runs
            ' as 64-bit.
            If Environment.Is64BitOperatingSystem = True Then
                theErrorMessage &= "Operating System Is 64 Bit: Yes" & vbNewLine
            Else
                theErrorMessage &= "Operating System Is 64 Bit: No" & vbNewLine
            End If

            ' Numbers are formatted with the user's current culture, so digit grouping follows
            ' their locale; the memory figures from My.Computer.Info are byte counts.
            theErrorMessage &= "Processor Count: " & Helper.GetProcessorCount().ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Total Physical Memory: " & My.Computer.Info.TotalPhysicalMemory.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Total Virtual Memory: " & My.Computer.Info.TotalVirtualMemory.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Available Physical Memory: " & My.Computer.Info.AvailablePhysicalMemory.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Available Virtual Memory: " & My.Computer.Info.AvailableVirtualMemory.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Display Width: " & My.Computer.Screen.Bounds.Width.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Display Height: " & My.Computer.Screen.Bounds.Height.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine
            theErrorMessage &= "Display Bits Per Pixel: " & My.Computer.Screen.BitsPerPixel.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & vbNewLine
        Catch ex As Exception
            theErrorMessage &= "Failed to load machine information an error was detected whilst retrieving the information!" & vbNewLine & vbNewLine

        End Try


        ' Main exception section. The stack trace is appended without trailing newlines; the inner
        ' section adds its own leading blank lines to separate the two. In VB a Nothing Source or
        ' StackTrace concatenates as an empty string.
        Try

            theErrorMessage &= "Error Message:" & vbNewLine & vbNewLine
            theErrorMessage &= _theException.Message & vbNewLine & vbNewLine
            theErrorMessage &= "Error Source:" & vbNewLine & vbNewLine
            theErrorMessage &= _theException.Source & vbNewLine & vbNewLine
            theErrorMessage &= "Error Stack Trace:" & vbNewLine & vbNewLine
            theErrorMessage &= _theException.StackTrace

        Catch ex As Exception
            theErrorMessage &= "Failed to load the main exception!" & vbNewLine & vbNewLine
        End Try


        Try

            ' Only one level of inner exception is reported; exceptions nested deeper than that
            ' are not shown.
            If _theException.InnerException IsNot Nothing Then

                theErrorMessage &= vbNewLine & vbNewLine & "Inner Error Message:" & vbNewLine & vbNewLine
                theErrorMessage &= _theException.InnerException.Message & vbNewLine & vbNewLine
                theErrorMessage &= "Inner Error Source:" & vbNewLine & vbNewLine
                theErrorMessage &= _theException.InnerException.Source & vbNewLine & vbNewLine
                theErrorMessage &= "Inner Error Stack Trace:" & vbNewLine & vbNewLine
                theErrorMessage &= _theException.InnerException.StackTrace & vbNewLine & vbNewLine

            End If


        Catch ex As Exception
            theErrorMessage &= "Failed to load the inner exception!" & vbNewLine & vbNewLine
        End Try



        ' The textbox always ends up with at least the section headers or failure notes, so the
        ' copy button never sets empty text.
        uiErrorMessageTextbox.Text = theErrorMessage
    End Sub


    Private Sub TweakTheme()
        Dim theTheme As Helper.MirTheme = Helper.ConfigurationSettings.SelectedTheme

        ' Only the Black theme needs an adjustment, giving the link label white text; every other
        ' theme keeps the designer color.
        Select Case theTheme
            Case Helper.MirTheme.Black
                uiSupportEmailLinklabel.ForeColor = Color.White
        End Select
    End Sub

    Private Sub uiCopyErrorToClipboardButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiCopyErrorToClipboardButton.Click
        Clipboard.SetText(uiErrorMessageTextbox.Text)
    End Sub

    Private Sub uiSupportEmailLinklabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiSupportEmailLinklabel.Click
        Dim theParameters As String = ""

        theParameters = "mailto:" & Helper.SupportEmailAddress

        theParameters &= "?"

        theParameters &= "subject=Error Report - Multiple Image Resizer .NET " & My.Application.Info.Version.ToString()


        Helper.StartExternalProcessByFileName(theParameters, True, True, Helper.SupportEmailAddress)


    End Sub

    ''' <summary>
    ''' Only Yes proceeds; No and Cancel both leave the settings untouched and the dialog open.
    ''' </summary>
    Private Sub uiRestoreDefaultSettingsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiRestoreDefaultSettingsButton.Click

        If MessageBox.Show(My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message1 & vbNewLine & vbNewLine & My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message2 & vbNewLine & vbNewLine & My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsConfirmation_Message3, My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsConfirmation_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The helper reports success as a Boolean, and either outcome is shown to the user in
            ' a message box.
            If Helper.ResetSoftwareToFactoryDefaults() = True Then

                MessageBox.Show(My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsSuccess_Message, "Multiple Image Resizer .NET...", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                MessageBox.Show(My.Resources.Resource.zm4ErrorForm_RestoreDefaultSettingsFailed_Message, "Multiple Image Resizer .NET...", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

            ' The dialog closes after a reset attempt whether or not it succeeded.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Replaces every visible caption with a string from the resource file, so the dialog follows
    ''' the application's localization. It runs from the Shown handler, after the designer has set
    ''' the defaults.
    ''' </summary>
    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.ErrorForm_Text

        uiErrorLabel1.Text = My.Resources.Resource.ErrorForm_uiErrorLabel1

        uiErrorLabel2.Text = My.Resources.Resource.ErrorForm_uiErrorLabel2

        uiErrorLabel3.Text = My.Resources.Resource.ErrorForm_uiErrorLabel3

        uiCopyErrorToClipboardButton.Text = My.Resources.Resource.ErrorForm_uiCopyErrorToClipboardButton

        uiOkButton.Text = My.Resources.Resource.StandardButtonText_OK

        uiEmailLabel.Text = My.Resources.Resource.ErrorForm_uiEmailLabel


        uiRestoreDefaultSettingsButton.Text = My.Resources.Resource.zm4ErrorForm_uiRestoreDefaultSettingsButton

    End Sub

End Class
