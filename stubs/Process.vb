' Stand-in for the shell's part of Process.Start, compiled into the program: since Mono 6.6,
' Process.Start of a document, a folder or an address tries to execute the path itself. Off
' Windows, they go to the desktop's opener, xdg-open; on Windows the framework's own Start stays.
Namespace YouChoob
    Friend Class Process
        Friend Shared Function Start(ByVal fileName As String) As Global.System.Diagnostics.Process
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return Global.System.Diagnostics.Process.Start(fileName)
            Return Global.System.Diagnostics.Process.Start("xdg-open", """" & fileName & """")
        End Function

        Friend Shared Function Start(ByVal fileName As String, ByVal arguments As String) As Global.System.Diagnostics.Process
            Return Global.System.Diagnostics.Process.Start(fileName, arguments)
        End Function
    End Class
End Namespace
