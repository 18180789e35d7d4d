Namespace YouChoob.Types
''' <summary>
''' Without an access modifier this class is Friend, so only its own assembly can use it; it turns a
''' numeric Id into fixed text descriptions and keeps a Url that is unrelated to them.
''' </summary>
Class VideoFormat

    '-------------------------------------------------------------------------------------------------------------------
    ' Private format variables
    '-------------------------------------------------------------------------------------------------------------------
    Private _id As Integer
    ''' <summary>
    ''' Starting these fields at "" rather than Nothing means the read-only getters return an empty
    ''' string, never Nothing, before any Id has been applied.
    ''' </summary>
    Private _resolution As String = ""
    Private _audio As String = ""
    Private _format As String = ""
    Private _qualityDescription As String = ""
    ''' <summary>
    ''' Url is set only through its own property, and neither constructor nor SetId ever changes it.
    ''' </summary>
    Private _url As String = ""

    '-------------------------------------------------------------------------------------------------------------------
    ' Constructor
    '-------------------------------------------------------------------------------------------------------------------
    Public Sub New()
    End Sub
    ''' <summary>
    ''' This constructor fills the descriptive fields. The parameterless one does not, so
    ''' Resolution, Audio, Format and QualityDescription stay "" until Id is assigned.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        ' _id must be stored before SetId runs, because SetId chooses its branch by reading _id.
        _id = id
        SetId()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Public properties
    '-------------------------------------------------------------------------------------------------------------------
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(0)> _
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(value As Integer)
            ' Assigning the value it already has runs SetId again, which just writes the same four
            ' strings back.
            _id = value
            ' Assigning Id recomputes all four descriptive fields, so they always match the
            ' current Id. Url is left unchanged.
            SetId()
        End Set
    End Property
    Public ReadOnly Property Resolution() As String
        Get
            Return _resolution
        End Get
    End Property
    Public ReadOnly Property Audio() As String
        Get
            Return _audio
        End Get
    End Property
    Public ReadOnly Property Format() As String
        Get
            Return _format
        End Get
    End Property
    Public ReadOnly Property QualityDescription() As String
        Get
            Return _qualityDescription
        End Get
    End Property
    Public Property Url() As String
        Get
            Return _url
        End Get
        Set(value As String)
            _url = value
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------
    ' Sets the format details for the current id
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub SetId()
        ' Every branch sets all four fields, so nothing from a previous Id survives a change.
        Select Case _id

            ' Worked example: Id 5 sets Resolution "400x226", Audio "Stereo", Format "flv" and
            ' QualityDescription "low quality".
            Case 5
                _resolution = "400x226"
                _audio = "Stereo"
                _format = "flv"
                _qualityDescription = "low quality"
            Case 6
                _resolution = "480x270"
                _audio = "Mono"
                _format = "flv"
                _qualityDescription = "low quality"
            ' Ids 13 and 17 share resolution, container and description and differ only in Audio,
            ' Mono versus Stereo.
            Case 13
                _resolution = "176x144"
                _audio = "Mono"
                _format = "3gp"
                _qualityDescription = "very low quality"
            Case 17
                _resolution = "176x144"
                _audio = "Stereo"
                _format = "3gp"
                _qualityDescription = "very low quality"
            Case 18
                _resolution = "480x270"
                _audio = "Stereo"
                _format = "mp4"
                _qualityDescription = "medium quality"
            ' Example: setting Id to 22 makes Resolution "1280x720", Format "mp4" and
            ' QualityDescription "720p HD definition".
            Case 22
                _resolution = "1280x720"
                _audio = "Stereo"
                _format = "mp4"
                _qualityDescription = "720p HD definition"
            Case 34
                _resolution = "640x360"
                _audio = "Stereo"
                _format = "flv"
                _qualityDescription = "good quality"
            Case 35
                _resolution = "854x480"
                _audio = "Stereo"
                _format = "flv"
                _qualityDescription = "very good quality"
            Case 36
                _resolution = "320x240"
                _audio = "Mono"
                _format = "3gp"
                _qualityDescription = "very low quality"
            Case 37
                _resolution = "1920x1080"
                _audio = "Stereo"
                _format = "mp4"
                _qualityDescription = "1080p HD quality"
            Case 38
                _resolution = "4096x3072"
                _audio = "Stereo"
                _format = "mp4"
                _qualityDescription = "Unknown quality"
            ' Ids 34 and 43 share 640x360, as do 35 and 44 at 854x480; within each pair only
            ' Format (flv or webm) and the description differ.
            Case 43
                _resolution = "640x360"
                _audio = "Stereo"
                _format = "webm"
                _qualityDescription = "good HD quality"
            Case 44
                _resolution = "854x480"
                _audio = "Stereo"
                _format = "webm"
                _qualityDescription = "enhanced (ED) quality"
            Case 45
                _resolution = "1280x720"
                _audio = "Stereo"
                _format = "webm"
                _qualityDescription = "720p HD quality"
            ' An unrecognised Id still reports "flv" as the container, so Format is never empty
            ' once an Id has been assigned.
            Case Else
                ' Example: an object built with the parameterless constructor has Id 0 and all
                ' four fields at ""; assigning Id = 0 then reaches this branch and fills them with
                ' "Unknown", "Unknown", "flv" and "unknown quality".
                _resolution = "Unknown"
                _audio = "Unknown"
                _format = "flv"
                _qualityDescription = "unknown quality"
        End Select
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Override ToString
    '-------------------------------------------------------------------------------------------------------------------
    Public Overrides Function ToString() As String
        ' With Id 22 and no Url assigned, this returns "22: ".
        Return _id & ": " & _url
    End Function
End Class
End Namespace
