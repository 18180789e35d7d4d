' Five states with Normal as zero; [Fail] is an escaped identifier.
Namespace YouChoob.Enumerations
Enum HeaderStatus
    Normal
    Downloading
    Success
    [Fail]
    DownloadPercentile
End Enum
End Namespace
