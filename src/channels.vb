''' <summary>
''' Manages the list of tracked channels in ListView1, where each row holds a channel URL, its
''' display name and the ID of the last item seen. On load the rows are built from
''' Main.channelslist, a flat list of strings in groups of three, and on closing the same triples go
''' back to Main.channelslist and My.Settings.channels. Adding a channel inserts a row with a
''' placeholder name, then loads the URL in a hidden WebBrowser whose completion handler fills in
''' the name from the page title. Rows can also be saved to or read from a text file, opened in the
''' default browser or removed.
''' </summary>
Public Class channels

    Private Sub channels_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Load content of MusicTracker.Main.ChannelsList into our ListView
        ListView1.Items.Clear()
        For Each i As String In Main.channelslist
            ' The flat list holds triples of URL, name and last seen ID, so a position divisible
            ' by 3 starts a new row and the next two strings become its subitems.
            If Main.channelslist.IndexOf(i) Mod 3 = 0 Then
                'This is an URL
                ListView1.Items.Add(i)
                If i.Contains("://www.youtube.com") Then
                    ' Image 0 marks YouTube rows and image 1 marks SoundCloud rows; rows for any
                    ' other site get no image.
                    ListView1.Items(ListView1.Items.Count - 1).ImageIndex = 0
                ElseIf i.Contains("soundcloud.com") Then
                    ListView1.Items(ListView1.Items.Count - 1).ImageIndex = 1
                End If
            Else
                'This is any other text, so adding this as subitem.
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(i)
            End If
        Next
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'This is the OLD way.
        Dim URL As String = My.Computer.Clipboard.GetText
        ' A blank answer, or cancelling the box, gives an empty string, which is kept as the last
        ' seen ID.
        Dim lastseen As String = InputBox("Type the Video ID of the last video you viewed (or the last song you listened) on this channel or leave blank to scan the entire channel. Please note scanning the entire channel may take some time.")
        addchannelengine(URL, lastseen)
    End Sub

    ''' <summary>
    ''' Builds a full three-column row from a URL and a last seen value, then starts the
    ''' asynchronous name lookup handled by getchname.
    ''' </summary>
    Sub addchannelengine(URL As String, lastseen As String)
        'This sub is like the click event for the add Button
        ListView1.Items.Add(URL)
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Getting Channel Name...")
        If URL.Contains("://www.youtube.com") Then
            ListView1.Items(ListView1.Items.Count - 1).ImageIndex = 0
        ElseIf URL.Contains("soundcloud.com") Then
            ListView1.Items(ListView1.Items.Count - 1).ImageIndex = 1
        End If
        If URL.Contains("://www.youtube.com") Then
            'We have a YouTube Link. Need to parse it
            'Youtube format: www.youtube.com/watch?v=xxxxxxxxx
            If lastseen.StartsWith("https://www.youtube.com") Then
                lastseen = Mid(lastseen, 33)
                If lastseen.Contains("&") Then
                    lastseen = Mid(lastseen, 1, InStr(lastseen, "&") - 1)
                End If
            End If
        ElseIf URL.Contains("soundcloud.com") Then
            'Soundcloud. We have to remove the website part and props.
            If lastseen.Contains("/") Then
                ' Keeps only the text after the last slash, so a pasted track URL is reduced to
                ' its final path segment.
                lastseen = Mid(lastseen, InStrRev(lastseen, "/") + 1)
            End If
        End If
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(lastseen)
        ' Each added channel gets its own browser; getchname disposes it once the page has loaded.
        Dim browser As New WebBrowser
        AddHandler browser.DocumentCompleted, AddressOf getchname
        browser.Navigate(URL)
    End Sub

    Sub getchname(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        Dim browser As WebBrowser = sender
        Dim channelname As String = ""
        If browser.Url.ToString.Contains("://www.youtube.com") Then
            'YouTube
            channelname = Mid(browser.DocumentTitle, 1, Math.Max(Len(browser.DocumentTitle) - 10, 0))
        ElseIf browser.Url.ToString.Contains("soundcloud.com") Then
            'SoundCloud
            channelname = Mid(browser.DocumentTitle, 1, Math.Max(InStrRev(browser.DocumentTitle, "|") - 2, 0))
        End If
        For Each i As ListViewItem In ListView1.Items
            'Find item that corresponds and update its value
            If i.Text = browser.Url.ToString Then
                i.SubItems(1).Text = channelname
            End If
        Next
        browser.Dispose()
    End Sub

    ''' <summary>
    ''' Every row must have both subitems here, since SubItems(2) is read for each row.
    ''' </summary>
    Private Sub channels_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim channelslist As New List(Of String)
        For Each i As ListViewItem In ListView1.Items
            channelslist.Add(i.Text)
            channelslist.Add(i.SubItems(1).Text)
            channelslist.Add(i.SubItems(2).Text)
        Next
        Main.channelslist = channelslist
        Dim channelscoll As New System.Collections.Specialized.StringCollection
        For Each i As ListViewItem In ListView1.Items
            channelscoll.Add(i.Text)
            channelscoll.Add(i.SubItems(1).Text)
            channelscoll.Add(i.SubItems(2).Text)
        Next
        My.Settings.channels = channelscoll
        Main.sawvideos.Clear()
        ' One empty entry is added to Main.sawvideos per channel, so 4 channels give 12 strings
        ' and 4 entries.
        For i = 1 To channelscoll.Count / 3
            Main.sawvideos.Add("")
        Next
        ' maxinstances is only ever raised to the channel count, never lowered.
        If My.Settings.maxinstances < ListView1.Items.Count Then
            My.Settings.maxinstances = ListView1.Items.Count
        End If
        My.Settings.Save()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Dim url As String = "https://www.youtube.com/user/TheBounceUnited/videos"
        ListView1.Items.Add(url)
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Getting Channel Name...")
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("uZWhFYDGa-s")
        Dim browser As New WebBrowser
        AddHandler browser.DocumentCompleted, AddressOf getchname
        browser.Navigate(url)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        'This is the removechannel button
        For Each i As ListViewItem In ListView1.SelectedItems
            ListView1.Items.Remove(i)
        Next
    End Sub

    Private Sub channels_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+V reuses the add button, which takes the channel URL from the clipboard.
        If e.KeyCode = Keys.V And e.Control = True Then
            ToolStripButton1.PerformClick()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        'Save to file
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim content As String = ""
            For Each i As ListViewItem In ListView1.Items
                ' Every row is written as three CRLF-separated lines, each row preceded by a CRLF.
                content &= vbCrLf & i.Text & vbCrLf & i.SubItems(1).Text & vbCrLf & i.SubItems(2).Text
            Next
            ' Len(vbCrLf) is 2, so Mid starts at the second character and drops only the leading
            ' CR; the LF left in front is removed again when the file is opened.
            content = Mid(content, Len(vbCrLf))
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, content, False)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        'Open from file
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ListView1.Items.Clear()
            ' Splitting on CR leaves each piece with a leading LF, which is stripped below; an
            ' empty file yields one empty piece and so one empty row.
            Dim pieces() As String = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName).Split(vbCr)
            Dim index As Integer = -1
            For Each i As String In pieces
                index += 1
                ' As on load, every third piece starts a new row and the two after it become its
                ' name and last seen ID.
                If index Mod 3 = 0 Then
                    ListView1.Items.Add(i.Replace(vbLf, ""))
                Else
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(i.Replace(vbLf, ""))
                End If
            Next
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' The edit dialog opens from a double-click only when exactly one row is selected.
        If ListView1.SelectedItems.Count = 1 Then
            Dim editdialog As New editchannel
            editdialog.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' All rows are deselected first, so no row is selected when the dialog opens from this
        ' button.
        For Each i As ListViewItem In ListView1.Items
            i.Selected = False
        Next
        Dim editdialog As New editchannel
        editdialog.ShowDialog()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        For Each i As ListViewItem In ListView1.SelectedItems
            ' Each selected URL is passed to the shell, which opens it with the system's default
            ' handler.
            System.Diagnostics.Process.Start(i.Text)
        Next
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Tells the user which sites the row parsing above handles, namely YouTube and SoundCloud,
        ' and points to other options for other sites.
        MsgBox("Officially, Dalmeza MusicTracker is only compatible with theses websites :" & vbCrLf & vbCrLf & _
               "  - YouTube" & vbCrLf & "  - SoundCloud" & vbCrLf & vbCrLf & _
               "This project uses youtube-dl to get files and info from the Internet. It is compatible with hundreds of websites, but our software has then to analyza awnsers from youtube-dl and this  " & vbCrLf & _
               "operation must be done on a case-by-case basis. We actually did that only for YouTube and SoundCloud. If you want to download music or videos from other websites, you have two options." & vbCrLf & _
               "You can either asks us to add a new website to the list of supported websites, or you can use our other freeware, YouTube Downloader. If you're interested, please use the More > Download Videos also button in the Main Window.")
    End Sub

End Class
