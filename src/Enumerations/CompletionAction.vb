' Seven named choices, with DoNothing first as the zero default.
Namespace YouChoob.Enumerations
Enum CompletionAction
    DoNothing
    CloseApplication
    LogOff
    Restart
    Suspend
    Hibernate
    Shutdown
End Enum
End Namespace
