Imports System.IO
Imports System.Text
Imports System.Xml

Namespace YouChoob.Utility
Class Xml
    ''' <summary>
    ''' A missing file or any deserialize error returns Nothing. Failing to build a serializer for T
    ''' throws.
    ''' </summary>
    Friend Shared Function Load(Of T)(ByVal fileName As String) As T
        If Not IO.File.Exists(fileName) Then Return Nothing

        Dim xmlSerializer As Global.System.Xml.Serialization.XmlSerializer

        Try
            xmlSerializer = New Global.System.Xml.Serialization.XmlSerializer(GetType(T))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try

        Try
            Using reader As New XmlTextReader(fileName)
                ' With no resolver, external DTDs and entities are not fetched.
                reader.XmlResolver = Nothing
                Return xmlSerializer.Deserialize(reader)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing on success, otherwise the error message. Only a bad name or serializer
    ''' construction throws.
    ''' </summary>
    Friend Shared Function Save(ByVal objectToSave As Object, ByVal fileName As String) As String
        If fileName Is Nothing OrElse fileName.Length = 0 Then
            Throw New Exception("fileName does not contain a valid path and file.")
        End If

        ' The temporary file sits beside the target. Example: settings.xml becomes
        ' settings.bqsxmltemp.
        Dim tempFilename As String = IO.Path.ChangeExtension(fileName, ".bqsxmltemp")
        Dim xmlSerializer As Global.System.Xml.Serialization.XmlSerializer

        Try
            xmlSerializer = New Global.System.Xml.Serialization.XmlSerializer(objectToSave.GetType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try

        Try
            Using fileWriter As New XmlTextWriter(tempFilename, Encoding.UTF8)
                fileWriter.Formatting = Formatting.Indented
                ' One tab per nesting level.
                fileWriter.Indentation = 1
                fileWriter.IndentChar = vbTab
                xmlSerializer.Serialize(fileWriter, objectToSave)
            End Using

            'Originally I wrote directly to the file, but
            'developers were failing to plan for this problem.
            'Instead I opted to write to a temporary file
            'and then transfer to prevent filesystem and
            'hard drive issues, like when the file system
            'sometimes reports the save as being 'successful'
            'when in reality, it actually wasn't.

            'So, to be absolutely sure that the save isn't
            'going to fail, we save to one file first and
            'then move it to the real location when we're
            'done. In the worst case scenario, the save to
            'the temp file will fail, and we won't touch the
            'original file. If the second step fails, the most
            'likely scenario is that the new file will be
            'corrupt or non-existant.

            If File.Exists(fileName) Then
                ' A failed delete is ignored. File.Move then fails because the target still
                ' exists, and its message is returned.
                Try
                    File.Delete(fileName)
                Catch ex As Exception
                End Try
            End If
            IO.File.Move(tempFilename, fileName)
        Catch ex As Exception
            'This prevents an application that shouldn't crash
            'from crashing due to inadaquacies with our code.
            Return ex.Message
        End Try

        Return Nothing
    End Function
End Class
End Namespace
