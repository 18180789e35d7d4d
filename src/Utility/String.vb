' Text helpers: one title-cases the words of a string while leaving listed exception words as
' typed, and one maps numeric format ids to quality labels.
Imports System.Globalization

Namespace YouChoob.Utility
Class [String]
    'Exceptions can be defined by the user (separate exceptions with semicolons)
    Friend Shared Function CapitaliseWords(ByVal text As String, ByVal wordExceptions As String) As String
        If text Is Nothing Then Return Nothing
        If text.Length = 0 Then Return ""
        If wordExceptions Is Nothing Then wordExceptions = ""

        Dim words() As String = text.Split(" ")
        Dim exceptions() As String = wordExceptions.Split(";")
        Dim exception As Boolean
        Dim result As String = ""

        For Each word As String In words
            For Each e As String In exceptions
                If word.ToLower(CultureInfo.CurrentCulture) = e.ToLower(CultureInfo.CurrentCulture) Then exception = True
            Next

            If word.Length <= 1 Then
                If exception = False Then
                    result &= word.ToUpper(CultureInfo.CurrentCulture) & " "
                Else
                    result &= word & " "
                End If
            Else
                If exception = False Then
                    result &= word.Substring(0, 1).ToUpper(CultureInfo.CurrentCulture) & word.Substring(1).ToLower(CultureInfo.CurrentCulture) & " "
                Else
                    result &= word & " "
                End If
            End If

            ' Reset for each word, because the inner loop only ever sets it.
            exception = False
        Next

        ' Drops the single trailing space added after the last word.
        Return result.Substring(0, result.Length - 1)
    End Function

    'Returns the quality based on the format id.
    'See http://en.wikipedia.org/wiki/YouTube for an up-to-date list.
    Friend Shared Function GetVideoFormatName(ByVal formatId As Integer) As String
        ' Unlisted ids fall to "Unknown"; for example 34 gives "Good Quality" and 22 gives "High
        ' Def".
        Select Case formatId
            Case 13, 17
                Return "Low Quality"
            Case 6, 18, 34
                Return "Good Quality"
            Case 35
                Return "High Quality"
            Case 22
                Return "High Def"
            Case Else
                Return "Unknown"
        End Select
    End Function
End Class
End Namespace
