#Region " Interfaces "

Friend Interface IImageSettingControl

#Region " Properties "

#End Region

#Region " Methods and Functions "

    Sub InitializeControl()

    Sub ResourceControl()

    ''' <summary>
    ''' Reads values from theProfile into the control; SaveSettingsToProfile writes them back to
    ''' a profile.
    ''' </summary>
    Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile)

    Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile)

    ''' <summary>
    ''' Returns True when the input held by the control passes its checks.
    ''' </summary>
    Function ControlSettingsValid() As Boolean

#End Region

#Region " Events "

    ' When settings are changed within the setting controls, this event is raised.
    Event SettingsChanged As EventHandler(Of EventArgs)

#End Region

End Interface

#End Region
