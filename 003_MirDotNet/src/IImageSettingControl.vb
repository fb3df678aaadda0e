''' <summary>
''' An interface used to initialize an Image setting control then load and
''' save the proper setting(s) to a profile.
''' </summary>
Friend Interface IImageSettingControl
    ''' <summary>
    ''' The handler called when any settings changed.
    ''' </summary>
    Event SettingsChanged As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Sets-up the Control correctly for the Active Document.
    ''' </summary>
    Sub InitializeControl()
    ''' <summary>
    ''' Forces the Effect to update any shared DocumentGraphics' cacheing
    ''' so that the next "GetPreview" will not use potentially obsolete graphic data.
    ''' </summary>
    Sub ResourceControl()
    ''' <summary>
    ''' Load the necessary settings contained within the Profile
    ''' </summary>
    ''' <param name="theProfile">The Profile containing the setting(s) to load</param>
    ''' <remarks>Doesn't change the settings if the Profile doesn't have any</remarks>
    Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile)
    ''' <summary>
    ''' Save the necessary settings to the profile
    ''' </summary>
    ''' <param name="theProfile">The Profile containing the setting(s) to save</param>
    Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile)
    ''' <summary>
    ''' Makes sure that required control setting contents aren't
    ''' empty or invalid before allowing the right click menu
    ''' to continue.
    ''' </summary>
    ''' <returns>False if nothing selected or empty - True if things okay.</returns>
    Function ControlSettingsValid() As Boolean
End Interface
