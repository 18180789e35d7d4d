' Stand-in for one member of My.Computer.FileSystem, compiled into the program: Mono's
' DeleteFile(file, UIOption, RecycleOption) deletes a directory of that name instead of the file.
' There is no recycle bin here, so the file is deleted.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            Global.System.IO.File.Delete(file)
        End Sub
    End Class
End Namespace
