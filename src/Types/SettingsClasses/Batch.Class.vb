' Serializable set of batch options: four Boolean flags that all start True, plus a list of
' strings. Each flag's field initialiser agrees with its DefaultValue(True) attribute, so a
' property grid or serializer that honours the attribute treats the starting state as unchanged.
Namespace YouChoob.Types.SettingsClasses
<Serializable()> _
Public Class Batch

    Private _monitorClipboardForLinks As Boolean = True
    ''' <summary>
    ''' DefaultValue only describes the default to designers and serializers. It never sets the
    ''' field, which is why the initialiser also carries True.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
        Public Property MonitorClipboardForLinks() As Boolean
        Get
            Return _monitorClipboardForLinks
        End Get
        Set(value As Boolean)
            _monitorClipboardForLinks = value
        End Set
    End Property


    Private _playSoundOnClipboardImportedLink As Boolean = True
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property PlaySoundOnClipboardImportedLink() As Boolean
        Get
            Return _playSoundOnClipboardImportedLink
        End Get
        Set(value As Boolean)
            _playSoundOnClipboardImportedLink = value
        End Set
    End Property


    Private _normaliseFileNames As Boolean = True
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property NormaliseFileNames() As Boolean
        Get
            Return _normaliseFileNames
        End Get
        Set(value As Boolean)
            _normaliseFileNames = value
        End Set
    End Property


    Private _saveEntriesAcrossSessions As Boolean = True
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property SaveEntriesAcrossSessions() As Boolean
        Get
            Return _saveEntriesAcrossSessions
        End Get
        Set(value As Boolean)
            _saveEntriesAcrossSessions = value
        End Set
    End Property


    ''' <summary>
    ''' Starts as an empty list, not Nothing. The setter swaps in a whole new list and also accepts
    ''' Nothing, so code still holding the old reference won't see later additions.
    ''' </summary>
    Private _list As New List(Of String)
    Property List() As List(Of String)
        Get
            Return _list
        End Get
        Set(value As List(Of String))
            _list = value
        End Set
    End Property

End Class
End Namespace
