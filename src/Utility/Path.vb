' Tests whether a folder accepts new files by really creating, writing, flushing and then deleting
' a probe file named writable.test inside it. Any failure in those steps yields False.
Namespace YouChoob.Utility
Class Path
    Friend Shared Function IsWritable(ByVal path As String, ByVal applicationName As String) As Boolean
        If path Is Nothing Then Return False
        If path.Length = 0 Then Return False

        'Is it writable?
        Dim testFilename As String

        Try
            ' Combine throws on invalid path characters, which counts as not writable.
            testFilename = Global.System.IO.Path.Combine(path, "writable.test")
        Catch exception As Exception
            Return False
        End Try

        Try
            ' A leftover probe from an earlier run is removed first. Errors are ignored because
            ' CreateText below decides the result.
            If IO.File.Exists(testFilename) Then IO.File.Delete(testFilename)
        Catch exception As Exception
        End Try

        Try
            Dim fileWriter As IO.TextWriter
            fileWriter = IO.File.CreateText(testFilename)
            fileWriter.WriteLine("This is a test by " & applicationName & " to see if this path is writable.")
            fileWriter.WriteLine("This file should ordinarily be deleted by the program, but")
            fileWriter.WriteLine("for some reason wasn't, so feel free to delete it.")
            fileWriter.Flush()
            fileWriter.Close()
            Application.DoEvents()
            ' If the delete fails, the result is False even though the write succeeded.
            IO.File.Delete(testFilename)
        Catch exception As Exception
            Return False
        End Try

        Return True
    End Function
End Class
End Namespace
