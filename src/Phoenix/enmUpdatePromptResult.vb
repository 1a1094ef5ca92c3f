''' <summary>
''' Choices a user can make when prompted about an available update.
''' </summary>
Public Enum [enmUpdatePromptResult]
    InstallNow
    Snooze
    SkipThisVersion
End Enum
