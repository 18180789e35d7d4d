' Loads and saves the user settings and statistics as shared objects that start as defaults and
' are replaced by the contents of their files.
Imports YouChoob.Types

Namespace YouChoob.Common
    Friend Class Settings
        Friend Shared Main As New Types.Settings
        Friend Shared Statistics As New Types.Statistics

        Public Sub New()
        End Sub

#Region " Methods "

        ''' <summary>
        ''' A Nothing result becomes a fresh default object. An exception stops loading at that
        ''' point and is ignored, so any object not yet replaced keeps its previous contents.
        ''' </summary>
        Friend Shared Sub Load()
            Try
                Main = Utility.Serializer.LoadJson(Of Types.Settings)(Locations.File.Settings)
                If Main Is Nothing Then Settings.Main = New Types.Settings
                Statistics = Utility.Serializer.LoadJson(Of Types.Statistics)(Locations.File.Statistics)
                If Statistics Is Nothing Then Statistics = New Types.Statistics
            Catch ex As Exception
            End Try
        End Sub

        Friend Shared Sub Save()
            Try
                Utility.Serializer.SaveJson(Settings.Main, Locations.File.Settings, False)
                ' Statistics are written only when the user has not chosen to discard them.
                If Not Settings.Main.Startup.DiscardInformationalStatistics Then Utility.Serializer.SaveJson(Settings.Statistics, Locations.File.Statistics, False)
            Catch ex As Exception
            End Try
        End Sub

#End Region

    End Class
End Namespace
