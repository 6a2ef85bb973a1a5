Imports System.Collections.Specialized
Imports MusicTracker

' The jobs of the main window, on the youtube-dl stand-in and the tests' catalogue.
<Collection("ui")>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Channel URLs as the settings store them; the tests pass each one followed by a display name
    ''' and a last-seen id, three strings per channel.
    ''' </summary>
    Const One As String = "https://www.youtube.com/channel/UCone/videos"
    Const Two As String = "https://www.youtube.com/channel/UCtwo/videos"
    ''' <summary>
    ''' For a SoundCloud channel the last-seen entry holds a track slug such as "city-rain", because
    ''' its track URLs end in the slug.
    ''' </summary>
    Const Artist As String = "https://soundcloud.com/artist"

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each test and Dispose after
    ''' it; all tests in the ui collection run one at a time, never in parallel.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' ParamArray lets callers write the channel triples or paths flat, in one argument list.
    ''' </summary>
    Private Shared Function Collection(ParamArray entries() As String) As StringCollection
        Dim coll As New StringCollection
        coll.AddRange(entries)
        Return coll
    End Function

    ''' <summary>Starts with these channels (URL, name, last seen), updates and waits for the names.</summary>
    Private Shared Function Updated(ParamArray channels() As String) As Main
        ' Channels are set before Start so that the new window restores them.
        Ui.Settings.channels = Collection(channels)
        Dim main As Main = Ui.Start()
        ' A click on this toolbar button starts the update.
        main.ToolStripButton1.PerformClick()
        ' The button shows other text while the update runs, so reading Update and being enabled
        ' again marks the end of the update.
        Ui.WaitFor(Function() main.ToolStripButton1.Text = "Update" AndAlso main.ToolStripButton1.Enabled)
        ' Column 2 holds the title, and an empty one means the track isn't named yet; Row looks
        ' rows up by title, so it needs every title filled in.
        Ui.WaitFor(Function() main.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(2).Text <> ""))
        Return main
    End Function

    Private Shared Function Row(main As Main, title As String) As ListViewItem
        ' First throws when no row has that title, which fails the calling test.
        Return main.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = title)
    End Function

    ''' <summary>Double-clicks the row and waits until it is cached.</summary>
    Private Shared Sub Cache(main As Main, item As ListViewItem)
        ' Clearing first leaves item as the only selected row, so the double-click acts on it
        ' alone.
        main.ListView1.SelectedItems.Clear()
        item.Selected = True
        Ui.Run(main, "ListView1_MouseDoubleClick")
        ' The row reading Cached and an empty processlist together show that the download and
        ' every process it started have ended.
        Ui.WaitFor(Function() item.SubItems(3).Text = "Cached" AndAlso main.processlist.Count = 0)
    End Sub

    Private Shared Sub Play(main As Main, item As ListViewItem)
        Cache(main, item)
        ' A second double-click, on the row that is now cached, plays it.
        Ui.Run(main, "ListView1_MouseDoubleClick")
        Ui.WaitFor(Function() main.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying)
    End Sub

    <Fact>
    Public Sub StartRestoresTheStoredChannels()
        ' One triple: URL, name and last seen id one2, restored unchanged into channelslist.
        Ui.Settings.channels = Collection(One, "One", "one2")
        Dim main As Main = Ui.Start()
        Assert.Same(main, Ui.Forms.Main)
        Assert.Equal({One, "One", "one2"}, main.channelslist)
        Assert.Equal(1, main.sawvideos.Count)
    End Sub

    <Fact>
    Public Sub StartupCheckAsksOnceAfterAVersionChangeAndOpensTheDebugConsole()
        ' An older previousversion makes the check report the move to the running version, and
        ' launchdebug makes it open the processes window.
        Ui.Settings.previousversion = "1.0.14"
        Ui.Settings.launchdebug = True
        ' One queued Yes, since the check asks its question once after a version change.
        Ui.Answers.Enqueue(DialogResult.Yes)
        Dim main As Main = Ui.Start(startupcheck:=True)
        Ui.WaitFor(Function() Ui.Forms.processes.Visible, 15)
        Assert.StartsWith("Finished updating to 1.1.4", Ui.Messages.Single())
        ' The check also records today as the day youtube-dl was last updated.
        Assert.Equal(Today, Ui.Settings.ytdllastupdate)
        Assert.Equal("1.1.4", Ui.Settings.previousversion)
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub StartupCheckStopsWhenAToolIsMissingBesideTheProgram()
        ' Moving youtube-dl.exe away from the startup folder makes the check find a tool missing;
        ' Finally moves it back so later tests still find it.
        Dim tool = IO.Path.Combine(Application.StartupPath, "youtube-dl.exe")
        IO.File.Move(tool, tool & ".away")
        Try
            Ui.Settings.channels = Collection(One, "One", "one2")
            Ui.Settings.updateonstartup = True
            Dim main As Main = Ui.Start(startupcheck:=True)
            Ui.WaitFor(Function() Ui.Messages.Count > 0, 15)
            Assert.StartsWith("FATAL ERROR : youtube-dl.exe, ffmpeg.exe or ffprobe.exe are missing.", Ui.Messages(0))
            ' After the fatal message the main window is hidden.
            Ui.WaitFor(Function() Not main.Visible)
            Assert.Equal("Update", main.ToolStripButton1.Text) ' the check ends there: no update starts
        Finally
            IO.File.Move(tool & ".away", tool)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateListsNewTracksStopsAtTheLastSeenAndStoresTheNewest()
        ' Worked example: One (last seen one2) yields one3 and one4, Two (no last seen) yields
        ' two1 and two2, Artist (last seen city-rain) yields blue-hour, five rows in all.
        Dim main As Main = Updated(One, "One", "one2", Two, "Two", "", Artist, "Artist", "city-rain")
        Dim urls = main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToList()
        ' The URLs are compared sorted, because this test doesn't fix the order of the rows.
        Assert.Equal({"http://www.youtube.com/watch?v=one3", "http://www.youtube.com/watch?v=one4",
                      "http://www.youtube.com/watch?v=two1", "http://www.youtube.com/watch?v=two2",
                      "https://soundcloud.com/artist/blue-hour"}, urls.OrderBy(Function(u) u))
        ' channelslist holds URL, name and last seen per channel, so index 2 is One's last seen
        ' and index 8 Artist's; each now holds its newest id.
        Assert.Equal("one4", main.channelslist(2))
        Assert.Equal("blue-hour", main.channelslist(8))
        ' Five tracks at five history strings each give 25; other tests read a track's status
        ' three strings after its URL.
        Assert.Equal(25, main.historycoll.Count)
        ' Rows are grouped by channel name, and Other Song comes from Two.
        Assert.Equal("Two", Row(main, "Other Song").Group.Header)
        Assert.Equal("Seen previously but not opened", main.ListView1.Groups(0).Header)
        Assert.Equal(0, main.processlist.Count)
        ' A second update asks first
        main.ToolStripButton1.PerformClick()
        ' This time no update starts, and with no Yes queued the button still reads Update.
        Assert.StartsWith("The software have already been updated", Ui.Messages.Single())
        Assert.Equal("Update", main.ToolStripButton1.Text)
    End Sub

    <Fact>
    Public Sub NamingFillsTitlesInTheListAndTheHistory()
        ' Two has no last seen, so both its tracks are listed: two1, named Fourth-Song, and two2,
        ' named Other Song.
        Dim main As Main = Updated(Two, "Two", "")
        ' Sorting descending gives a fixed order: "Other Song" before "Fourth-Song".
        Assert.Equal({"Other Song", "Fourth-Song"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).OrderByDescending(Function(t) t))
        Assert.Contains("Other Song", main.historycoll.Cast(Of String))
        ' The status label ends with the count of tracks, two here.
        Ui.WaitFor(Function() main.ToolStripLabel1.Text = "Ready (2 tracks)")
    End Sub

    <Fact>
    Public Sub RemoveDuplicatesAfterNamingDropsMatchingNames()
        ' Worked example: One (last seen one3) lists only one4, Fourth Song, and Two lists
        ' Fourth-Song and Other Song; Fourth Song and Fourth-Song are expected to count as
        ' duplicates, so three rows become two.
        Ui.Settings.removeduplicates = True
        Dim main As Main = Updated(One, "One", "one3", Two, "Two", "")
        Ui.WaitFor(Function() main.ListView1.Items.Count = 2)
        Dim kept = main.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text.StartsWith("Fourth")).SubItems(1).Text
        ' Either of the pair may be the one kept, so the dropped URL is worked out from the row
        ' still shown.
        Dim dropped = If(kept.EndsWith("one4"), "two1", "one4")
        ' The dropped track stays in the history, and its status there, three strings after its
        ' URL, says why it isn't shown.
        Assert.Equal("Duplicate; not displayed", main.historycoll(main.historycoll.IndexOf("http://www.youtube.com/watch?v=" & dropped) + 3))
    End Sub

    <Fact>
    Public Sub PlayCachesTheRowThenAutoPlayPlaysIt()
        Dim main As Main = Updated(One, "One", "one2")
        ' With ToolStripButton5 checked, one double-click is expected to cache the track and then
        ' play it.
        main.ToolStripButton5.Checked = True
        Dim third = Row(main, "Third Song")
        third.Selected = True
        Ui.Run(main, "ListView1_MouseDoubleClick")
        ' Right after the double-click the row already reads Caching..., before the download ends.
        Assert.StartsWith("Caching...", third.SubItems(3).Text)
        Ui.WaitFor(Function() main.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying)
        Assert.Equal("Cached", third.SubItems(3).Text)
        ' The cached file is named after the row's index and its path uses backslashes; the stub
        ' player turns them into slashes before probing.
        Assert.EndsWith("\" & third.Index & ".mp3", main.AxWindowsMediaPlayer1.URL)
        Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Cache, third.Index & ".mp3")))
        ' Label3 counts from 1, so row index 0 shows 1.
        Assert.Equal({"Third Song", "One", CStr(third.Index + 1)}, {main.Label1.Text, main.Label4.Text, main.Label3.Text})
        ' The duration comes from probing the downloaded tone; 00:12 in the next test fixes it
        ' near 12 seconds, and the range leaves room for encoder padding.
        Assert.InRange(main.AxWindowsMediaPlayer1.currentMedia.duration, 11.5, 12.5)
    End Sub

    <Fact>
    Public Sub PlayerControlsPauseSeekReplayAndFindTheRow()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        Play(main, third)
        Dim player = main.AxWindowsMediaPlayer1
        ' Button2 is only waited on until it is enabled; clicking it pauses the playing track.
        Ui.WaitFor(Function() main.Button2.Enabled)
        main.Button2.PerformClick()
        Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, player.playState)
        ' Setting Value doesn't raise Scroll, so the handler is run by hand; the bar counts
        ' seconds, so 6 seeks to 00:06 of the 12-second track.
        main.TrackBar1.Value = 6
        Ui.Run(main, "TrackBar1_Scroll", main.TrackBar1, EventArgs.Empty)
        Assert.Equal("00:06 / 00:12", main.Label2.Text)
        ' Space resumes play from the paused position, 6 seconds.
        Ui.Run(main, "Main_KeyDown", main, New KeyEventArgs(Keys.Space))
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
        ' Playing 1.1 seconds from 6 reaches about 7.1, so 7 to 8 leaves room for timing.
        Threading.Thread.Sleep(1100)
        Assert.InRange(player.Ctlcontrols.currentPosition, 7, 8)
        ' Button5 starts the track again from its beginning, so the position falls back to near 0.
        main.Button5.PerformClick()
        Assert.InRange(player.Ctlcontrols.currentPosition, 0, 0.5)
        ' TrackBar2 sets the volume; again its Scroll handler is called directly.
        main.TrackBar2.Value = 30
        Ui.Run(main, "TrackBar2_Scroll", main.TrackBar2, EventArgs.Empty)
        Assert.Equal(30, player.settings.volume)
        ' With no row selected, a click on the title label selects the row that is playing.
        main.ListView1.SelectedItems.Clear()
        Ui.Run(main, "Label1_Click", main.Label1, EventArgs.Empty)
        Assert.True(third.Selected)
    End Sub

    <Fact>
    Public Sub PlayerModeCachesAheadAndMovesToTheNextRowAtTheEnd()
        Dim main As Main = Updated(Two, "Two", "")
        main.ToolStripButton5.Checked = True
        ' ToolStripButton6 turns Player Mode on, which caches the next rows ahead and moves on
        ' when a track ends.
        main.ToolStripButton6.PerformClick()
        Dim first = main.ListView1.Items(0)
        Dim second = main.ListView1.Items(1)
        first.Selected = True
        Ui.Run(main, "ListView1_MouseDoubleClick")
        Ui.WaitFor(Function() main.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying)
        ' The second row is cached while the first one plays.
        Ui.WaitFor(Function() second.SubItems(3).Text = "Cached")
        ' Row 1's file is 1.mp3; the switch waits for the first track to end, so this wait gets a
        ' longer limit.
        Ui.WaitFor(Function() main.AxWindowsMediaPlayer1.URL.EndsWith("\1.mp3"), 10)
        Assert.Equal({second.SubItems(2).Text, "2"}, {main.Label1.Text, main.Label3.Text})
        ' A position of at least 1 shows the second track is really playing, not just loaded.
        Ui.WaitFor(Function() main.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= 1)
        Assert.True(second.Selected)
        ' The window title follows the track now playing.
        Assert.Equal(second.SubItems(2).Text & " - Dalmeza MusicTracker 1.1.4", main.Text)
    End Sub

    <Fact>
    Public Sub CacheAllCachesEveryRowWithinItsLimit()
        ' With no last seen, every One track is listed and Cache All has them all to cache.
        Dim main As Main = Updated(One, "One", "")
        main.CacheAllToolStripMenuItem.PerformClick()
        Ui.WaitFor(Function() main.ListView1.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(3).Text.StartsWith("Caching")))
        Assert.Equal(1, main.processlist.Count) ' the limit is the Player Mode length, 1
        ' The long limit leaves time for the rows to be cached one after another under the limit
        ' of one.
        Ui.WaitFor(Function() main.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(3).Text = "Cached"), 40)
    End Sub

    <Fact>
    Public Sub MarkAsPlayedLogsInAndMarksTheTrackAfterTenSeconds()
        Dim main As Main = Updated(One, "One", "one2")
        ' The login dialog is filled in as it opens; the password holds a quote and a backslash,
        ' which must reach youtube-dl's -p intact to match the catalogue account exactly.
        Ui.OnDialog = Sub(f)
                          Dim login = CType(f, ytlogin)
                          login.TextBox1.Text = "tester"
                          login.TextBox2.Text = "se""cret\"
                          login.Button1.PerformClick()
                      End Sub
        main.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.PerformClick()
        Assert.True(Ui.Settings.markasplayed)
        Assert.Equal("tester", Ui.Settings.ytid)
        Assert.DoesNotContain("cret", Ui.Settings.ytpwd) ' the password is not stored as plain text
        Dim watched = Environment.GetEnvironmentVariable("YTDL_CATALOGUE") & ".watched"
        IO.File.Delete(watched)
        Play(main, Row(main, "Third Song"))
        ' Per the test's name the mark follows ten seconds of play, so the wait limit is raised.
        Ui.WaitFor(Function() IO.File.Exists(watched), 20)
        Assert.Equal("tester http://www.youtube.com/watch?v=one3", IO.File.ReadAllText(watched).Trim())
        ' The login process, whose arguments begin with -u, must have ended too.
        Ui.WaitFor(Function() Not main.processlist.Any(Function(p) p.StartInfo.Arguments.StartsWith("-u")), 10)
    End Sub

    <Fact>
    Public Sub MarkAsPlayedWithARefusedLoginSaysSoAndTurnsTheOptionOff()
        Ui.Settings.markasplayed = True
        Ui.Settings.ytid = "tester"
        Ui.Settings.ytpwd = "wrong"
        Dim main As Main = Updated(One, "One", "one2")
        Play(main, Row(main, "Third Song"))
        Ui.WaitFor(Function() Ui.Messages.Count > 0, 20)
        Assert.Equal("Unable to log in : wrong ID or password !", Ui.Messages.Single())
        Assert.False(main.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub SaveCopiesTheCachedTrackToARememberedFolderAndAsksBeforeReplacing()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        Cache(main, third)
        ' The folder ends with a separator, as remembered paths do, and the saved file is named
        ' after the track title.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "mt-saved") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(folder)
        IO.File.Delete(folder & "Third Song.mp3")
        ' Once added to paths, this folder has an entry in the Save menu; Items(6) is that entry
        ' here, and Items(0) is Browse, as the next test uses.
        main.paths.Add(folder)
        main.saveas.Show()
        main.saveas.Items(6).PerformClick()
        Assert.True(IO.File.Exists(folder & "Third Song.mp3"))
        Assert.Equal("Saved in " & folder & "Third Song.mp3", third.SubItems(3).Text)
        ' A saved track's status in the history becomes Downloaded.
        Assert.Equal("Downloaded", main.historycoll(main.historycoll.IndexOf(third.SubItems(1).Text) + 3))
        ' Saving again asks before replacing; No keeps the file
        IO.File.WriteAllText(folder & "Third Song.mp3", "kept")
        ' Arguments are the row index, the full target path and the track URL from column 1.
        main.savefile(third.Index, folder & "Third Song.mp3", third.SubItems(1).Text)
        Assert.StartsWith("Warning : this file already exists !", Ui.Messages.Single())
        Assert.Equal("kept", IO.File.ReadAllText(folder & "Third Song.mp3"))
        ' The played file is saved with no row selected
        Ui.Run(main, "ListView1_MouseDoubleClick")
        main.ListView1.SelectedItems.Clear()
        Ui.Settings.saveplayingfile = True
        IO.File.Delete(folder & "Third Song.mp3")
        ' With saveplayingfile on, the check passes on the playing track although no row is
        ' selected.
        Assert.True(main.checkifpossiblesaveas())
        main.saveas.Show()
        main.saveas.Items(6).PerformClick()
        Assert.True(IO.File.Exists(folder & "Third Song.mp3"))
    End Sub

    <Fact>
    Public Sub SaveBrowseRemembersTheFolderFirst()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        Cache(main, third)
        Dim target = IO.Path.Combine(IO.Path.GetTempPath(), "mt-browse", "Chosen.mp3")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
        IO.File.Delete(target)
        ' A path already remembered, so the test can show Browse puts its folder ahead of it.
        main.paths.Add("elsewhere\")
        Ui.OnDialog = Sub(f) Ui.ChooseFile(f, target)
        main.saveas.Show()
        main.saveas.Items(0).PerformClick()
        Assert.True(IO.File.Exists(target))
        ' The chosen folder is stored with a trailing separator, at the front of paths.
        Assert.Equal(IO.Path.GetDirectoryName(target) & IO.Path.DirectorySeparatorChar, main.paths(0))
    End Sub

    <Fact>
    Public Sub SaveOfATrackNotCachedCachesItFirst()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        third.Selected = True
        ' The track isn't cached yet, so saving is refused with a message.
        Assert.False(main.checkifpossiblesaveas())
        Assert.Equal("Please wait until the track is cached.", Ui.Messages.Single())
        ' The row then gets cached without a further click.
        Ui.WaitFor(Function() third.SubItems(3).Text = "Cached")
    End Sub

    <Fact>
    Public Sub ManageSavedPathsRemovesTheSelectedFolders()
        ' The dialog's handler below selects the first path, removes it and closes; of /tmp/a/ and
        ' /tmp/b/, /tmp/b/ remains.
        Ui.Settings.paths = Collection("/tmp/a/", "/tmp/b/")
        Dim main As Main = Ui.Start()
        Ui.OnDialog = Sub(f)
                          Dim manager = CType(f, managepaths)
                          manager.ListBox1.SelectedIndex = 0
                          manager.Button1.PerformClick()
                          manager.Close()
                      End Sub
        main.ManageSavedPathsToolStripMenuItem.PerformClick()
        Assert.Equal({"/tmp/b/"}, main.paths.Cast(Of String))
    End Sub

    <Fact>
    Public Sub CopyNameAndUrlAndRedownload()
        ' With last seen one3 only one4, Fourth Song, is listed, so it is row 0 and its cached
        ' file is 0.mp3.
        Dim main As Main = Updated(One, "One", "one3")
        Dim fourth = Row(main, "Fourth Song")
        fourth.Selected = True
        main.TheNameOfTheVideoToolStripMenuItem.PerformClick()
        Assert.Equal("Fourth Song", Clipboard.GetText())
        main.TheURLOfTheVideoToolStripMenuItem.PerformClick()
        Assert.Equal("http://www.youtube.com/watch?v=one4", Clipboard.GetText())
        Cache(main, fourth)
        ' The cached file goes to the clipboard under the track's name, again on a second copy
        For copy As Integer = 1 To 2
            Ui.Run(main, "TheCachedFileToolStripMenuItem_Click", main, EventArgs.Empty)
        Next
        ' The copy for the clipboard is a file named after the track, beside 0.mp3, with the same
        ' bytes.
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(Ui.Cache, "0.mp3")), IO.File.ReadAllBytes(IO.Path.Combine(Ui.Cache, "Fourth Song.mp3")))
        ' Spoiling 0.mp3 with a few bytes lets the size check show Redownload replaced it: a real
        ' download is over 1000 bytes.
        IO.File.WriteAllText(IO.Path.Combine(Ui.Cache, "0.mp3"), "broken")
        main.RedownloadToolStripMenuItem.PerformClick()
        Ui.WaitFor(Function() fourth.SubItems(3).Text = "Cached" AndAlso main.processlist.Count = 0)
        Assert.True(New IO.FileInfo(IO.Path.Combine(Ui.Cache, "0.mp3")).Length > 1000)
    End Sub

    <Fact>
    Public Sub FilterShrinksRowsThatDontMatchAndCountsTheOthers()
        Dim main As Main = Updated(One, "One", "one2")
        ' Filtering on "third" keeps one row at the normal 8-point font and shrinks the others to
        ' 3 points instead of removing them.
        main.ToolStripTextBox1.Text = "third"
        Assert.Equal("Filter :        (1 files)", main.FilterToolStripMenuItem.Text)
        Assert.Equal(3, CInt(Row(main, "Fourth Song").Font.Size))
        Assert.Equal(8, CInt(Row(main, "Third Song").Font.Size))
    End Sub

    <Fact>
    Public Sub SortByIndexOrByChannelName()
        Dim main As Main = Updated(One, "One", "one2", Two, "Two", "two1")
        ' Sorting by index drops the groups; sorting by channel name gives one group per channel,
        ' and each choice is saved.
        main.IndexToolStripMenuItem.PerformClick()
        Assert.False(Ui.Settings.sortbychannelname)
        Assert.Empty(main.ListView1.Groups)
        main.ChannelNameToolStripMenuItem.PerformClick()
        Assert.Equal({"One", "Two"}, main.ListView1.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header).OrderBy(Function(h) h))
        Assert.True(Ui.Settings.sortbychannelname)
    End Sub

    <Fact>
    Public Sub RefuseTracksAndReloadUnusedHistory()
        Dim main As Main = Updated(One, "One", "one2", Two, "Two", "two1")
        Dim fourth = Row(main, "Fourth Song")
        fourth.Selected = True
        ' Delete on the selected row refuses it, both in its Status column and in its history
        ' status.
        Ui.Run(main, "ListView1_KeyDown", main.ListView1, New KeyEventArgs(Keys.Delete))
        Assert.Equal("Not Cached and refused", fourth.SubItems(3).Text)
        Assert.Equal("Nothing and refused", main.historycoll(main.historycoll.IndexOf(fourth.SubItems(1).Text) + 3))
        ' Reload shows the unused tracks only
        Ui.Answers.Enqueue(DialogResult.Yes)
        ' Rows before: Third Song (one3), Fourth Song (one4) and Other Song (two2); the reload
        ' shows the unused ones, leaving out the refused Fourth Song.
        main.ReloadUnusedHistoryToolStripMenuItem.PerformClick()
        Assert.Equal({"Other Song", "Third Song"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).OrderBy(Function(t) t))
        Ui.Answers.Enqueue(DialogResult.Yes)
        ' Refusing every track not cached leaves no history status reading Nothing.
        main.MarkAllNotCachedTracksAsRefusedToolStripMenuItem.PerformClick()
        Assert.All(main.ListView1.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal("Not Cached and refused", i.SubItems(3).Text))
        Assert.DoesNotContain("Nothing", main.historycoll.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AbortAllKillsEveryProcessAndResetsTheRows()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        third.Selected = True
        Ui.Run(main, "ListView1_MouseDoubleClick")
        ' A process that has ended already, listed first, doesn't stop the others from being killed
        Dim ended = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("youtube-dl.exe", "--update") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ended.WaitForExit()
        main.processlist.Insert(0, ended)
        Ui.Answers.Enqueue(DialogResult.Yes)
        main.AbortAllToolStripMenuItem.PerformClick()
        Assert.Empty(main.processlist)
        ' The row that was caching goes back to Not Cached.
        Assert.Equal("Not Cached", third.SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub UpdateYoutubeDlRunsItsUpdate()
        Dim main As Main = Ui.Start()
        main.UpdateYoutubedlToolStripMenuItem.PerformClick()
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub HelpAboutAndCacheFolderStatus()
        Dim main As Main = Ui.Start()
        main.HelpToolStripMenuItem.PerformClick()
        main.InfoForWindow10UsersToolStripMenuItem.PerformClick()
        main.WhyNotDownloadVideosAlsoToolStripMenuItem.PerformClick()
        ' 2 * 1024 * 1024 bytes; the pattern accepts 2, 2.0 or 2.00 MB, so null.bat must be small
        ' enough to vanish in the rounding.
        IO.File.WriteAllBytes(IO.Path.Combine(Ui.Cache, "0.mp3"), New Byte(2 * 1024 * 1024 - 1) {})
        main.StatusOfTheCacheFolderToolStripMenuItem.PerformClick()
        Assert.StartsWith("Welcome in Dalmeza MusicTracker !", Ui.Messages(0))
        Assert.StartsWith("Info for Microsoft Windows 10 Users", Ui.Messages(1))
        Assert.StartsWith("We sincerely hope", Ui.Messages(2))
        Assert.Matches("2 files" & vbNewLine & "2(\.0+)?MB", Ui.Messages(3)) ' null.bat and 0.mp3
        Dim about As String = ""
        ' The about dialog's control texts are joined; about_Load puts "Version " and the stored
        ' version into Label2.
        Ui.OnDialog = Sub(f)
                          about = String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
                          f.Close()
                      End Sub
        main.AboutToolStripMenuItem.PerformClick()
        Assert.Contains("1.1.4", about)
    End Sub

    <Fact>
    Public Sub OptionsPersistAndTakeEffect()
        Dim main As Main = Ui.Start()
        ' Each item is clicked once: the option toggles flip, and the other items select one of a
        ' group of choices.
        For Each item In {main.UpdateOnStartupToolStripMenuItem, main.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem, main.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem,
                          main.AutomaticallRemoveDuplicatesToolStripMenuItem, main.AutomaticallyResizeColumnsToolStripMenuItem, main.AutomaticallyUpdateMusicTrackerToolStripMenuItem,
                          main.LaunchOnStartupToolStripMenuItem, main.RenameTheMainWindowToolStripMenuItem, main.DarkModeToolStripMenuItem,
                          main.ToolStripMenuItem4, main.ToolStripMenuItem14, main.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem, main.SmartToolStripMenuItem}
            item.PerformClick()
        Next
        ' Dark mode paints the window in 25, 25, 25.
        Assert.Equal(Color.FromArgb(25, 25, 25), main.BackColor)
        Dim s = Ui.Settings
        Assert.Equal({True, False, False, True, False, True, True, False, True},
                     {s.updateonstartup, s.reloadhistory, s.notifendupdate, s.removeduplicates, s.resizecolumns, s.autoupdate, s.launchdebug, s.renamewindow, s.darkmode})
        ' The two numbered items are expected to give 3 tracks in advance and a bitrate of 128.
        Assert.Equal({3, 128}, {s.tracksinadvance, s.bitrate})
        ' With that choice, the download limit is the stored maxinstances.
        Assert.Equal(s.maxinstances, main.maxtrackstodownload())
        Assert.Equal("Smart", s.quitconfirm)
        ' A new start shows them
        s.autoupdate = False
        ' The next Start must build a new window, not hand back the first one.
        Ui.Forms.Main = Nothing
        main = Ui.Start()
        ' The sixth value now reads False, following the autoupdate change made before the
        ' restart: the menu shows what is stored.
        Assert.Equal({True, False, False, True, False, False, True, False, True},
                     {main.UpdateOnStartupToolStripMenuItem.Checked, main.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Checked, main.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Checked,
                      main.AutomaticallRemoveDuplicatesToolStripMenuItem.Checked, main.AutomaticallyResizeColumnsToolStripMenuItem.Checked, main.AutomaticallyUpdateMusicTrackerToolStripMenuItem.Checked,
                      main.LaunchOnStartupToolStripMenuItem.Checked, main.RenameTheMainWindowToolStripMenuItem.Checked, main.DarkModeToolStripMenuItem.Checked})
        Assert.True(main.ToolStripMenuItem4.Checked AndAlso main.ToolStripMenuItem14.Checked AndAlso main.SmartToolStripMenuItem.Checked)
        Assert.Equal(Color.FromArgb(25, 25, 25), main.BackColor)
        ' The rename option is off, so the title is just the program's name and version.
        Assert.Equal("Dalmeza MusicTracker 1.1.4", main.Text)
    End Sub

    <Fact>
    Public Sub TrayIconShowsTheTrackAndPlaysOrPauses()
        Dim main As Main = Updated(One, "One", "one2")
        Dim third = Row(main, "Third Song")
        Play(main, third)
        ' The tray text gives the title, the row counted from 1 and the row count: index 0 of 2
        ' rows reads (1 / 2).
        Ui.WaitFor(Function() main.NotifyIcon1.Text.Contains("Third Song (" & third.Index + 1 & " / 2)"))
        ' A left click on the tray icon pauses the playing track.
        Ui.Run(main, "NotifyIcon1_MouseClick", main.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, main.AxWindowsMediaPlayer1.playState)
        ' Opening the tray menu fills its items with the track and its cache status.
        Ui.Run(main, "iconeclic_Opened", main.iconeclic, EventArgs.Empty)
        Assert.Equal("Third Song (" & third.Index + 1 & " / 2)", main.TrackNameToolStripMenuItem.Text)
        Assert.Equal("Cached", main.StatusofsongToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub QuitAsksThenSavesEverythingAndRemovesTheCache()
        ' Always makes every close ask; the first Close, with no Yes queued, leaves the window
        ' open.
        Ui.Settings.quitconfirm = "Always"
        Dim main As Main = Updated(One, "One", "one2")
        ' Repeating the first track's five strings turns 2 tracks × 5 = 10 strings into 15; the
        ' save drops the repeats back to 10.
        main.historycoll.AddRange(main.historycoll.Cast(Of String).Take(5).ToArray())
        main.paths.Add("/tmp/kept/")
        ' The cache path is read before closing, to check afterwards that the folder is gone.
        Dim cache As String = Ui.Cache
        main.Close()
        Assert.True(main.Visible)
        Ui.Answers.Enqueue(DialogResult.Yes)
        main.Close()
        Assert.Equal(2, Ui.Messages.Count)
        ' The stored triple now carries the newest id, one4.
        Assert.Equal({One, "One", "one4"}, Ui.Settings.channels.Cast(Of String))
        Assert.Equal(10, Ui.Settings.historycoll.Count)
        Assert.Equal({"/tmp/kept/"}, Ui.Settings.paths.Cast(Of String))
        Assert.False(IO.Directory.Exists(cache))
        ' Every process started has ended by the time Close returns.
        Assert.Empty(main.processlist.Where(Function(p) Not p.HasExited))
    End Sub

    <Fact>
    Public Sub QuitSavesEverythingWhenACachedFileCantBeRemoved()
        Dim main As Main = Ui.Start()
        main.paths.Add("/tmp/kept/")
        ' An immutable file stands for a file still in use
        Dim locked = IO.Path.Combine(Ui.Cache, "0.mp3")
        ' chattr +i makes the file immutable, so deleting it and its folder fails; Finally clears
        ' the flag so it can be deleted later.
        IO.File.WriteAllText(locked, "")
        Diagnostics.Process.Start("chattr", "+i """ & locked & """").WaitForExit()
        Try
            main.Close()
        Finally
            Diagnostics.Process.Start("chattr", "-i """ & locked & """").WaitForExit()
        End Try
        ' The paths are saved even though the cache couldn't be removed.
        Assert.Equal({"/tmp/kept/"}, Ui.Settings.paths.Cast(Of String))
    End Sub

    <Fact>
    Public Sub YoutubeDlErrorsOfferToUpdateIt()
        Ui.Settings.channels = Collection(One, "One", "one2", "https://www.youtube.com/channel/UCnone/videos", "None", "", "http://soundcloud.com/nobodyhere", "Nobody", "")
        Dim main As Main = Ui.Start()
        main.ToolStripButton1.PerformClick()
        ' Each error line gets its own box, even when its process's output has ended first.
        Ui.WaitFor(Function() Ui.Messages.Count = 2)
        ' Each message quotes youtube-dl's ERROR line after a fixed opening.
        Assert.All(Ui.Messages, Sub(m) Assert.StartsWith("Looks like youtube-dl reported an error : " & vbNewLine & "ERROR:", m))
        Ui.WaitFor(Function() main.ToolStripButton1.Text = "Update")
    End Sub
End Class
