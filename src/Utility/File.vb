Namespace YouChoob.Utility
''' <summary>
''' Holds only shared helpers. The private constructor below stops instances being created.
''' </summary>
Friend NotInheritable Class File
    ''' <summary>
    ''' Determines whether the specified file fileName exists.
    ''' </summary>
    ''' <param name="fileName">Name of the file</param>
    ''' <returns>Boolean value</returns>
    ''' <remarks>Exceptions are caught and handled. If an exception occurs then the method returns False.</remarks>
    Friend Shared Function Exists(ByVal fileName As String) As Boolean

        ' Test conditions over which to abort...
        If fileName Is Nothing OrElse fileName.Length = 0 Then Return False

        ' Any exception is reported as False, so callers cannot tell a missing file from one they
        ' may not query.
        Try

            ' Test that the file exists
            Return IO.File.Exists(fileName)

        Catch e As Exception

            ' Handle exception by assuming the file does not exist
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Deletes the specified file if it exists.
    ''' </summary>
    ''' <param name="fileName">Name of the file</param>
    ''' <remarks>Exceptions are caught and handled.</remarks>
    Friend Shared Sub Delete(ByVal fileName As String)

        ' Every failure is swallowed, such as a file in use or access denied. A caller cannot tell
        ' from this method whether the file is gone.
        Try


            ' If the file exists then delete it
            If IO.File.Exists(fileName) Then
                IO.File.Delete(fileName)
            End If

        Catch e As Exception

            ' Exception ignored

        End Try

    End Sub
    ''' <summary>
    ''' Strips the supplied filename of invalid characters or replaces the invalid characters with valid replacements
    ''' </summary>
    ''' <param name="fileName">The filename to check and validate</param>
    ''' <returns>The validated filename</returns>
    ''' <remarks></remarks>
    Friend Shared Function ValidateFilename(ByVal fileName As String) As String

        ' If the input is NULL then return NULL
        If fileName Is Nothing Then Return Nothing

        ' Replace double quotes with individual inverted commas
        fileName = fileName.Replace("""", "''")

        ' Replace colons with hyphens
        fileName = fileName.Replace(":", " - ")

        ' Replace ' HTML character code with a normal inverted comma
        fileName = fileName.Replace("&#39;", "'")

        ' Get the invalid filename control characters...
        Dim invalidNameControlChars() As Char = IO.Path.GetInvalidFileNameChars()

        ' Work file
        Dim workFile As String = fileName

        ' Loop through the invalid filename chars
        For Each invalidChar As Char In invalidNameControlChars

            ' If the current file contains this char then replace it
            If workFile.IndexOf(invalidChar) <> -1 Then
                ' This loop must run after the quote and colon replacements above, since both
                ' characters are invalid and would otherwise simply vanish. Every other invalid
                ' character is removed outright: "A:B" becomes "A - B", but "x/y?" becomes "xy".
                ' Input made only of invalid characters falls through to "Untitled".
                workFile = workFile.Replace(invalidChar, "")
            End If

        Next

        ' If the file was empty then give it a default name
        If workFile.Length = 0 Then workFile = "Untitled"

        ' Return the work file
        Return workFile

    End Function
    ''' <summary>
    ''' Formats the filename by replacing various characters to friendlier versions
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Shared Function FormatFilename(ByVal fileName As String) As String

        ' If the input is NULL then return NULL
        If fileName Is Nothing Then Return Nothing

        ' New filename
        Dim newFileName As String = ""

        ' Remove semi-colons with " -"
        newFileName = fileName.Replace(": ", " - ")

        ' Remove &quot; with "'"
        newFileName = newFileName.Replace("&quot;", "'")

        ' Return the filename
        Return newFileName

    End Function
    ''' <summary>
    ''' Loads an image from a supplied fileName and returns the image with a bevel around the edges
    ''' </summary>
    ''' <param name="fileName">The disk file to load the image from</param>
    ''' <returns>The loaded image with bevel, or NOTHING if the image cannot be loaded</returns>
    ''' <remarks></remarks>
    Friend Shared Function LoadImage(ByVal fileName As String) As Image

        ' If the inpt is nothing then return nothing
        If fileName Is Nothing Then Return Nothing

        ' If the filename is empty return nothing
        If fileName.Length = 0 Then Return Nothing

        ' Image.FromFile keeps the file locked until that image is disposed. Copying into a new
        ' Bitmap lets the original be disposed before returning, which releases the file. Any
        ' failure, including an unreadable image, returns Nothing.
        Dim originalImage As Image = Nothing
        Dim g As Graphics = Nothing
        Try

            ' Test that the file exists
            If Not IO.File.Exists(fileName) Then Return Nothing

            ' Load the bitmap from the filename
            originalImage = Image.FromFile(fileName)

            ' Create a bitmap
            Dim bevelledImage As Bitmap = New Bitmap(originalImage)

            ' Get the graphics object
            g = Graphics.FromImage(bevelledImage)

            ' Build a bevel around it
            Dim boxRectangle As Rectangle = New Rectangle(0, 0, bevelledImage.Width - 1, bevelledImage.Height - 1)
            ' For a 100x80 image, the border is 0,0,99,79, because DrawRectangle covers width+1
            ' pixels. The highlight is 1,1,98,40, which sits inside the border and covers the top
            ' half. It fades diagonally from opaque white to white at alpha 32.
            Dim topHalfRectangle As Rectangle = New Rectangle(1, 1, bevelledImage.Width - 2, (bevelledImage.Height \ 2))

            ' Draw the bevel around the bitmap
            g.DrawRectangle(Pens.Black, boxRectangle)

            ' Build a gradient brush for the top of the bevel
            Dim topHalfBrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(topHalfRectangle, Color.White, Color.FromArgb(32, Color.White), Drawing2D.LinearGradientMode.ForwardDiagonal)

            ' Draw gradient to top half of bevel
            g.FillRectangle(topHalfBrush, topHalfRectangle)
            topHalfBrush.Dispose()

            ' Dispose of the graphics object
            g.Dispose()

            ' Dispose of the original image
            originalImage.Dispose()

            ' Return the image
            Return bevelledImage


        Catch e As Exception

            ' Exception caught, release the file and return NOTHING
            If g IsNot Nothing Then g.Dispose()
            If originalImage IsNot Nothing Then originalImage.Dispose()
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Prevents instantiation, since every member is Shared.
    ''' </summary>
    Private Sub New()
    End Sub

End Class
End Namespace
