' Holds one batch item as a URL and an optional title, both starting as empty strings. One
' constructor fills them from a single string whose first "|" splits the URL from the title. The
' parameterless one, with the Serializable mark, lets instances be created and restored without
' input.
Namespace YouChoob.Types
<Serializable()> _
Public Class BatchEntry

    '----------------------------------------------------------
    ' Misc class variables
    '----------------------------------------------------------
    Dim _url As String = ""
    Dim _title As String = ""

    '----------------------------------------------------------
    ' Public properties
    '----------------------------------------------------------
    Public Property Url() As String
        Get
            Return _url
        End Get
        Set(value As String)
            _url = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
        End Set
    End Property


    '------------------------------------------------------------------
    ' Class constructor
    '------------------------------------------------------------------
    Public Sub New(ByVal url As String)

        ' If no url, do nothing
        If url Is Nothing Then Exit Sub

        ' Get index of separator
        Dim p As Integer = url.IndexOf("|"c)

        ' If found then decompose the string
        If p > 0 Then

            ' Get the URL
            Me.Url = url.Substring(0, p)

            ' Get the Title
            If url.Length > p Then
                Me.Title = url.Substring(p + 1)
            End If

        End If

    End Sub
    '------------------------------------------------------------------
    ' Class constructor
    '------------------------------------------------------------------
    Public Sub New()
    End Sub


End Class
End Namespace
