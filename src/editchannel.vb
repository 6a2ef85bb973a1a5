Public Class editchannel
    ' The row being edited, or Nothing when the dialog adds a new channel.
    Dim row As ListViewItem = Nothing

    Private Sub editchannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Tracking List opens this dialog with the row to edit selected, or with no selection
        ' to add a channel.
        If channels.ListView1.SelectedItems.Count > 0 Then
            row = channels.ListView1.SelectedItems(0)
            Text = "Edit Channel"
            TextBox1.Text = row.Text
            If row.SubItems.Count > 2 Then
                TextBox2.Text = row.SubItems(2).Text
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim URL As String = TextBox1.Text.Trim
        Dim lastseen As String = TextBox2.Text.Trim
        If URL = "" Then Exit Sub
        If row Is Nothing Then
            channels.addchannelengine(URL, lastseen)
        Else
            ' The edited channel is stored as Add stores it, in the row's place.
            Dim index As Integer = row.Index
            row.Remove()
            channels.addchannelengine(URL, lastseen)
            Dim edited As ListViewItem = channels.ListView1.Items(channels.ListView1.Items.Count - 1)
            edited.Remove()
            channels.ListView1.Items.Insert(index, edited)
        End If
    End Sub
End Class
