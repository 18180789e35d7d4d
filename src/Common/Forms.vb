' Holds shared references to the application's windows and opens the secondary ones as modal
' dialogs owned by the main window. Forms.Main must therefore be assigned before any of these
' helpers runs, and other classes such as Gui reach the window's controls through these fields.
Imports YouChoob.Enumerations
Imports YouChoob.Types

Namespace YouChoob.Common
    Friend Class Forms
        Friend Shared Main As Global.YouChoob.Forms.Main
        Friend Shared BatchDownload As Global.YouChoob.Forms.BatchDownload
        Friend Shared QualitySelection As Global.YouChoob.Forms.QualitySelection
        Friend Shared Settings As Global.YouChoob.Forms.Settings
        Friend Shared About As Global.YouChoob.Forms.About

        Private Sub New()
        End Sub

#Region " Modular Methods "

        ''' <summary>
        ''' A new About window is created on each call and disposed once it closes; the window
        ''' clears the field as it closes.
        ''' </summary>
        Friend Shared Sub DisplayAbout()
            Using about As New Global.YouChoob.Forms.About
                Forms.About = about
                Forms.About.ShowDialog(Forms.Main)
            End Using
        End Sub

        ''' <summary>
        ''' Creates a new Settings window on every call and disposes it once ShowDialog, which
        ''' blocks until the dialog closes, returns.
        ''' </summary>
        Friend Shared Sub DisplaySettings()
            Forms.Settings = New Global.YouChoob.Forms.Settings
            Forms.Settings.ShowDialog(Forms.Main)
            Forms.Settings.Dispose()
        End Sub

        ''' <summary>
        ''' Returns the chosen format only when the dialog closes with OK, and Nothing for any other
        ''' result; the value is read before Using disposes the dialog.
        ''' </summary>
        Friend Shared Function DisplayVideoQualitySelection(ByVal formats As List(Of VideoFormat)) As VideoFormat
            Using qualitySelection As New Global.YouChoob.Forms.QualitySelection(formats)
                If qualitySelection.ShowDialog(Forms.Main) = DialogResult.OK Then
                    Return qualitySelection.SelectedFormat
                Else
                    Return Nothing
                End If
            End Using
        End Function

#End Region

    End Class
End Namespace
