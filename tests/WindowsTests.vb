Imports System.Collections.Specialized
Imports System.Net
Imports System.Net.Sockets
Imports MusicTracker

' The jobs of the Tracking List, the History and the Debug Console.
<Collection("ui")>
Public Class WindowsTests
    Implements IDisposable

    Const One As String = "https://www.youtube.com/channel/UCone/videos"

    Public Sub New()
        Ui.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the process-wide default proxy that ServePagesTitled may have installed, so
        ' requests in later tests that rely on the default proxy don't go to a listener that has
        ' already stopped.
        WebRequest.DefaultWebProxy = Nothing
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' The entries are appended to main.channelslist before the channels form is shown, in triples
    ''' of address, name and last-seen value; these match the three columns that Rows reads back,
    ''' e.g. One, "One", "one2" becomes one row.
    ''' </summary>
    Private Shared Function Tracking(ParamArray entries() As String) As channels
        Dim main As Main = Ui.Start()
        main.channelslist.AddRange(entries)
        Dim list As channels = Ui.Forms.channels
        list.Show()
        Return list
    End Function

    Private Shared Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Serves every page asked through it as a proxy with this title, as the site would.</summary>
    Private Shared Sub ServePagesTitled(title As String)
        ' Port 0 lets the operating system pick a free port, and the port actually bound is read
        ' back from LocalEndpoint for the proxy.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' Points the process-wide default proxy at this listener, so a request that uses the
        ' default proxy receives the canned page instead of reaching the site.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
        Dim server As New Threading.Thread(
            Sub()
                ' Only one connection is accepted: the thread answers a single request and then
                ' stops the listener.
                Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New IO.StreamReader(stream)
                    ' Discards request lines up to the blank line that ends the headers; in VB a
                    ' Nothing string compares equal to "", so the loop also ends if the stream
                    ' closes early.
                    While reader.ReadLine() <> ""
                    End While
                    ' The HTTP/1.0 response has no Content-Length, so the body ends when the Using
                    ' block closes the stream; the title is inserted unescaped, so callers pass
                    ' already-encoded HTML such as "&amp;".
                    Dim page = Text.Encoding.UTF8.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & vbCrLf & "<html><head><title>" & title & "</title></head></html>")
                    stream.Write(page, 0, page.Length)
                End Using
                listener.Stop()
            End Sub)
        ' A background thread cannot keep the test process alive if AcceptTcpClient is still
        ' blocked because no request ever came.
        server.IsBackground = True
        server.Start()
    End Sub

    <Fact>
    Public Sub AddAChannelThenItsPageNamesIt()
        Dim list = Tracking()
        ' The last assertion expects the title to appear as "Sample & Co": the entity is decoded
        ' and the " - YouTube" suffix is dropped.
        ServePagesTitled("Sample &amp; Co - YouTube")
        Ui.OnDialog = Sub(f)
                          Dim edit = CType(f, editchannel)
                          edit.TextBox1.Text = "http://www.youtube.com/channel/UCnew/videos"
                          ' The watch address carries an extra &t=5 parameter, yet the row keeps
                          ' only the v value "abc" as last seen.
                          edit.TextBox2.Text = "https://www.youtube.com/watch?v=abc&t=5"
                          edit.Button1.PerformClick()
                      End Sub
        list.ToolStripButton3.PerformClick()
        ' Right after the click the name column holds the placeholder, so the real name is awaited
        ' afterwards rather than asserted here.
        Assert.Equal({"http://www.youtube.com/channel/UCnew/videos|Getting Channel Name...|abc"}, Rows(list.ListView1))
        Ui.WaitFor(Function() list.ListView1.Items(0).SubItems(1).Text = "Sample & Co")
    End Sub

    <Fact>
    Public Sub QuickPasteTakesTheClipboardAndAsksForTheLastSeen()
        Dim list = Tracking()
        ' The clipboard text becomes the channel address without a prompt; the dialog only asks
        ' for the last-seen track, whose address is reduced to "city-rain".
        Clipboard.SetText("https://soundcloud.com/artist")
        Ui.OnDialog = Sub(f)
                          f.Controls.OfType(Of TextBox).Single().Text = "https://soundcloud.com/artist/city-rain"
                          Ui.Click(f, "OK")
                      End Sub
        list.ToolStripButton1.PerformClick()
        Assert.Equal({"https://soundcloud.com/artist|Getting Channel Name...|city-rain"}, Rows(list.ListView1))
        Assert.Equal(1, list.ListView1.Items(0).ImageIndex)
    End Sub

    <Fact>
    Public Sub LastSeenKeepsTheVideoIdOrTheTrackName()
        Dim list = Tracking()
        ' A watch address is reduced to its v value, while a bare id or a track name is kept
        ' exactly as given.
        list.addchannelengine(One, "https://www.youtube.com/watch?v=xyz")
        list.addchannelengine(One, "plainid")
        list.addchannelengine("https://soundcloud.com/artist", "blue-hour")
        Assert.Equal({"xyz", "plainid", "blue-hour"}, list.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
    End Sub

    <Fact>
    Public Sub EditAChannelInPlaceAndRemoveOne()
        Dim list = Tracking(One, "One", "one2", "https://soundcloud.com/artist", "Artist", "")
        list.ListView1.Items(0).Selected = True
        Ui.OnDialog = Sub(f)
                          Dim edit = CType(f, editchannel)
                          Assert.Equal(One, edit.TextBox1.Text)
                          edit.TextBox2.Text = "https://www.youtube.com/watch?v=one3&t=5"
                          edit.Button1.PerformClick()
                      End Sub
        ' The double-click handler is driven with a two-click left-button event on the selected
        ' first row; the edit form is expected to open already holding that row's address.
        Ui.Run(list, "ListView1_MouseDoubleClick", list.ListView1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        ' The edited row keeps its address, returns to the name placeholder and takes "one3" from
        ' the watch address.
        Assert.Equal(One & "|Getting Channel Name...|one3", Rows(list.ListView1)(0))
        list.ListView1.Items(0).Selected = True
        list.ToolStripButton2.PerformClick()
        Assert.Equal({"https://soundcloud.com/artist|Artist|"}, Rows(list.ListView1))
    End Sub

    <Fact>
    Public Sub SaveListAndRestoreItFromTheFile()
        Dim list = Tracking(One, "One", "one2", "https://soundcloud.com/artist", "Artist", "")
        ' Deleting the fixed temp file first keeps the outcome from depending on an earlier run.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "mt-list.amt")
        IO.File.Delete(file)
        Ui.OnDialog = Sub(f) Ui.ChooseFile(f, file)
        list.ToolStripButton4.PerformClick()
        Dim saved = Rows(list.ListView1)
        ' Clearing the rows before loading shows that the restored rows come from the file.
        list.ListView1.Items.Clear()
        Ui.OnDialog = Sub(f) Ui.ChooseFile(f, file)
        list.ToolStripButton5.PerformClick()
        Assert.Equal(saved, Rows(list.ListView1))
    End Sub

    <Fact>
    Public Sub SupportedWebsitesAreNamed()
        Dim list = Tracking()
        list.ToolStripButton7.PerformClick()
        Assert.Contains("  - YouTube" & vbCrLf & "  - SoundCloud", Ui.Messages.Single())
    End Sub

    <Fact>
    Public Sub ClosingTheListStoresTheChannelsAndRaisesTheInstances()
        ' Starting from a maximum of 1, closing the list is expected to leave it at 2, alongside
        ' two sawvideos entries.
        Ui.Settings.maxinstances = 1
        Dim list = Tracking(One, "One", "one2", "https://soundcloud.com/artist", "Artist", "")
        ' Editing the visible cell checks that closing reads the rows back, so "one4" replaces
        ' "one2" in channelslist and in the settings.
        list.ListView1.Items(0).SubItems(2).Text = "one4"
        list.Close()
        Assert.Equal({One, "One", "one4", "https://soundcloud.com/artist", "Artist", ""}, Ui.Forms.Main.channelslist)
        Assert.Equal(Ui.Forms.Main.channelslist, Ui.Settings.channels.Cast(Of String))
        Assert.Equal(2, Ui.Forms.Main.sawvideos.Count)
        Assert.Equal(2, Ui.Settings.maxinstances)
    End Sub

    <Fact>
    Public Sub HistoryListsFiltersGroupsAndRefuses()
        Dim main As Main = Ui.Start()
        ' History is stored flat, five values per entry: channel, address, title, date and status;
        ' here there are three entries across two channels.
        main.historycoll.AddRange({"One", "http://www.youtube.com/watch?v=one4", "Fourth Song", "01/12/2026", "Nothing",
                                   "Two", "http://www.youtube.com/watch?v=two2", "Other Song", "02/12/2026", "Cached",
                                   "One", "http://www.youtube.com/watch?v=one3", "Third Song", "03/12/2026", "Nothing"})
        Dim window As history = Ui.Forms.history
        window.Show()
        Assert.Equal("3 files", window.ToolStripLabel2.Text)
        Assert.Equal({"One", "Two"}, window.ListView1.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header))
        window.ToolStripTextBox1.Text = "song"
        ' Only the last filter counts: "other" matches just "Other Song", giving "3 files (1
        ' matching)".
        window.ToolStripTextBox1.Text = "other"
        Assert.Equal("3 files (1 matching)", window.ToolStripLabel2.Text)
        ' Index view drops the grouping, and Channel view restores one group per channel.
        window.IndexToolStripMenuItem.PerformClick()
        Assert.Empty(window.ListView1.Groups)
        window.ChannelToolStripMenuItem.PerformClick()
        Assert.Equal(2, window.ListView1.Groups.Count)
        Ui.Answers.Enqueue(DialogResult.Yes)
        window.ToolStripButton3.PerformClick()
        ' The status is every fifth value (indexes 4, 9, 14); only entries with status "Nothing"
        ' become "Nothing and refused", and "Cached" is left alone.
        Assert.Equal({"Nothing and refused", "Cached", "Nothing and refused"}, {main.historycoll(4), main.historycoll(9), main.historycoll(14)})
        window = Ui.Forms.history
        window.Show()
        Ui.Answers.Enqueue(DialogResult.Yes)
        ' After a Yes, this button empties both historycoll and the visible list.
        window.ToolStripButton2.PerformClick()
        Assert.Empty(main.historycoll)
        Assert.Empty(window.ListView1.Items)
    End Sub

    <Fact>
    Public Sub DebugConsoleShowsKillsAndLimitsTheProcesses()
        Dim main As Main = Ui.Start()
        main.ListView1.Items.Add(New ListViewItem({"One", "http://www.youtube.com/watch?v=one3", "Third Song", "Caching..."}))
        Dim caching = Process.Start(New ProcessStartInfo("sleep", "60") With {.UseShellExecute = False})
        ' Changing StartInfo.Arguments after Start does not affect the running process; it only
        ' changes the argument text the console reads back and groups by.
        caching.StartInfo.Arguments = "-x --audio-format ""mp3"" -- ""http://www.youtube.com/watch?v=one3"""
        Dim naming = Process.Start(New ProcessStartInfo("sleep", "60") With {.UseShellExecute = False})
        naming.StartInfo.Arguments = "--get-title -- ""http://www.youtube.com/watch?v=one4"""
        main.processlist.AddRange({caching, naming})
        ' Records "Fourth Song" as the answer for the naming process's arguments, which the
        ' double-click later displays.
        main.ytdlawnsered(naming.StartInfo.Arguments, "Fourth Song")
        Dim console As processes = Ui.Forms.processes
        console.Show()
        Ui.WaitFor(Function() console.ListView1.Items.Count = 2)
        ' The label reads as the count over the maximum: two processes against a maximum of 20.
        Assert.Equal("2 / 20", console.Label7.Text)
        Assert.Equal(2, console.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Group).Distinct().Count()) ' caching and title groups
        ' A double-click shows what the process wrote
        Dim shown As String = ""
        console.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text.StartsWith("--get-title")).Selected = True
        Ui.OnDialog = Sub(f)
                          shown = CType(f, awnserdisplay).TextBox1.Text
                          f.Close()
                      End Sub
        Ui.Run(console, "ListView1_MouseDoubleClick", console.ListView1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal("Fourth Song", shown)
        ' Delete kills the selected ones and resets their rows
        console.ListView1.SelectedItems.Clear()
        ' The earlier selection is cleared so that Delete acts only on the caching process.
        console.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text.StartsWith("-x")).Selected = True
        Ui.Answers.Enqueue(DialogResult.Yes)
        Ui.Run(console, "ListView1_KeyDown", console.ListView1, New KeyEventArgs(Keys.Delete))
        Assert.Equal({naming}, main.processlist)
        ' The main row that showed "Caching..." for the removed process is reset to "Not Cached".
        Assert.Equal("Not Cached", main.ListView1.Items(0).SubItems(3).Text)
        ' The slider sets the maximum of instances
        console.TrackBar1.Value = 5
        ' Setting Value in code does not raise TrackBar.Scroll, so the handler is run explicitly.
        Ui.Run(console, "TrackBar1_Scroll", console.TrackBar1, EventArgs.Empty)
        Assert.Equal(5, Ui.Settings.maxinstances)
        ' The naming process was never deleted, so it is killed here rather than left sleeping.
        naming.Kill()
    End Sub
End Class
