' Main is the player window; this part restores saved settings into the UI on load and runs a
' periodic tick. The tick does three things: it reads the running download processes and the list
' rows to measure update, naming, caching and marking progress; it shows that progress in the
' status label, the progress bar and the tray icon; and it drives playback by caching upcoming
' tracks, advancing to the next one and starting title lookups. Cached audio files are named after
' the row index in the per-user application data folder, so row positions and file names must stay
' in step. The helpers quote command arguments, read the stored password and remove duplicate
' rows.
Partial Public Class Main
    Inherits Form

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Dalmeza MusicTracker " & My.Settings.version
        ' Creates an empty null.bat in the application data folder, which every caching command
        ' passes to --exec.
        System.IO.File.WriteAllText(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\null.bat", "", System.Text.Encoding.Default)
        Button4.Enabled = ToolStripButton6.Checked 'Set button enabled state
        NextToolStripMenuItem.Enabled = ToolStripButton6.Checked

        'System settings to UI
        For Each item As ToolStripMenuItem In AutoPlayNextTrackLengthToolStripMenuItem.DropDownItems 'Load checked state to UI item
            If item.Text = CStr(My.Settings.tracksinadvance) Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
        If My.Settings.paths IsNot Nothing Then 'Load paths from settings
            paths = My.Settings.paths
        Else
            paths = New Specialized.StringCollection 'Is an empty settings
        End If
        ' The two sort items are set as opposites, so exactly one of them is checked.
        IndexToolStripMenuItem.Checked = Not My.Settings.sortbychannelname
        ChannelNameToolStripMenuItem.Checked = My.Settings.sortbychannelname
        UpdateOnStartupToolStripMenuItem.Checked = My.Settings.updateonstartup
        ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Checked = My.Settings.reloadhistory
        ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Checked = My.Settings.notifendupdate
        AutomaticallRemoveDuplicatesToolStripMenuItem.Checked = My.Settings.removeduplicates
        AutomaticallyResizeColumnsToolStripMenuItem.Checked = My.Settings.resizecolumns
        AutomaticallyUpdateMusicTrackerToolStripMenuItem.Checked = My.Settings.autoupdate
        LaunchOnStartupToolStripMenuItem.Checked = My.Settings.launchdebug
        RenameTheMainWindowToolStripMenuItem.Checked = My.Settings.renamewindow
        DarkModeToolStripMenuItem.Checked = My.Settings.darkmode
        MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked = My.Settings.markasplayed
        darkmode(My.Settings.darkmode)
        For Each item As ToolStripMenuItem In CachingAndDownloadBitrateToolStripMenuItem.DropDownItems 'Load checked state to UI item
            If item.Text = CStr(My.Settings.bitrate) Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
        For Each item As ToolStripMenuItem In QuitConfirmationToolStripMenuItem.DropDownItems 'Load checked state to UI item
            If item.Text = My.Settings.quitconfirm Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
        If My.Settings.cachealllimitisplayermode Then
            TheSameAsPlayerModeToolStripMenuItem.Checked = True
            DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Checked = False
        Else
            TheSameAsPlayerModeToolStripMenuItem.Checked = False
            DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Checked = True
        End If
        ' Shows the current limit next to each cache-all choice, e.g. "(3)"; this appends each
        ' time the form loads.
        TheSameAsPlayerModeToolStripMenuItem.Text &= " (" & My.Settings.tracksinadvance & ")"
        DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Text &= " (" & My.Settings.maxinstances & ")"
        AxWindowsMediaPlayer1.uiMode = "none" 'Hide media player UI
        AxWindowsMediaPlayer1.settings.volume = 100 'Set volume to 100
        AxWindowsMediaPlayer1.enableContextMenu = False 'Disable the little black square on the media player
        Try
            Dim col As Specialized.StringCollection = My.Settings.channels 'Pass settings collection to an internal collection
            For Each Str As String In col    'Fill the channel list with channels stored in settings
                channelslist.Add(Str)
            Next
            ' Adds one empty entry per whole group of three saved channel entries: the For limit
            ' is a Double, so with 7 entries (2.33) the loop runs for i = 1 and 2.
            Dim CalculByThree As Double = col.Count / 3 'Creation of empty list for "please wait" text for each channel in settings
            For i = 1 To CalculByThree
                sawvideos.Add("")
            Next
        Catch
        End Try
        AxWindowsMediaPlayer1.settings.volume = 100
        If My.Settings.historycoll IsNot Nothing Then historycoll = My.Settings.historycoll 'Charge history
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Four slots for update, naming, caching and marking. Each holds progress from 0 to 1, and
        ' 0 means that activity is idle.
        values = New Double(3) {} 'Parcours dans le for internal code for progress bar and status text

        '--- Update event internal code
        Dim updatecounter As Double = 0
        Dim updatestarted As Boolean = False
        For Each p In processlist
            ' Processes whose arguments start with these fetch options are counted as channel
            ' update work still running.
            If p.StartInfo.Arguments.StartsWith("-i --get-id") Or p.StartInfo.Arguments.StartsWith("-i --dump-json") Then updatecounter += 1
            If p.StartInfo.Arguments.StartsWith("--update") Then updatestarted = True
        Next
        ' The total is one per group of three channel entries plus one. With 9 entries the total
        ' is 4, and 2 running fetches give (4-2)/4 = 0.5.
        values(0) = ((channelslist.Count / 3 + 1) - updatecounter) / (channelslist.Count / 3 + 1)
        ' A result of 1 means no fetch is running, so it is reported as idle rather than complete.
        If values(0) = 1 Then values(0) = 0
        If updatestarted Then
            ToolStripButton1.Text = "Updating Download Engine..."
            ToolStripButton1.Enabled = False
        Else
            If Not updatestarted And ToolStripButton1.Text = "Updating Download Engine..." Then
                ToolStripButton1.Text = "Update"
                ToolStripButton1.Enabled = True
            End If
        End If

        ' An "Updating..." button with no fetches left means the update has finished, so the
        ' controls are re-enabled once.
        If updatecounter = 0 And ToolStripButton1.Text = "Updating..." Then
            ToolStripButton1.Text = "Update"
            ToolStripButton1.Enabled = True
            UpdateYoutubedlToolStripMenuItem.Enabled = True
            ToolStripButton2.Enabled = True
            If My.Settings.notifendupdate Then
                NotifyIcon1.BalloonTipTitle = "Update completed !"
                NotifyIcon1.BalloonTipText = ListView1.Items.Count & " tracks discovered (Naming in progress...)"
                NotifyIcon1.ShowBalloonTip(3000)
            End If
            ' When duplicate removal is on, autoplay waits until naming ends and duplicates are
            ' gone (see the naming block below).
            If ToolStripButton5.Checked And Not My.Settings.removeduplicates And ListView1.Items.Count > 0 Then
                ListView1.Items(0).Selected = True
                ListView1_MouseDoubleClick()
            End If
        End If

        '--- Naming event internal code
        Dim namecount As Integer = 0
        For Each i As ListViewItem In ListView1.Items
            If i.SubItems(2).Text <> "" Then namecount += 1
        Next
        ' With an empty list this is 0/0 (NaN), which the Count = 0 test below turns into an idle
        ' 0.
        Dim nameprogress As Double = namecount / ListView1.Items.Count
        If nameprogress = 1 Or ListView1.Items.Count = 0 Then
            values(1) = 0
        Else
            values(1) = nameprogress
        End If
        ' Runs only once per update, after every row has a title; the flag stops it from running
        ' again on later ticks.
        If nameprogress = 1 And My.Settings.removeduplicates And Not removeduplicatesdone Then
            removeduplicatesdone = True
            Dim oldcount As Integer = ListView1.Items.Count
            removeduplicates()
            ' oldcount becomes the number of rows that were removed.
            oldcount -= ListView1.Items.Count
            NotifyIcon1.BalloonTipTitle = "Naming completed !"
            NotifyIcon1.BalloonTipText = "No duplicates found"
            If oldcount <> 0 Then NotifyIcon1.BalloonTipText = oldcount & " duplicates removed"
            If My.Settings.notifendupdate Then NotifyIcon1.ShowBalloonTip(3000)
            If ToolStripButton5.Checked And ListView1.Items.Count > 0 Then
                ListView1.Items(0).Selected = True
                ListView1_MouseDoubleClick()
            End If
        End If

        '--- Caching event internal code
        Dim cachingprogress As Double = 0
        Dim cachingprogressdenominator As Double = 0
        For Each i As ListViewItem In ListView1.Items
            If i.SubItems(3).Text.StartsWith("Caching...") Then
                cachingprogressdenominator += 1
                If i.SubItems(3).Text.StartsWith("Caching... [download]") Then
                    Try
                        ' "Caching... [download]" is 21 characters, so the four characters from
                        ' position 22 hold the percent, e.g. "  45" from "  45.3%". Text that
                        ' fails to parse adds nothing.
                        cachingprogress += CInt(Mid(i.SubItems(3).Text, 22, 4))
                    Catch ex As Exception
                    End Try
                Else
                    If i.SubItems(3).Text.StartsWith("Caching... [youtube]") Then
                        cachingprogress += 0.01
                    Else
                        ' Any other "Caching..." status counts as fully done (100).
                        cachingprogress += 100
                    End If
                End If
                Dim processrunning As Boolean = False
                For Each p In processlist
                    If p.StartInfo.Arguments.Contains(i.SubItems(1).Text) Then processrunning = True
                Next
                ' When no running process mentions this row's URL, the row gets its final status
                ' from whether <index>.mp3 exists.
                If Not processrunning Then
                    If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & i.Index & ".mp3") Then
                        i.SubItems(3).Text = "Cached"
                    Else
                        i.SubItems(3).Text = "Not Cached"
                    End If
                End If
            End If
        Next
        ' Each caching row can add up to 100. Two rows at 40 and 100 give 140/200 = 0.7; Max stops
        ' a divide by zero when nothing is caching.
        values(2) = cachingprogress / (100 * Math.Max(cachingprogressdenominator, 1))
        '--- Watch marking event internal code
        values(3) = 0
        For Each p As Process In processlist
            If p.StartInfo.Arguments.StartsWith("-u") Then
                ' At -1 marking has just started and shows 0.1. Otherwise the counter, which runs
                ' to 5, gives counter*0.2 (4 gives 0.8).
                If timeformarkingwatched = -1 Then
                    values(3) = 0.1
                Else
                    values(3) = timeformarkingwatched * 0.2
                End If
            End If
        Next

        '--- Status text code for every event ---
        Dim statetext As String = ""
        If values(0) <> 0 Then statetext += "Updating" 'Define all the event which is currently happening in the status
        If values(1) <> 0 Then
            If statetext <> "" Then statetext &= ", "
            statetext &= "Naming"
        End If
        If values(2) <> 0 Then
            If statetext <> "" Then statetext &= ", "
            statetext &= "Caching"
        End If
        If values(3) <> 0 Then
            If statetext <> "" Then statetext &= ", "
            statetext &= "Marking"
        End If
        If statetext <> "" Then statetext &= "... (" & ListView1.Items.Count & " tracks)"
        If statetext = "" Then statetext &= "Ready"
        ' Ready: show the row count and, unless an update ran this session, how long ago the last
        ' update was.
        If statetext = "Ready" Then
            ToolStripLabel1.Text = "Ready"
            If ListView1.Items.Count > 0 Then ToolStripLabel1.Text &= " (" & ListView1.Items.Count & " tracks)"
            If Not updatedfromstart Then
                ' Year 1 is the default DateTime, which means no update was ever recorded.
                If My.Settings.lastupdate.Year <> 1 Then
                    Dim daysdiff As Integer = (Today - My.Settings.lastupdate).Days
                    If daysdiff > 0 Then
                        Dim sayword As String = "days"
                        ' From 7 to 30 days: 10 days gives "1 weeks and 3 days". daysdiff is cut
                        ' to at most 4 here, so the month and year checks below then fail.
                        If daysdiff >= 7 And daysdiff <= 30 Then
                            sayword = "weeks"
                            If daysdiff Mod 7 <> 0 Then
                                sayword &= " and " & daysdiff Mod 7 & " days"
                            End If
                            daysdiff = Math.Floor(daysdiff / 7)
                        End If
                        If daysdiff > 30 And daysdiff <= 365 Then
                            sayword = "months"
                            ' 45 days gives 1 month. Days 31 to 365 are counted in months.
                            daysdiff = Math.Floor(daysdiff / 30) 'Warning, will introduce approximation, 1 month = 30days
                        End If
                        If daysdiff > 365 Then
                            daysdiff = Math.Floor(daysdiff / 365)
                            sayword = "years"
                        End If
                        ToolStripLabel1.Text &= " (Not updated for " & daysdiff & " " & sayword & ")"
                    Else
                        ToolStripLabel1.Text &= " (Updated today)"
                    End If

                End If
            End If
            ToolStripProgressBar1.Value = 0
        Else
            ToolStripLabel1.Text = statetext
            Dim avrg As Double = 0
            Dim portions As Double = 0
            ' The bar shows the mean of the active slots only: 0.5 and 0.7 give 60.
            For Each i In values
                If i <> 0 Then 'i = element
                    avrg += i
                    portions += 1
                End If
            Next
            Try
                ToolStripProgressBar1.Value = 100 * (avrg / portions)
            Catch
                ToolStripProgressBar1.Value = 0
            End Try
        End If
        StatusToolStripMenuItem.Text = ToolStripLabel1.Text 'Copy status text to status bar menu

        '--- Set tray icon tooltip ---
        Dim nottextlen As Integer = Len("Dalmeza MusicTracker " & vbNewLine & " (" & Label3.Text & " / " & ListView1.Items.Count & ")")
        Dim RemplacementText As String = Mid(Label1.Text, 1, 60 - nottextlen)
        NotifyIcon1.Text = "Dalmeza MusicTracker" & vbNewLine & RemplacementText & IIf(Len(RemplacementText) < Len(Label1.Text), "...", "") & " (" & Label3.Text & " / " & ListView1.Items.Count & ")"
        If ToolStripProgressBar1.Value <> 0 Then StatusToolStripMenuItem.Text &= " (" & ToolStripProgressBar1.Value & " %)"

        '--- Position of stream code ---
        If AxWindowsMediaPlayer1.URL <> "" Then
            Label2.Text = AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString & " / " & AxWindowsMediaPlayer1.currentMedia.durationString
            If AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString = "" Then Label2.Text = "00:00 / " & AxWindowsMediaPlayer1.currentMedia.durationString
            TrackBar1.Enabled = True
            ' The trackbar works in whole seconds of the current media.
            TrackBar1.Maximum = AxWindowsMediaPlayer1.currentMedia.duration
            TrackBar1.Value = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        Else
            Label2.Text = "00:00 / 00:00"
            TrackBar1.Enabled = False
        End If
        ToolStripMenuItem12.Text = Label2.Text

        '--- Player buttons enable/disable code ---
        Button1.Enabled = AxWindowsMediaPlayer1.Ctlcontrols.isAvailable("Play")
        Button2.Enabled = AxWindowsMediaPlayer1.Ctlcontrols.isAvailable("Pause")
        Button4.Enabled = Button1.Enabled And ToolStripButton6.Checked
        Button5.Enabled = Button1.Enabled
        ' Moves focus off Button4 onto whichever of Play or Pause is usable.
        If Button4.Focused Then
            If AxWindowsMediaPlayer1.Ctlcontrols.isAvailable("Play") Then
                Button1.Focus()
            Else
                Button2.Focus()
            End If
        End If

        '--- Fonts actualization ---
        actualizefonts()
        '--- Seconds played for watch marking ---
        If oldindexforsecondsplayed = playingfileindex And AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            secondsplayed += 1
        Else
            oldindexforsecondsplayed = playingfileindex
            secondsplayed = 0
            markwatcheddone = False
        End If
        '10 seconds limit
        If secondsplayed >= 10 And Not markwatcheddone And MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked And AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And ListView1.Items.Count > 0 Then 'Listview not empty
            ' The Tag keeps a row from being marked twice, and only youtube.com URLs are marked.
            If ListView1.Items(playingfileindex).Tag <> "Marked as play" AndAlso ListView1.Items(playingfileindex).SubItems(1).Text.Contains("://www.youtube.com") Then
                markwatcheddone = True
                ListView1.Items(playingfileindex).Tag = "Marked as play"
                threadoperator("-u " & quoteargument(My.Settings.ytid) & " -p " & quoteargument(storedpassword()) & " --skip-download --mark-watched -- " & quoteargument(ListView1.Items(playingfileindex).SubItems(1).Text))
                ' Starts the marking stage shown by slot 3 and handled by the watch marking block
                ' below.
                timeformarkingwatched = -1
            End If
        End If

        '--- Caching for next tracks ---
        If ToolStripButton6.Checked AndAlso AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' Queues downloads for up to tracksinadvance rows after the playing one. Each is saved
            ' as <row index>.mp3 so the player can load it by index.
            For i As Integer = 1 To My.Settings.tracksinadvance 'Parkour in advanced tracks loaded
                If ListView1.Items.Count > playingfileindex + i AndAlso ListView1.Items(playingfileindex + i).SubItems(3).Text = "Not Cached" Then
                    ListView1.Items(playingfileindex + i).SubItems(3).Text = "Caching..." 'Start caching
                    threadoperator("-x --audio-format ""mp3"" --audio-quality """ & My.Settings.bitrate & "K"" --no-playlist -o """ & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & playingfileindex + i & ".%(ext)s"" --exec """ & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\null.bat"" -- " & quoteargument(ListView1.Items(playingfileindex + i).SubItems(1).Text))
                End If
            Next
        End If

        '--- Code to change track code ---
        If (AxWindowsMediaPlayer1.URL <> "" AndAlso Math.Floor(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition) >= Math.Floor(AxWindowsMediaPlayer1.currentMedia.duration) - 1 _
            AndAlso ToolStripButton6.Checked AndAlso AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying) And playingfileindex < ListView1.Items.Count - 1 Then 'Checks a track is loaded + Automatic play + end of video + autoplay enabled
            ' A next track still being cached is not loaded now; the waiting URL is recorded and
            ' the switch is left to the forceautoplay flag.
            If ListView1.Items(playingfileindex + 1).SubItems(3).Text.StartsWith("Caching...") Then 'if the next track to play is being cached
                forceautoplay = True 'waiting message in the title bar
                forceautoplayurl = ListView1.Items(playingfileindex + 1).SubItems(1).Text 'Url of the awaited track
            Else
                AxWindowsMediaPlayer1.URL = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & playingfileindex + 1 & ".mp3"
                Label1.Text = ListView1.Items(playingfileindex + 1).SubItems(2).Text
                ' Label3 shows the 1-based number of the next row, which is its index + 1.
                Label3.Text = playingfileindex + 2
                Label4.Text = ListView1.Items(playingfileindex + 1).Text
                If EnsureItIsVisibleOnTheListToolStripMenuItem.Checked Then ListView1.Items(playingfileindex + 1).EnsureVisible()
                If SelectItToolStripMenuItem.Checked Then ListView1.Items(playingfileindex + 1).Selected = True
                If DisplayTheNameInANotificationToolStripMenuItem.Checked And Not ContainsFocus Then
                    NotifyIcon1.BalloonTipTitle = "Currently Playing :"
                    NotifyIcon1.BalloonTipText = ListView1.Items(playingfileindex + 1).SubItems(2).Text
                    NotifyIcon1.ShowBalloonTip(3000)
                End If
                playingfileindex += 1
            End If
        End If

        '--- Auto cache all code ---
        If CacheAllToolStripMenuItem.Checked And cachingprogressdenominator < maxtrackstodownload() Then
            For Each i As ListViewItem In ListView1.Items
                If i.SubItems(3).Text = "Not Cached" Then
                    i.SubItems(3).Text = "Caching..." 'Start caching
                    threadoperator("-x --audio-format ""mp3"" --audio-quality """ & My.Settings.bitrate & "K"" --no-playlist -o """ & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & i.Index & ".%(ext)s"" --exec """ & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\null.bat"" -- " & quoteargument(i.SubItems(1).Text))
                    cachingprogressdenominator += 1
                    If cachingprogressdenominator >= maxtrackstodownload() Then Exit For
                End If
            Next
        End If

        '--- Naming code ---
        If processlist.Count < My.Settings.maxinstances Then
            For Each i As ListViewItem In ListView1.Items
                If i.SubItems(2).Text = "" Then
                    Dim processrunning As Boolean = False
                    For Each p In processlist
                        If p.StartInfo.Arguments = "--get-title -- " & quoteargument(i.SubItems(1).Text) Then processrunning = True
                    Next
                    If Not processrunning Then
                        threadoperator("--get-title -- " & quoteargument(i.SubItems(1).Text))
                        If processlist.Count >= My.Settings.maxinstances Then Exit For
                    End If
                End If
            Next
        End If

        '--- Watch marking code ---
        If timeformarkingwatched <> -1 Then timeformarkingwatched += 1
        ' After 5 counted ticks the first marking process is stopped and the counter returns to
        ' -1. Failures are caught and end the search.
        If timeformarkingwatched >= 5 Then
            timeformarkingwatched = -1
            For Each p In processlist
                If p.StartInfo.Arguments.StartsWith("-u") Then
                    Try
                        killprocess(p)
                        Exit For
                    Catch
                        Exit For
                    End Try
                End If
            Next
        End If

        '--- Title bar re-naming ---
        If My.Settings.renamewindow Then actualizewindowtitle()

        ' While any progress shows, the tray icon swaps between two icons on each tick; when idle
        ' it rests on the first.
        If ToolStripProgressBar1.Value = 0 Then 'End animation
            NotifyIcon1.Icon = dualicons(0)
            iconpos = 0
        Else
            If iconpos = 0 Then
                iconpos = 1
                NotifyIcon1.Icon = dualicons(1)
            Else
                iconpos = 0
                NotifyIcon1.Icon = dualicons(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The account password, which the login box stores protected for the current user. A
    ''' password that an earlier version stored as plain text is used as it is.
    ''' </summary>
    Private Shared Function storedpassword() As String
        Try
            ' A failure in either the Base64 decode or the unprotect step goes to the Catch.
            Return System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.ytpwd), Nothing, DataProtectionScope.CurrentUser))
        Catch
            Return My.Settings.ytpwd
        End Try
    End Function

    ''' <summary>
    ''' Wraps a value in double quotes by the Windows command-line rules. Backslashes before a quote
    ''' are doubled and the quote becomes \". Trailing backslashes are doubled before the closing
    ''' quote. Example: C:\dir\ becomes "C:\dir\\" and a\"b becomes "a\\\"b".
    ''' </summary>
    Private Shared Function quoteargument(value As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                ' n backslashes before a quote become 2n+1, so the quote is kept as a literal
                ' character.
                sb.Append("\"c, backslashes * 2 + 1)
                sb.Append(c)
                backslashes = 0
            Else
                sb.Append("\"c, backslashes)
                sb.Append(c)
                backslashes = 0
            End If
        Next
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' The cache-all limit: tracksinadvance in player mode, otherwise maxinstances.
    ''' </summary>
    Function maxtrackstodownload() As Integer
        If My.Settings.cachealllimitisplayermode Then
            Return My.Settings.tracksinadvance
        Else
            Return My.Settings.maxinstances
        End If
    End Function

#Region "Duplicates removing"
    ''' <summary>
    ''' Keeps the first row for each normalized title and removes later rows whose normalized title
    ''' matches an earlier one. Each row is compared with every kept name.
    ''' </summary>
    Private Sub removeduplicates()
        Dim removeduplicateslist As New List(Of String)
        Dim detectduplicateslist As New List(Of ListViewItem)
        For Each i As ListViewItem In ListView1.Items 'Make list of duplicates
            Dim isaduplicate As Boolean = False
            For Each dup In removeduplicateslist
                If removeduplicatesnamesconverter(i.SubItems(2).Text) = dup Then 'Check if the element is a duplicate
                    isaduplicate = True
                    Exit For
                End If
            Next
            If isaduplicate Then
                detectduplicateslist.Add(i) 'Mark element as a duplicate
            Else
                removeduplicateslist.Add(removeduplicatesnamesconverter(i.SubItems(2).Text))
            End If
        Next

        ' Removal runs after the scan so the loop over ListView1.Items never sees the list shrink.
        For Each dup In detectduplicateslist
            ' Overwrites the history entry three positions after the first occurrence of the row's
            ' URL.
            historycoll(historycoll.IndexOf(dup.SubItems(1).Text) + 3) = "Duplicate; not displayed" 'remove from history
            ListView1.Items.Remove(dup) 'Remove item from the UI
        Next
    End Sub

    ''' <summary>
    ''' Normalizes a title for comparison: lowercases it and drops spaces, parentheses and hyphens,
    ''' so "Song (Live) - A" becomes "songlivea".
    ''' </summary>
    Public Function removeduplicatesnamesconverter(input As String) As String
        Return StrConv(input, VbStrConv.Lowercase).Replace(" ", "").Replace("(", "").Replace(")", "").Replace("-", "")
    End Function
#End Region

End Class
