Public Class awnserdisplay
    ' The work is done in Load, not in New: Main only creates the default instance to close it.
    Private Sub awnserdisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If processes.ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim cell As ListViewItem.ListViewSubItem = processes.ListView1.SelectedItems(0).SubItems(1)
        ' A hidden row shows "Hidden (...)" and keeps its real arguments in Tag. The title shows
        ' only the visible text, so hidden arguments stay hidden.
        Dim arguments As String = cell.Text
        If cell.Tag IsNot Nothing Then arguments = cell.Tag.ToString
        Text = "Output : " & cell.Text
        TextBox1.Text = "No output received for this process yet."
        ' Main.ytdlawnsers holds pairs: arguments, then the output collected for them.
        For i As Integer = 0 To Main.ytdlawnsers.Count - 2 Step 2
            If Main.ytdlawnsers(i) = arguments Then
                TextBox1.Text = Main.ytdlawnsers(i + 1).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                Exit For
            End If
        Next
    End Sub
End Class
