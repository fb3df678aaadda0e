Imports Telerik.WinControls.UI
Imports Telerik.WinControls


''' <summary>
''' All state here is shared for the whole process. Only the configuration object is read from and
''' written to disk by this class. The last-folder, update and DPI values are kept in memory only.
''' </summary>
Friend NotInheritable Class Helper
    ' Provides shared methods for specific common tasks within the MIR .NET software

#Region "Constants"

    ' Constants for default extensions for file operations such as opening and saving

#Region "Default file extensions"

    Public Const MirWindowLayoutDefaultFileExtenstion As String = ".mir4w"
    Public Const MirProfileDefaultFileExtenstion As String = ".mir4p"
    Public Const MirConfigurationDefaultFileExtenstion As String = ".mir4s"
    Public Const MirScriptingImageListFileDefaultFileExtenstion As String = ".txt"
    Public Const MirScriptingScriptFileDefaultFileExtenstion As String = ".txt"

#End Region

#End Region

#Region "Shared Public Properties"

    Private Shared _configurationSettings As MirConfiguration.Configuration
    Private Shared _lastFolderForAddImages As String = ""
    Private Shared _currentProfileFileName As String = ""
    Private Shared _lastFolderForOpenedSavedProfile As String = ""
    Private Shared _lastFolderForOpenedSavedWindowsLayout As String = ""
    Private Shared _lastFolderForSavedScriptingExport As String = ""
    Private Shared _enableMultiCoreCpuProcessing As Boolean = True
    ''' <summary>
    ''' The setter stores any value. No range is enforced here.
    ''' </summary>
    Private Shared _maximumParallelImagesForProcessing As Integer = 4
    Private Shared _onShutDownPerformUpdate As Boolean = False
    Private Shared _onShutDownDownloadedUpdateZipPath As String = ""
    ''' <summary>
    ''' Both axes start at 96, so IsScreenDisplayAt96Dpi is True until a different DPI is set.
    ''' </summary>
    Private Shared _screenDisplayXDpi As Single = 96.0F
    Private Shared _screenDisplayYDpi As Single = 96.0F

    ' Specifies the last folder where one or more images were added by the end-user in the MIR .NET software
    Public Shared Property LastFolderForAddImages() As String
        Get
            ' An empty value means "not set", so assigning "" restores the Documents default. The
            ' getter never returns an empty string.
            If _lastFolderForAddImages = "" Then
                Return GetSpecialFolder(SpecialFolder.MyDocuments)
            Else
                Return _lastFolderForAddImages
            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForAddImages = value
        End Set
    End Property

    ' Specifies the name of the current MIR .Net profile file if the end-user opened an existing MIR .NET profile or the end-user performed a File, Save As... and specified a new MIR .NET profile file name
    Public Shared Property CurrentProfileFileName() As String
        Get
            Return _currentProfileFileName
        End Get
        Set(ByVal value As String)
            _currentProfileFileName = value
        End Set
    End Property

    ' Specified the last folder where the end-user opened a saved MIR .NET profile
    Public Shared Property LastFolderForOpenedSavedProfile() As String
        Get
            ' The default is the Profiles sub-folder, which the getter creates if it is missing.
            If _lastFolderForOpenedSavedProfile = "" Then
                Return GetSpecialFolder(SpecialFolder.[Profiles])
            Else
                Return _lastFolderForOpenedSavedProfile
            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForOpenedSavedProfile = value
        End Set
    End Property

    ' Specified the last folder where the end-user opened a saved MIR .NET window layout
    Public Shared Property LastFolderForOpenedSavedWindowLayout() As String
        Get
            If _lastFolderForOpenedSavedWindowsLayout = "" Then
                Return GetSpecialFolder(SpecialFolder.WindowLayouts)
            Else
                Return _lastFolderForOpenedSavedWindowsLayout
            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForOpenedSavedWindowsLayout = value
        End Set
    End Property

    ' Specified the last folder where the end-user saved an exported scripting command or command sequence file
    Public Shared Property LastFolderForSavedScriptingExport() As String
        Get
            If _lastFolderForSavedScriptingExport = "" Then
                Return GetSpecialFolder(SpecialFolder.MyDocuments)
            Else
                Return _lastFolderForSavedScriptingExport
            End If
        End Get
        Set(ByVal value As String)
            _lastFolderForSavedScriptingExport = value
        End Set
    End Property

    ' Gets the standard file name for the MIR .NET software window layout that is saved when the software is closed
    Public Shared ReadOnly Property SavedWindowLayoutOnCloseFile() As String
        Get
            ' Resolves to the Config sub-folder, for example "...\Config\SavedOnClose.mir4w". The
            ' profile shares the base name and differs only by extension.
            Dim fileName As String = GetSpecialFolder(SpecialFolder.Config)
            fileName &= "SavedOnClose" & MirWindowLayoutDefaultFileExtenstion
            Return fileName
        End Get
    End Property

    ' Gets the standard file name for the MIR .NET software profile that is saved when the software is closed
    Public Shared ReadOnly Property SavedProfileOnCloseFile() As String
        Get
            Dim fileName As String = GetSpecialFolder(SpecialFolder.Config)
            fileName &= "SavedOnClose" & MirProfileDefaultFileExtenstion
            Return fileName
        End Get
    End Property

    ' Gets the standard file name for the MIR .NET software configuration settings file
    Public Shared ReadOnly Property ApplicationConfigurationFile() As String
        Get
            Dim fileName As String = GetSpecialFolder(SpecialFolder.Config)
            fileName &= "Config" & MirConfigurationDefaultFileExtenstion
            Return fileName
        End Get
    End Property

    ' Gets the email address to use when sending support requests by email
    Public Shared ReadOnly Property SupportEmailAddress() As String
        Get
            Return "support@vendor.example"
        End Get
    End Property

    ' Gets the MIR .NET configuration settings specific to this computer
    Public Shared ReadOnly Property ConfigurationSettings() As MirConfiguration.Configuration
        Get
            Return Helper._configurationSettings
        End Get
    End Property

    ' Determines if multi-core CPU processing is enabled for this computer
    Public Shared Property EnableMultiCoreCpuProcessing() As Boolean
        Get
            Return Helper._enableMultiCoreCpuProcessing
        End Get
        Set(ByVal value As Boolean)
            Helper._enableMultiCoreCpuProcessing = value
        End Set
    End Property

    ' Determines the maximum number of images that can be processed at one time in parallel processess (1 to 64 images)
    Public Shared Property MaximumParallelImagesForProcessing() As Integer
        Get
            Return Helper._maximumParallelImagesForProcessing
        End Get
        Set(ByVal value As Integer)
            Helper._maximumParallelImagesForProcessing = value
        End Set
    End Property

    ' Gets or sets the value determining if the software should perform an software update when the software is shut down
    Public Shared Property OnShutDownPerformUpdate() As Boolean
        Get
            Return _onShutDownPerformUpdate
        End Get
        Set(ByVal value As Boolean)
            _onShutDownPerformUpdate = value
        End Set
    End Property

    ' Gets or sets the path for the software update zip file that was downloaded that will be used if the software should perform an automatic software update when the software is shut down
    Public Shared Property OnShutDownDownloadedUpdateZipPath() As String
        Get
            Return _onShutDownDownloadedUpdateZipPath
        End Get
        Set(ByVal value As String)
            _onShutDownDownloadedUpdateZipPath = value
        End Set
    End Property

    ' Gets if the current screen display is at 96 dpi on both the x and y axes
    Public Shared ReadOnly Property IsScreenDisplayAt96Dpi() As Boolean
        Get
            If _screenDisplayXDpi = 96.0F And _screenDisplayYDpi = 96.0F Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ' Gets or sets the current screen display dpi that is in use by the current screen display on the x-axis
    Public Shared Property ScreenDisplayXDpi() As Single
        Get
            Return _screenDisplayXDpi
        End Get
        Set(ByVal value As Single)
            _screenDisplayXDpi = value
        End Set
    End Property

    ' Gets or sets the current screen display dpi that is in use by the current screen display on the y-axis
    Public Shared Property ScreenDisplayYDpi() As Single
        Get
            Return _screenDisplayYDpi
        End Get
        Set(ByVal value As Single)
            _screenDisplayYDpi = value
        End Set
    End Property

#End Region

#Region "Public Enumerations"

    ' Specifies standard Windows special folder names with two additional folders specific to this software
    Public Enum SpecialFolder
        ApplicationPath = 0          ' Specifies the current startup application path for the main MIR .NET software
        MyDocuments = 1              ' Specifies the current logged on Windows user's Documents folder
        AllUsersApplicationDataFolder = 2   ' Specifies the Windows All Users\Application Data folder for saving application data
        CurrentUserApplicationDataFolder = 3    ' Specifies the Windows current logged on user's \Application Data folder for saving application data
        [Profiles] = 4                  ' Specifies the standard Windows location for saving MIR .NET profiles
        [WindowLayouts] = 5             ' Specifies the standard Windows location for saving MIR .NET window layouts
        Updates = 6                     ' Specifies the standard Windows location for downloaded software updates (not backup folder)
        Config = 7                      ' Specifies the location where the MIR .NET configuration is saved
    End Enum

    ' Specifies the three standard MIR themes
    Public Enum MirTheme
        Blue = 0
        Black = 1
        Silver = 2
    End Enum

#End Region

#Region "Public Shared Methods (Full .Net Edition)"

    ' Gets the specified special folder (includes standard Windows special folders plus the MIR specific special folders)
    Public Shared Function GetSpecialFolder(ByVal folderType As SpecialFolder, Optional ByVal createIfDoesNotExist As Boolean = True) As String
        ' This is the full .Net edition Framework and therefore additional special folders are utilized

        ' No error events are thrown; and an empty string returned in the event of an error

        Dim isSub As Boolean = False    ' Sub-folder of the main MIR .Net folder
        Dim folder As String = ""
        Dim appPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        ' The trailing backslash lets the help file name and other names be appended directly.
        If appPath.EndsWith("\") = False Then
            appPath &= "\"
        End If
        Dim myDocsPath As String = ""
        Try
            ' If the Documents folder cannot be resolved, the application folder is used, so
            ' MyDocuments and the defaults that rely on it still get a usable path.
            myDocsPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If myDocsPath.EndsWith("\") = False Then
                myDocsPath &= "\"
            End If
        Catch ex As Exception
            myDocsPath = appPath
        End Try

        Select Case folderType

            Case SpecialFolder.ApplicationPath
                folder = appPath

            Case SpecialFolder.MyDocuments
                folder = myDocsPath

            Case SpecialFolder.AllUsersApplicationDataFolder
                folder = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
                ' As the version number is on the path, we need to remove it as they get used by other developers

                Dim removeStr As String = My.Application.Info.Version.ToString
                ' Remove the version number, if exists
                folder = folder.Remove(folder.Length - removeStr.Length, removeStr.Length)

            Case SpecialFolder.CurrentUserApplicationDataFolder
                folder = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
                ' As the version number is on the path, we need to remove it as they get used
                Dim removeStr As String = My.Application.Info.Version.ToString
                ' Remove the version number, if exists
                folder = folder.Remove(folder.Length - removeStr.Length, removeStr.Length)

            Case SpecialFolder.[Profiles]
                ' The recursive call returns the base folder already ending in "\", so the
                ' sub-folder name is appended without a separator.
                folder = GetSpecialFolder(SpecialFolder.CurrentUserApplicationDataFolder) & "Profiles"
                isSub = True

            Case SpecialFolder.[WindowLayouts]
                folder = GetSpecialFolder(SpecialFolder.CurrentUserApplicationDataFolder) & "WindowLayouts"
                isSub = True

            Case SpecialFolder.Updates
                folder = GetSpecialFolder(SpecialFolder.CurrentUserApplicationDataFolder) & "Updates"
                isSub = True

            Case SpecialFolder.Config
                folder = GetSpecialFolder(SpecialFolder.CurrentUserApplicationDataFolder) & "Config"
                isSub = True

        End Select

        ' Ensure folder path ends with \
        If folder.EndsWith("\") = False Then
            ' Every result ends in "\" so callers can append a file name directly. An undefined
            ' folderType leaves folder empty, and the result is then just "\".
            folder &= "\"
        End If

        ' Check if need to take further action to create the directory if it does not exist
        If isSub = True And createIfDoesNotExist = True Then
            Try
                If System.IO.Directory.Exists(folder) = False Then
                    System.IO.Directory.CreateDirectory(folder)
                End If
            Catch
                ' Ignore any errors, if the sub-directory will be created by the calling software if it needs to
            End Try
        End If

        Return folder

    End Function

    ' Determines if the specified special folder exists
    Public Shared Function SpecialFolderExists(ByVal folderType As SpecialFolder) As Boolean

        Dim name As String = GetSpecialFolder(folderType)
        ' For the sub-folders, GetSpecialFolder has already tried to create the folder, so False
        ' here means that creation failed.
        Return System.IO.Directory.Exists(name)

    End Function

    ' Creates the specified special folder
    Public Shared Function CreateSpecialFolder(ByVal folderType As SpecialFolder) As Boolean

        ' Other exception types from CreateDirectory are not caught and reach the caller. A folder
        ' that already exists returns True without any attempt.
        Dim name As String = GetSpecialFolder(folderType)
        If System.IO.Directory.Exists(name) = False Then
            Try
                System.IO.Directory.CreateDirectory(name)
            Catch ex As ArgumentException
                Return False
            Catch ex As System.IO.IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            Catch ex As NotSupportedException
                Return False
            End Try
        End If
        Return True

    End Function

    ' Gets the size of a file in bytes
    Public Shared Function GetFileSize(ByVal fileName As String, ByRef size As Integer) As Boolean

        Try
            If System.IO.File.Exists(fileName) Then
                Dim fi As System.IO.FileInfo = New System.IO.FileInfo(fileName)
                ' size is written only when True is returned. On False the caller's value is left
                ' unchanged.
                size = System.Convert.ToInt32(fi.Length)
                fi = Nothing
                Return True
            Else
                Return False
            End If
        Catch ex As ArgumentException
            Return False
        Catch ex As Security.SecurityException
            Return False
        Catch ex As UnauthorizedAccessException
            Return False
        Catch ex As System.IO.PathTooLongException
            Return False
        Catch ex As OverflowException
            Return False
        Catch ex As NotSupportedException
            Return False
        End Try

    End Function

    ' Validates a numeric field to ensure they are complete and contain valid values as needed (also shows error provider message)
    Public Shared Sub ValidateNumericTextBox(ByVal theTextBox As RadTextBox, ByVal theErrorProvider As ErrorProvider, ByVal numberGreaterThanZero As Boolean)

        ' Exit if no text box control is provided
        If theTextBox Is Nothing Then Exit Sub

        ' Exit if no error provider control is provided
        If theErrorProvider Is Nothing Then Exit Sub

        ' Exit if the control is not enabled as it does not need to be validated
        If theTextBox.Enabled = False Then
            ' Clears any message left from an earlier check, so a disabled box never keeps showing
            ' an error.
            theErrorProvider.SetError(theTextBox, "")
            Exit Sub
        End If

        'Check to ensure a value has been entered
        If theTextBox.Text.Trim = "" Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumber)
            Exit Sub
        End If

        'Convert and capture any errors
        Dim numValue As Integer = -1
        Try
            ' Invariant culture makes parsing independent of the user's regional settings. Input
            ' such as "1.5" or "12a" throws FormatException and shows the enter-number message.
            numValue = Convert.ToInt32(theTextBox.Text.Trim, System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As FormatException
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumber)
            Exit Sub
        Catch ex As OverflowException
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumber)
            Exit Sub
        End Try

        ' Ensure the number is greater than zero
        If numberGreaterThanZero And numValue <= 0 Then
            theErrorProvider.SetError(theTextBox, My.Resources.Resource.ErrorProvider_Message_EnterNumberGreaterThanZero)
            Exit Sub
        End If

        ' Otherwise, clear the error message and continue (also set error message to empty if a outer container, such as GroupBox control is not enabled)
        theErrorProvider.SetError(theTextBox, "")

    End Sub

    ' Gets the full file path of the MIR .NET help file
    Public Shared Function GetHelpFilePath() As String
        Dim helpFile As String = GetSpecialFolder(SpecialFolder.ApplicationPath)
        ' The help file is expected beside the executable, not in a data folder.
        helpFile &= "MIRDotNet.chm"
        Return helpFile
    End Function

    ' Loads the MIR .NET host computer specific configuration settings
    Public Shared Sub LoadMirConfiguration()
        Try
            ' Any load failure falls back to a new default Configuration, so ConfigurationSettings
            ' is not Nothing after this call. Before the first call it returns Nothing.
            Helper._configurationSettings = MirConfiguration.Configuration.LoadConfiguration(ApplicationConfigurationFile, False)
        Catch ex As Exception
            Helper._configurationSettings = New MirConfiguration.Configuration()
        End Try
    End Sub

    ' Save the user changed MIR .NET host computer specific configuration settings
    Public Shared Sub SaveMirConfiguration()
        Try
            ' Save failures are swallowed, so the caller gets no indication that the settings were
            ' not written.
            MirConfiguration.Configuration.SaveConfiguration(ApplicationConfigurationFile, False, Helper._configurationSettings)
        Catch ex As Exception
            ' Ignore save errors
        End Try
    End Sub

    ' Resets the software to is factory default settings
    Public Shared Function ResetSoftwareToFactoryDefaults() As Boolean

        ' Deletes the current configuration file (in settings location) as well as all save profile and window position saves

        ' When the software is next restarted, the default software settings will automatically be used

        Dim allFilesSuccessfullyDeleted As Boolean = True
        Dim fileName As String = ""
        ' Each file is tried on its own, so one failed delete does not stop the others. A file
        ' that does not exist counts as success.
        For i As Integer = 1 To 3
            Select Case i
                Case 1
                    fileName = SavedProfileOnCloseFile
                Case 2
                    fileName = SavedWindowLayoutOnCloseFile
                Case 3
                    fileName = ApplicationConfigurationFile
            End Select
            Try
                If System.IO.File.Exists(fileName) Then
                    System.IO.File.Delete(fileName)
                End If
            Catch ex As Exception
                allFilesSuccessfullyDeleted = False
            End Try
        Next
        ' False when at least one existing file could not be deleted.
        Return allFilesSuccessfullyDeleted

    End Function

    ' Starts the default application for a particular file name or process name
    Public Shared Function StartExternalProcessByFileName(ByVal fileName As String, ByVal showErrorMessage As Boolean, Optional ByVal isMailTo As Boolean = False, Optional ByVal emailAddress As String = "") As Boolean

        ' emailAddress parameter is used to display in an error message

        Try
            ' Passing a URL or a "mailto:" string lets the shell open the default browser or mail
            ' program. isMailTo only selects which error message is shown.
            Process.Start(fileName)
            Return True
        Catch ex As Exception

            If showErrorMessage = True Then
                If isMailTo Then
                    ' emailAddress is used only in this message. It is shown so the user can write
                    ' to it by hand.
                    MessageBox.Show(My.Resources.Resource.zm4helper_StartExternalProcessEmailError_Message1 & ControlChars.CrLf & ControlChars.CrLf & My.Resources.Resource.zm4helper_StartExternalProcessEmailError_Message2 & ControlChars.CrLf & ControlChars.CrLf & emailAddress, My.Resources.Resource.zm4helper_StartExternalProcessEmailError_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(My.Resources.Resource.zm4helper_StartExternalProcessWebError_Message1 & ControlChars.CrLf & ControlChars.CrLf & My.Resources.Resource.zm4helper_StartExternalProcessWebError_Message2 & ControlChars.CrLf & ControlChars.CrLf & fileName, My.Resources.Resource.zm4helper_StartExternalProcessWebError_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            Return False
        End Try

    End Function

    ' Gets the number of current user available processors (or CPU's if single core)
    Public Shared Function GetProcessorCount() As Integer

        ' Falls back to 1 so callers that size parallel work from this value always get at least
        ' one.
        Dim processors As Integer = 1
        Try
            processors = Environment.ProcessorCount
        Catch ex As Exception
            processors = 1
        End Try
        Return processors

    End Function

    ' Perform an optimized full garbage collection on all computer generations of memory
    Public Shared Sub ForceOptimizedFullGarbageCollection()
        ' Optimized mode lets the runtime skip the collection. The later full Collect reclaims
        ' objects that became unreachable only after their finalizers ran.
        GC.Collect(GC.MaxGeneration, GCCollectionMode.Optimized)
        GC.WaitForPendingFinalizers()
        GC.Collect()
    End Sub

    ' Maps the specified language menu item name to the corresponding culture code
    Public Shared Function ConvertLanguageMenuItemNameToCultureCode(ByVal menuItemName As String) As String

        ' Only the language menu item name shall be passed to this function (not the menu item locale code)

        ' Empty string is return if the language menu item name is not recognized

        Dim cultureCode As String = ""

        ' Matching is case-sensitive on the exact control name. Any other name returns "".
        Select Case menuItemName

            Case "uiLanguageEnglishTool"
                cultureCode = "en"
            Case "uiLanguageSpanishTool"
                cultureCode = "es"
            Case "uiLanguageDutchTool"
                cultureCode = "nl"
            Case "uiLanguageDanishTool"
                cultureCode = "da"
            Case "uiLanguageFrenchTool"
                cultureCode = "fr"
            Case "uiLanguagePortugueseTool"
                cultureCode = "pt"
            Case "uiLanguageCzechTool"
                cultureCode = "cs"
            Case "uiLanguageGalicianTool"
                cultureCode = "gl"
            Case "uiLanguageGermanTool"
                cultureCode = "de"
            Case "uiLanguageItalianTool"
                cultureCode = "it"
            Case "uiLanguageHungarianTool"
                cultureCode = "hu"
            Case "uiLanguageSwedishTool"
                cultureCode = "sv"
            Case "uiLanguageBulgarianTool"
                cultureCode = "bg"
            Case "uiLanguageGreekTool"
                cultureCode = "el"
            Case "uiLanguageCatalanTool"
                cultureCode = "ca"
            Case "uiLanguagePolishTool"
                cultureCode = "pl"
            Case "uiLanguageTurkishTool"
                cultureCode = "tr"
            Case "uiLanguageArabicTool"
                cultureCode = "ar"
            Case "uiLanguageChineseTraditionalTool"
                ' A neutral script culture rather than a region such as Taiwan, so the resources
                ' resolve for any Traditional Chinese region.
                cultureCode = "zh-Hant"
            Case "uiLanguageRussianTool"
                cultureCode = "ru"
            Case "uiLanguageUkrainianTool"
                cultureCode = "uk"

        End Select

        Return cultureCode

    End Function

    ' Corrects the controls and specified child controls locations and size to account for non-standard screen DPI settings
    Public Shared Sub CorrectControlLocationAndSizeForNonStandardDpiDisplay(ByVal theControls As Control.ControlCollection, ByVal currentAutoScaleDimensions As System.Drawing.SizeF, Optional ByVal adjustSizeOnly As Boolean = False, Optional ByVal adjustWidth As Boolean = True)
        ' Standard auto scale dimensions for 96 dpi display: 6 x 13

        For Each ctrl As Control In theControls
            ' Only the controls directly in this collection are adjusted. Their own child controls
            ' are not visited.
            CorrectControlLocationAndSizeForNonStandardDpiDisplay(ctrl, currentAutoScaleDimensions, adjustSizeOnly, adjustWidth)
        Next ctrl

    End Sub

    ' Corrects the control and specified child controls locations and size to account for non-standard screen DPI settings
    Public Shared Sub CorrectControlLocationAndSizeForNonStandardDpiDisplay(ByVal theControl As Control, ByVal currentAutoScaleDimensions As System.Drawing.SizeF, Optional ByVal adjustSizeOnly As Boolean = False, Optional ByVal adjustWidth As Boolean = True)
        ' Standard auto scale dimensions for 96 dpi display: 6 x 13

        ' Adjust width and location if this is is not an auto-located control based on an outer control's layout
        If currentAutoScaleDimensions.Width <> 6.0F Then
            If adjustSizeOnly = False Then
                theControl.Left = CInt(theControl.Left * currentAutoScaleDimensions.Width / 6.0F)
            End If
            If adjustWidth = True Then
                theControl.Width = CInt(theControl.Width * currentAutoScaleDimensions.Width / 6.0F)
            End If
        End If

        ' Adjust height and location if this is not an auto-located control based on an outer control's layout
        If currentAutoScaleDimensions.Height <> 13.0F Then
            If adjustSizeOnly = False Then
                theControl.Top = CInt(theControl.Top * currentAutoScaleDimensions.Height / 13.0F)
            End If

            'Adjust the heights for all contols
            theControl.Height = CInt(theControl.Height * currentAutoScaleDimensions.Height / 13.0F)

            Dim theListControl As RadListControl
            Dim theDropDownList As RadDropDownList
            ' Compares the exact full type name, so subclasses of these Telerik controls do not
            ' get their item heights scaled.
            Select Case theControl.GetType.ToString
                Case "Telerik.WinControls.UI.RadListControl"
                    theListControl = DirectCast(theControl, RadListControl)
                    theListControl.ItemHeight = CInt(theListControl.ItemHeight * currentAutoScaleDimensions.Height / 13.0F)
                Case "Telerik.WinControls.UI.RadDropDownList"
                    theDropDownList = DirectCast(theControl, RadDropDownList)
                    theDropDownList.DropDownListElement.ItemHeight = CInt(theDropDownList.DropDownListElement.ItemHeight * currentAutoScaleDimensions.Height / 13.0F)
            End Select

        End If

    End Sub


#End Region

End Class
