''' <summary>
''' Values passed to Settings.LoadSettings in place of a news server index.
''' </summary>
Module MyEnums
    ''' <summary>
    ''' LoadSettingsOnly (-1) loads the saved settings with the news server saved as selected.
    ''' </summary>
    Public Enum LoadSettingsToLoad
        LoadSettingsOnly = -1
    End Enum
End Module
