' Serializable interface options holding one Boolean flag.
Namespace YouChoob.Types.SettingsClasses
<Serializable()> _
Public Class Gui

    '---------------------------------------------------------------------------------------------
    ' Global:MinimiseToTray
    '---------------------------------------------------------------------------------------------
    Private _minimiseToSystray As Boolean
    ''' <summary>
    ''' The field has no initialiser, so it starts at the Boolean default False. This matches
    ''' DefaultValue(False), so a designer shows a fresh instance as unchanged.
    ''' </summary>
    <ComponentModel.Description(""), ComponentModel.Category(""), ComponentModel.Browsable(True), ComponentModel.DefaultValue(False)> _
    Public Property MinimiseToSystray() As Boolean
        Get
            Return _minimiseToSystray
        End Get
        Set(value As Boolean)
            _minimiseToSystray = value
        End Set
    End Property

End Class
End Namespace
