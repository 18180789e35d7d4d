' Keeps usage counters: launches, total running time, video count and megabytes downloaded. Unlike
' the settings sections, it has no Serializable mark. The TimeSpan running time is marked
' XmlIgnore, and AppRunningTimeXml exposes it as whole seconds instead.
Namespace YouChoob.Types
Public Class Statistics

    '----------------------------------------------------
    ' Local class variables
    '----------------------------------------------------
    Private _appLaunched As Integer = 0
    ''' <summary>
    ''' Left at TimeSpan.Zero, the structure's default, until a caller assigns it.
    ''' </summary>
    Private _appRunningTime As System.TimeSpan
    Private _downloadedVideos As Integer = 0
    ''' <summary>
    ''' Int64 is the same type as Long, so the megabyte total can pass Integer.MaxValue.
    ''' </summary>
    Private _downloadedMB As Int64 = 0

    '----------------------------------------------------
    ' Publicly available properties
    '----------------------------------------------------
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(0)> _
    Public Property AppLaunched() As Integer
        Get
            Return _appLaunched
        End Get
        Set(value As Integer)
            ' No range checks: setters store negatives or any other value as given.
            _appLaunched = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore makes XmlSerializer skip this property entirely, whatever its value.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), System.Xml.Serialization.XmlIgnore(), ComponentModel.DefaultValue(GetType(TimeSpan))> _
    Public Property AppRunningTime() As TimeSpan
        Get
            Return _appRunningTime
        End Get
        Set(value As TimeSpan)
            _appRunningTime = value
        End Set
    End Property

    ''' <summary>
    ''' The whole running time in seconds, not only its seconds component: for 1h 2m 5s this
    ''' returns 3725.
    ''' </summary>
    Public ReadOnly Property AppRunningTimeXml() As Long
        Get
            ' CLng rounds to the nearest whole number, with ties going to even, so 90.6 s gives 91
            ' and 2.5 s gives 2.
            Return CLng(_appRunningTime.TotalSeconds)
        End Get
    End Property

    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(0)> _
    Public Property DownloadedVideos() As Integer
        Get
            Return _downloadedVideos
        End Get
        Set(value As Integer)
            _downloadedVideos = value
        End Set
    End Property


    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(0)> _
    Public Property DownloadedMB() As Long
        Get
            Return _downloadedMB
        End Get
        Set(value As Long)
            _downloadedMB = value
        End Set
    End Property

End Class
End Namespace
