' Lets the user pick one video format from a list passed to the constructor, shown as a modal
' dialog. Load sets Button2 as the bold accept button, which starts disabled, and Button1 as
' cancel, then fills the list view. Each row's Tag holds a format built from an Id. On accept, the
' Id is matched back to an entry in the stored list and exposed as SelectedFormat. On cancel,
' SelectedFormat is cleared.
Imports BiQubic.Suite.Controls
Imports YouChoob.Types

Namespace YouChoob.Forms
Friend Class QualitySelection

#Region "Constructor"

    Public Sub New(ByVal formats As List(Of VideoFormat))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormatsMap = formats
    End Sub

#End Region

#Region "Private Properties"

    ''' <summary>
    ''' The list given to the constructor; both filling the list view and resolving the selection
    ''' read from it.
    ''' </summary>
    Private Property FormatsMap As List(Of VideoFormat)

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Set only by the accept and cancel handlers, so callers should read it after the dialog
    ''' returns.
    ''' </summary>
    Public Property SelectedFormat As VideoFormat

#End Region

#Region "Private Event Handlers"

    Private Sub QualitySelection_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' configure form
        Me.graBottom.Button2.Enabled = False
        Me.graBottom.Button2.Font = New Font(Me.graBottom.Button2.Font.Name, Me.graBottom.Button2.Font.Size, FontStyle.Bold)
        Me.AcceptButton = Me.graBottom.Button2
        Me.CancelButton = Me.graBottom.Button1

        ' initialize form
        PopulateQualities()
    End Sub

    Private Sub QualitySelection_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub lvwQualities_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwQualities.SelectedIndexChanged
        ' Keeps accept disabled while nothing is selected.
        Me.graBottom.Button2.Enabled = (Me.lvwQualities.SelectedItems.Count > 0)
    End Sub

    Private Sub lvwQualities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwQualities.DoubleClick
        ' Checking Enabled first means a double-click with no selection does nothing.
        If Me.graBottom.Button2.Enabled Then Me.graBottom.Button2.PerformClick()
    End Sub

    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button2Clicked

        ' make sure a quality has been selected
        If Me.lvwQualities.SelectedItems.Count = 0 Then
            MessageBox.Show("You need to select a video quality before you can continue.", "No Quality Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' find the format matching the selected item
        For Each format As VideoFormat In FormatsMap
            ' The loop never exits early, so if two formats share an Id, the last one wins.
            If format.Id = DirectCast(Me.lvwQualities.SelectedItems.Item(0).Tag, VideoFormat).Id Then Me.SelectedFormat = format
        Next

        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button1Clicked

        ' clear the selection and cancel
        Me.SelectedFormat = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "Helper Methods"

    Private Sub PopulateQualities()

        ' Suspends redrawing while rows are added, and EndUpdate resumes it.
        Me.lvwQualities.BeginUpdate()

        For Each format As VideoFormat In FormatsMap
            ' The Tag gets a new object built from the Id alone, which is why accept looks the
            ' format up again by Id.
            Dim f As New VideoFormat(format.Id)
            Dim lvwItem As New ListViewItem("ID: " & f.Id.ToString()) With {.Tag = f}
            With lvwItem
                .SubItems.Add(f.Resolution)
                .SubItems.Add(f.Audio)
                .SubItems.Add(f.Format)
            End With
            Me.lvwQualities.Items.Add(lvwItem)
        Next

        If (Me.lvwQualities.Items.Count > 0) Then
            ' Selecting the first row raises SelectedIndexChanged, which enables accept.
            Me.lvwQualities.Items(0).Selected = True
            Me.lvwQualities.Items(0).Focused = True
        End If

        Me.lvwQualities.EndUpdate()
    End Sub

#End Region
End Class
End Namespace
