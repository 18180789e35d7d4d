' Stand-in for the maker's updater (BiQubic.Update), written for this project: it asks the update
' address for the latest version number as text, compares it with this version and tells the user
' in a message box owned by the given window.
Imports System.Net

Namespace BiQubic.Update
    Public Class Updater
        Private ReadOnly _owner As IWin32Window
        Private ReadOnly _productId, _url, _productName, _productVersion As String

        Public Sub New(ByVal owner As IWin32Window, ByVal productId As String, ByVal url As String, ByVal productName As String, ByVal productVersion As String)
            _owner = owner
            _productId = productId
            _url = url
            _productName = productName
            _productVersion = productVersion
        End Sub

        Public Sub CheckForUpdate()
            Dim latest As String
            Try
                Using client As New WebClient
                    latest = client.DownloadString(_url & "?id=" & Uri.EscapeDataString(_productId)).Trim
                End Using
                If New Version(latest) > New Version(_productVersion) Then
                    MessageBox.Show(_owner, "A newer version of " & _productName & " is available: version " & latest & "." & vbNewLine & "This is version " & _productVersion & ".", _productName & " Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(_owner, "This version of " & _productName & " (" & _productVersion & ") is the latest.", _productName & " Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(_owner, "Could not check for an update of " & _productName & "." & vbNewLine & vbNewLine & "  Error: " & ex.Message, _productName & " Update", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub
    End Class
End Namespace
