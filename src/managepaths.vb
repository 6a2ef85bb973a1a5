Public Class managepaths
    ' The default instance is shown again and again, so the list is refilled every time it shows.
    Private Sub managepaths_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Visible Then fill()
    End Sub

    Sub fill()
        ListBox1.Items.Clear()
        If Main.paths Is Nothing Then Exit Sub
        For Each path As String In Main.paths
            ListBox1.Items.Add(path)
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Remove button: the Save menu is built from Main.paths, so it no longer offers these.
        If Main.paths Is Nothing Then Exit Sub
        For Each path As String In ListBox1.SelectedItems
            Main.paths.Remove(path)
        Next
        fill()
    End Sub
End Class
