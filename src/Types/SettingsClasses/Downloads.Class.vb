' Serializable set of download options: a default folder, prompt and thumbnail flags, a thumbnail
' quality string and a flag for incomplete downloads. Every value is a plain field behind a
' property, and the class only stores values, so changing one does nothing here beyond updating
' the field. Most properties carry a DefaultValue attribute, which designers and serializers
' compare with the current value. Two of those attributes differ from their field's starting
' value.
Namespace YouChoob.Types.SettingsClasses
<Serializable()> _
Public Class Downloads

    '---------------------------------------------------------------------------------------------
    ' Downloads:DefaultDirectory
    '---------------------------------------------------------------------------------------------
    Private _defaultDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    ''' <summary>
    ''' The field is read from the user's desktop folder each time an instance is created, while the
    ''' attribute declares "". A tool that honours DefaultValue therefore treats the desktop path as
    ''' a changed value, and a serializer that skips defaults still writes it.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue("")> _
    Public Property DefaultDirectory() As String
        Get
            Return _defaultDirectory
        End Get
        Set(value As String)
            ' Stores the path as given, including Nothing or "". Nothing here checks that the
            ' folder exists.
            _defaultDirectory = value
        End Set
    End Property

    '---------------------------------------------------------------------------------------------
    ' Downloads:RememberLastUsedDirectoryAcrossSessions
    '---------------------------------------------------------------------------------------------
    Private _rememberLastUsedDirectoryAcrossSessions As Boolean = True
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property RememberLastUsedDirectoryAcrossSessions() As Boolean
        Get
            Return _rememberLastUsedDirectoryAcrossSessions
        End Get
        Set(value As Boolean)
            _rememberLastUsedDirectoryAcrossSessions = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Downloads:AnimateBannerDuringDownload
    '---------------------------------------------------------------------------------------------
    Private _animateBannerDuringDownload As Boolean = True
    ''' <summary>
    ''' Unlike its neighbours, this property has no attributes, so tools that rely on DefaultValue
    ''' have no default to compare its value against.
    ''' </summary>
    Public Property AnimateBannerDuringDownload() As Boolean
        Get
            Return _animateBannerDuringDownload
        End Get
        Set(value As Boolean)
            _animateBannerDuringDownload = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Downloads:DoNotPromptForVideoQualitySelection
    '---------------------------------------------------------------------------------------------
    Private _doNotPromptForVideoQualitySelection As Boolean = True
    ''' <summary>
    ''' Defaults to True, the opposite of DoNotPromptForFilename below, which starts False.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property DoNotPromptForVideoQualitySelection() As Boolean
        Get
            Return _doNotPromptForVideoQualitySelection
        End Get
        Set(value As Boolean)
            _doNotPromptForVideoQualitySelection = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Downloads:DoNotPromptForFilename
    '---------------------------------------------------------------------------------------------
    Private _doNotPromptForFilename As Boolean = False
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(False)> _
    Public Property DoNotPromptForFilename() As Boolean
        Get
            Return _doNotPromptForFilename
        End Get
        Set(value As Boolean)
            _doNotPromptForFilename = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Downloads:ThumbnailQuality
    '---------------------------------------------------------------------------------------------
    Private _thumbnailQuality As String = "0"
    ''' <summary>
    ''' Kept as a string. The field starts at "0" while the attribute declares "", so the starting
    ''' value counts as changed to tools that compare against DefaultValue.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue("")> _
    Public Property ThumbnailQuality() As String
        Get
            Return _thumbnailQuality
        End Get
        Set(value As String)
            _thumbnailQuality = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Downloads:SaveThumbnail
    '---------------------------------------------------------------------------------------------
    Private _saveThumbnail As Boolean = False
    ''' <summary>
    ''' Starts False, matching its attribute, so the initial value counts as unchanged.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(False)> _
    Public Property SaveThumbnail() As Boolean
        Get
            Return _saveThumbnail
        End Get
        Set(value As Boolean)
            _saveThumbnail = value
        End Set
    End Property


    '---------------------------------------------------------------------------------------------
    ' Bottom Ribbon Bar: Delete incomplete downloads
    '---------------------------------------------------------------------------------------------
    Private _deleteIncompleteDownloads As Boolean = True
    ''' <summary>
    ''' Starts True, matching DefaultValue(True), so a fresh instance reports it unchanged.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(True)> _
    Public Property DeleteIncompleteDownloads() As Boolean
        Get
            Return _deleteIncompleteDownloads
        End Get
        Set(value As Boolean)
            _deleteIncompleteDownloads = value
        End Set
    End Property

End Class
End Namespace
