' Groups the application's options into four section objects, each created with its own defaults
' when a Settings instance is constructed, so no section starts as Nothing. Callers reach options
' through a section, for example Batch.List.
Imports YouChoob.Types
Namespace YouChoob.Types

Public Class Settings

    '-------------------------------------------------------------------------------------------------------------------
    ' Public settings variables
    '-------------------------------------------------------------------------------------------------------------------
    Public Startup As New YouChoob.Types.SettingsClasses.Startup()
    Public Gui As New YouChoob.Types.SettingsClasses.Gui()
    Public Downloads As New YouChoob.Types.SettingsClasses.Downloads()
    Public Batch As New YouChoob.Types.SettingsClasses.Batch()

End Class
End Namespace
