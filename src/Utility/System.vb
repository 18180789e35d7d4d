Namespace YouChoob.Utility
Class System
    'Windows 7 (version 6.1) and up can display task progress on the taskbar
    Private Shared _supportsTaskProgress As Boolean
    Public Shared Property SupportsTaskProgress() As Boolean
        Get
            Return _supportsTaskProgress
        End Get
        Set(ByVal value As Boolean)
            _supportsTaskProgress = value
        End Set
    End Property

    Friend Shared Sub InitialiseSupportsTaskProgress()
        ' Must run at startup. Until then the property reads False.
        _supportsTaskProgress = Environment.OSVersion.Version >= New Version(6, 1)
    End Sub
End Class
End Namespace
