Imports MusicTracker

' The rules that the jobs rest on: how youtube-dl's lines are read, the argument quoting, the
' duplicate names, the quit confirmation and the status text.
<Collection("ui")>
Public Class RulesTests
    Implements IDisposable

    Const One As String = "https://www.youtube.com/channel/UCone/videos"
    Const Artist As String = "https://soundcloud.com/artist"

    Public Sub New()
        Ui.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' Joins the youtube-dl output line and the arguments that produced it with a seven-slash
    ''' separator, and hands them to the form's private SetText as one string.
    ''' </summary>
    Private Shared Sub Line(main As Main, output As String, arguments As String)
        Ui.Run(main, "SetText", output & "///////" & arguments)
    End Sub

    <Fact>
    Public Sub SetTextReadsEachKindOfYoutubeDlLine()
        Dim main As Main = Ui.Start()
        ' Channels are kept as triples of URL, name and last seen item; the third slot of each
        ' triple is what a later line is compared with.
        main.channelslist.AddRange({One, "One", "old", Artist, "Artist", "city-rain"})
        ' Two empty entries, one for each of the two channel triples.
        main.sawvideos.AddRange({"", ""})
        ' An id and a JSON line each add a row and five history entries, newest first kept
        Line(main, "new1", "-i --get-id -- " & One)
        Line(main, "{""title"": ""Blue Hour"", ""webpage_url"": ""https://soundcloud.com/artist/blue-hour"", ""webpage_url_basename"": ""blue-hour""}", "-i --dump-json -- " & Artist)
        ' Each row has four columns: channel name, URL, title and cache state. The id line builds
        ' a watch URL and leaves the title empty until a title line fills it.
        Assert.Equal({"One|http://www.youtube.com/watch?v=new1||Not Cached", "Artist|https://soundcloud.com/artist/blue-hour|Blue Hour|Not Cached"},
                     main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
        ' Two rows times five entries each gives 10.
        Assert.Equal(10, main.historycoll.Count)
        ' The last seen drops its row and stores the newest
        Line(main, "{""title"": ""City Rain"", ""webpage_url"": ""https://soundcloud.com/artist/city-rain"", ""webpage_url_basename"": ""city-rain""}", "-i --dump-json -- " & Artist)
        ' The line matching the Artist triple's last seen item adds no row.
        Assert.Equal(2, main.ListView1.Items.Count)
        ' Index 5 is the third slot of the second triple (3, 4, 5), so it now holds the newest
        ' item.
        Assert.Equal("blue-hour", main.channelslist(5))
        ' A title, then a download's progress and its end
        Dim url = "http://www.youtube.com/watch?v=new1"
        Line(main, "New Song", "--get-title -- """ & url & """")
        Assert.Equal("New Song", main.ListView1.Items(0).SubItems(2).Text)
        ' Index 2 holds the title and index 4 the cache state of the new1 row's entries, as the
        ' asserts here and below show.
        Assert.Equal("New Song", main.historycoll(2))
        ' The row to change is found by the URL after "--".
        Dim download = "-x --audio-format ""mp3"" --audio-quality ""320K"" --no-playlist -o ""x\0.%(ext)s"" --exec ""x\null.bat"" -- """ & url & """"
        Line(main, "[download]  45.0% of 1.00MiB", download)
        ' Progress lines are shown prefixed with "Caching... ".
        Assert.Equal("Caching... [download]  45.0% of 1.00MiB", main.ListView1.Items(0).SubItems(3).Text)
        Line(main, "[exec] Executing command: x\null.bat 'x/0.mp3'", download)
        Assert.Equal("Cached", main.ListView1.Items(0).SubItems(3).Text)
        Assert.Equal("Cached", main.historycoll(4))
        ' Marking as watched, then a refused login
        Dim mark = "-u id -p ""pw"" --skip-download --mark-watched -- """ & url & """"
        Line(main, "[youtube] new1: Marking watched", mark)
        Assert.Equal(0, main.timeformarkingwatched)
        ' Set to true first, so the assert below can show that the refused login turns it off.
        Ui.Settings.markasplayed = True
        Line(main, "WARNING: Unable to log in: Invalid username or password", mark)
        ' The Ui watcher captures each message box, so Single proves exactly one was shown.
        Assert.Equal("Unable to log in : wrong ID or password !", Ui.Messages.Single())
        Assert.False(Ui.Settings.markasplayed)
    End Sub

    <Fact>
    Public Sub JsonValuesAndDuplicateNames()
        Dim main As Main = Ui.Start()
        Dim json = "{""title"": ""A b"", ""webpage_url"": ""https://x/y"", ""webpage_url_basename"": ""y""}"
        Assert.Equal({"A b", "https://x/y", "y"}, {main.getstringfromjson(json, "title"), main.getstringfromjson(json, "webpage_url"), main.getstringfromjson(json, "webpage_url_basename")})
        ' Lowercases and drops spaces, parentheses and the dash: "Song (Live) - A" gives
        ' "songlivea".
        Assert.Equal("songlivea", main.removeduplicatesnamesconverter("Song (Live) - A"))
    End Sub

    <Fact>
    Public Sub QuoteArgumentFollowsTheWindowsRules()
        ' The backslash before a quote is doubled and the quote escaped, so a\"b becomes "a\\\"b".
        Assert.Equal("""a\\\""b""", Ui.Run(Ui.Start(), "quoteargument", "a\""b"))
        ' A trailing backslash is doubled so it can't escape the closing quote, while the one
        ' inside C:\dir stays single.
        Assert.Equal("""C:\dir\\""", Ui.Run(Ui.Forms.Main, "quoteargument", "C:\dir\"))
    End Sub

    <Fact>
    Public Sub SmartQuitAsksOnlyWhilePlaybackHasTracksLeft()
        ' Set after Reset, which sets it to "No".
        Ui.Settings.quitconfirm = "Smart"
        Dim main As Main = Ui.Start()
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        main.ListView1.Items.Add(New ListViewItem({"One", "u1", "t1", "Cached"}))
        main.ListView1.Items.Add(New ListViewItem({"One", "u2", "t2", "Cached"}))
        ' No answer is queued, so the watcher answers No and the close is cancelled.
        Ui.Run(main, "Main_FormClosing", main, closing)
        Assert.True(closing.Cancel)
        Assert.Equal("Are you sure you want to quit ?", Ui.Messages.Single())
        ' Nothing to ask on an empty list
        main.ListView1.Items.Clear()
        closing = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ui.Run(main, "Main_FormClosing", main, closing)
        Assert.False(closing.Cancel)
        ' Still one message: the empty list asked nothing.
        Assert.Single(Ui.Messages)
    End Sub

    <Fact>
    Public Sub StatusTextSaysHowLongSinceTheLastUpdate()
        Dim main As Main = Ui.Start()
        Dim status = Function(days As Integer) As String
                         ' Each call moves the last update back by the given days, then runs the
                         ' timer tick that rewrites the label.
                         Ui.Settings.lastupdate = Today.AddDays(-days)
                         Ui.Run(main, "Timer1_Tick", main, EventArgs.Empty)
                         Return main.ToolStripLabel1.Text
                     End Function
        Assert.Equal("Ready (Updated today)", status(0))
        Assert.Equal("Ready (Not updated for 3 days)", status(3))
        ' 17 days shows as 2 weeks (14) and 3 days.
        Assert.Equal("Ready (Not updated for 2 weeks and 3 days)", status(17))
        ' For months and years only the largest whole unit is shown: 100 days gives 3 months, 800
        ' gives 2 years.
        Assert.Equal("Ready (Not updated for 3 months)", status(100))
        Assert.Equal("Ready (Not updated for 2 years)", status(800))
    End Sub
End Class
