' Reads and writes objects as JSON files through Newtonsoft.Json, using TypeNameHandling.Auto and
' DefaultValueHandling.Ignore on both sides. Embedded type names therefore round-trip, and members
' holding default values are left out when saving and keep their constructed values when loading.
' The loaders throw only for an empty or Nothing file name; a missing file or any parse error
' yields Nothing.
Imports System.IO
Imports System.Xml

Namespace YouChoob.Utility
Class Serializer
    'Note: This assumes your object has a parameterless constructor
    Public Shared Function LoadJson(Of T)(ByVal fileName As String) As T
        ' For a value type T, Nothing here means the type's default, such as 0.
        If fileName Is Nothing OrElse fileName.Length = 0 Then
            Throw New ArgumentException("fileName is null (Nothing in Visual Basic) or empty.", "filename")
        End If

        If Not IO.File.Exists(fileName) Then Return Nothing

        ' Read and deserialisation errors are swallowed, so callers cannot tell a corrupt file
        ' from a missing one.
        Try
            Dim settings As New Newtonsoft.Json.JsonSerializerSettings
            settings.TypeNameHandling = Newtonsoft.Json.TypeNameHandling.Auto
            settings.DefaultValueHandling = Newtonsoft.Json.DefaultValueHandling.Ignore

            Using reader As Global.System.IO.TextReader = IO.File.OpenText(fileName)
                Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of T)(reader.ReadToEnd, settings)
            End Using
        Catch ex As Exception
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' A non-generic form for when the target type is known only at runtime; it follows the same
    ''' rules as the generic loader.
    ''' </summary>
    Public Shared Function LoadJson(ByVal fileName As String, ByVal type As Type) As Object
        If fileName Is Nothing OrElse fileName.Length = 0 Then
            Throw New ArgumentException("fileName is null (Nothing in Visual Basic) or empty.", "filename")
        End If

        If Not IO.File.Exists(fileName) Then Return Nothing

        Try
            Dim settings As New Newtonsoft.Json.JsonSerializerSettings
            settings.TypeNameHandling = Newtonsoft.Json.TypeNameHandling.Auto
            settings.DefaultValueHandling = Newtonsoft.Json.DefaultValueHandling.Ignore

            Using reader As Global.System.IO.TextReader = IO.File.OpenText(fileName)
                Return Newtonsoft.Json.JsonConvert.DeserializeObject(reader.ReadToEnd, type, settings)
            End Using
        Catch ex As Exception
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' One instance is reused by every SaveJson call, and its Formatting is set per call, so that
    ''' setting is shared between calls.
    ''' </summary>
    Private Shared jsonSerializer As New Newtonsoft.Json.JsonSerializer() With {
        .TypeNameHandling = Newtonsoft.Json.TypeNameHandling.Auto,
        .DefaultValueHandling = Newtonsoft.Json.DefaultValueHandling.Ignore
    }

    ''' <summary>
    ''' Throws for a Nothing value or an empty name. CreateText replaces any existing file, write
    ''' errors are swallowed, and the result is Nothing on every path.
    ''' </summary>
    Public Shared Function SaveJson(ByVal value As Object, ByVal fileName As String, Optional ByVal formatted As Boolean = False) As String
        If value Is Nothing Then Throw New ArgumentNullException("value", "Argument cannot be null (or Nothing in Visual Basic).")
        If fileName Is Nothing OrElse fileName.Length = 0 Then Throw New ArgumentNullException("fileName", "FileName is null (Nothing in Visual Basic) or empty.")

        Try
            jsonSerializer.Formatting = If(formatted = True, Newtonsoft.Json.Formatting.Indented, Newtonsoft.Json.Formatting.None)

            Using fileWriter As TextWriter = IO.File.CreateText(fileName)
                Using writer As New Newtonsoft.Json.JsonTextWriter(fileWriter)
                    jsonSerializer.Serialize(writer, value)
                End Using
            End Using

            If formatted Then jsonSerializer.Formatting = Newtonsoft.Json.Formatting.None
        Catch ex As Exception
        End Try

        Return Nothing
    End Function
End Class
End Namespace
