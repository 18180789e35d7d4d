Namespace YouChoob.Types.SettingsClasses
''' <summary>
''' Serializable lets the runtime formatters persist this object by its fields, so the private
''' backing fields and their names are what get stored, not the properties; renaming a field changes
''' what a formatter that stores fields by name writes and expects to read back.
''' </summary>
<Serializable()> _
Public Class Startup

    '---------------------------------------------------------------------------------------------
    ' Startup:AutomaticallyImportClipboardLink 
    '---------------------------------------------------------------------------------------------
    Private _automaticallyImportClipboardLink As Boolean = True
    ''' <summary>
    ''' Starts True, matching the declared default.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property AutomaticallyImportClipboardLink() As Boolean
        Get
            ' The getter hands back the backing field as is, with no validation or lazy loading,
            ' so the value seen here is either the initializer's True or whatever the setter last
            ' stored.
            Return _automaticallyImportClipboardLink
        End Get
        Set(value As Boolean)
            ' The setter only assigns: nothing is validated and no change event is raised, so code
            ' holding this object learns of a change only by reading the property again.
            _automaticallyImportClipboardLink = value
        End Set
    End Property

    '---------------------------------------------------------------------------------------------
    ' Startup:AutomaticallyDownloadVideo
    '---------------------------------------------------------------------------------------------
    Private _automaticallyDownloadVideo As Boolean = True
    ''' <summary>
    ''' Starts True, matching the declared default.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property AutomaticallyDownloadVideo() As Boolean
        Get
            ' ComponentModel.DefaultValue(True) only tells designers and serializers which value
            ' counts as default; it doesn't set the field, so the field's own True initializer is
            ' what gives the starting value, and the two must be changed together.
            Return _automaticallyDownloadVideo
        End Get
        Set(value As Boolean)
            ' As with the other settings, the stored value is taken without checks, and nothing
            ' else in the class reacts to it.
            _automaticallyDownloadVideo = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Startup:DiscardInformationalStatistics 
    '---------------------------------------------------------------------------------------------
    Private _discardInformationalStatistics As Boolean
    ''' <summary>
    ''' The field has no initializer, so it starts False, which matches the declared DefaultValue.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(False)> _
    Public Property DiscardInformationalStatistics() As Boolean
        Get
            ' No initializer is needed here because a Boolean field begins as False, which matches
            ' DefaultValue(False).
            Return _discardInformationalStatistics
        End Get
        Set(value As Boolean)
            ' Plain assignment; any Boolean is accepted.
            _discardInformationalStatistics = value
        End Set
    End Property

End Class
End Namespace
