' Form that offers three feedback types in a drop-down when it loads, and closes when either
' bottom button is clicked.
Namespace YouChoob.Forms
Friend Class Feedback

    Private Sub Feedback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cboType.Items.AddRange(New String() {"Bug Report", "Download Problem", "Suggestion"})
        ' Selects the first entry so the form opens with a type already chosen.
        Me.cboType.SelectedIndex = 0
    End Sub

    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button2Clicked
        Me.Close()
    End Sub

    Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button1Clicked
        ' Button1 does the same as Button2 and reads nothing from the form before closing.
        Me.Close()
    End Sub

End Class
End Namespace
