' Computes the application's fixed folders and file paths the first time each nested class is
' used, and groups constant web addresses. Path supplies the startup folder, the user's roaming
' application data folder and the temporary folder. File combines these with fixed file names, so
' reading File also initialises Path. InitialiseApplicationDataDirectory creates the folder that
' holds the settings and statistics files before they are written.
Imports System.IO
Imports System.Environment

Namespace YouChoob.Common
    Friend Class Locations

#Region " Modular Methods "

#Region " Web "

        ''' <summary>
        ''' These are constant web addresses grouped in a class that cannot be instantiated.
        ''' </summary>
        Friend Class Web
            Friend Const Author As String = "http://www.ixvemex.co.uk/"
            Friend Const YouChoob As String = "http://software.ixvemex.co.uk/?id=youchoob"
            Friend Const Forum As String = "http://software.ixvemex.co.uk/?id=youchoob&view=forum"
            Friend Const Support As String = "http://software.ixvemex.co.uk/support.php?id=youchoob"
            Friend Const Donate As String = "http://www.ixvemex.co.uk/donate"
            Friend Const Software As String = "http://software.ixvemex.co.uk/"
            Friend Const YouChoob2 As String = "http://software.ixvemex.co.uk/?id=youchoob2"
            Friend Const FullDotNetRuntimes As String = "http://www.microsoft.com/downloads/details.aspx?displaylang=en&FamilyID=0a391abd-25c1-4fc0-919f-b21f31ab88b7"

            Private Sub New()
            End Sub
        End Class

#End Region

#End Region

#Region " Methods "

        Friend Shared Sub InitialiseApplicationDataDirectory()
            ' Creates the folder only when it is absent. Any failure, such as missing permissions,
            ' is ignored, and the later save in Settings then fails silently as well.
            Try
                If Not Directory.Exists(Locations.Path.ApplicationData) Then Directory.CreateDirectory(Locations.Path.ApplicationData)
            Catch ex As Exception
            End Try
        End Sub

#End Region

        Private Sub New()
        End Sub

#Region " Path "

        Friend Class Path
            Friend Shared Application As String = System.Windows.Forms.Application.StartupPath
            Friend Shared ApplicationData As String = GetFolderPath(SpecialFolder.ApplicationData)
            Friend Shared Temporary As String = System.IO.Path.GetTempPath

            Private Sub New()
            End Sub

        End Class

#End Region

#Region " File "

        Friend Class File
            Friend Shared Documentation As String = System.IO.Path.Combine(Locations.Path.Application, "YouChoob.txt")
            Friend Shared Settings As String = System.IO.Path.Combine(Locations.Path.ApplicationData, "YouChoob-new.xml")
            Friend Shared Statistics As String = System.IO.Path.Combine(Locations.Path.ApplicationData, "YouChoob-Stats-new.xml")
            ''' <summary>
            ''' Temporary files have fixed names, so every use refers to the same path in the temp
            ''' folder.
            ''' </summary>
            Friend Shared TemporaryFile As String = System.IO.Path.Combine(Locations.Path.Temporary, "YouChoob.html")
            Friend Shared TemporaryImageFile As String = System.IO.Path.Combine(Locations.Path.Temporary, "YouChoob.jpg")

            Private Sub New()
            End Sub
        End Class

#End Region

    End Class
End Namespace
