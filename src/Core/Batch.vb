' Keeps an ordered queue of URLs in the shared settings list Common.Settings.Main.Batch.List.
' Adding and inserting trim the URL and skip it when ContainsUrl finds a match that ignores case,
' so the list holds no such duplicates. Removal deletes one match that ignores case, and GetUrl
' reads the head of the queue and can dequeue it.
Option Strict On

Namespace YouChoob.Core
    Friend Class Batch
        Friend Shared Sub AddUrl(ByVal url As String)
            url = url.Trim()
            If Not ContainsUrl(url) Then Common.Settings.Main.Batch.List.Add(url)
        End Sub

        Friend Shared Sub InsertUrl(ByVal url As String, ByVal index As Integer)
            url = url.Trim()
            If Not ContainsUrl(url) Then Common.Settings.Main.Batch.List.Insert(index, url)
        End Sub

        Friend Shared Sub RemoveUrl(ByVal url As String)
            url = url.ToUpperInvariant()
            ' Scans from the end and stops after the first hit, so only one entry is removed; a
            ' URL with no match leaves the list unchanged.
            For i As Integer = Common.Settings.Main.Batch.List.Count - 1 To 0 Step -1
                If url = Common.Settings.Main.Batch.List(i).ToUpperInvariant() Then
                    Common.Settings.Main.Batch.List.RemoveAt(i)
                    Exit For
                End If
            Next
        End Sub

        Friend Shared Function ContainsUrl(ByVal url As String) As Boolean
            url = url.ToLower(Globalization.CultureInfo.InvariantCulture)
            For Each u As String In Common.Settings.Main.Batch.List
                If u.ToLower(Globalization.CultureInfo.InvariantCulture) = url Then Return True
            Next
            Return False
        End Function

        Friend Shared Function GetUrl(ByVal removeGotUrl As Boolean) As String
            If Common.Settings.Main.Batch.List.Count > 0 Then
                Dim url As String = Common.Settings.Main.Batch.List(0)
                If removeGotUrl = True Then Common.Settings.Main.Batch.List.RemoveAt(0)
                Return url
            End If
            ' An empty queue yields Nothing rather than throwing.
            Return Nothing
        End Function

        Friend Shared Function GetUrl() As String
            Return GetUrl(False)
        End Function
    End Class
End Namespace
