' Three quality levels, with Standard as the zero default.
Namespace YouChoob.Enumerations
Enum VideoQuality
    Standard
    Enhanced
    HighDefintion
End Enum
End Namespace
