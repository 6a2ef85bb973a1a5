' Runs youtube-dl as background processes to list new uploads of followed YouTube and SoundCloud
' channels, fetch titles, cache audio as numbered mp3 files and handle marking videos watched,
' showing results in ListView1 and playing them in the media player. threadoperator starts each
' process and records it in processlist. Output lines arrive on other threads through
' SortieProcessus and ErrorProcessus, which pass them to the UI thread tagged with the command's
' arguments. SetText tells the kind of command by the text before "http" in those arguments, then
' updates the list, the flat history collection and the channel list; SetTextError shows each
' error line. Finished or unneeded processes go through killprocess, which logs them in
' ytdlawnsers and drops them from processlist.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flat list of channel triples: a link at each index divisible by 3, then the channel's
    ''' display name, then the id of the newest upload already seen. Lookups use IndexOf(link) plus
    ''' 1 or 2, so a repeated link always resolves to its first triple.
    ''' </summary>
    Public channelslist As New List(Of String)
    ''' <summary>
    ''' History as five-string records: channel name, URL, title, time seen, and a state that is
    ''' "Nothing" until the audio is cached, then "Cached". Records are found by URL, with the title
    ''' at URL+1 and the state at URL+3.
    ''' </summary>
    Public historycoll As New Specialized.StringCollection
    ''' <summary>
    ''' Running youtube-dl processes. SetText finds the process behind a line by comparing
    ''' StartInfo.Arguments, so two identical commands can't be told apart.
    ''' </summary>
    Public processlist As New List(Of Process)
    ''' <summary>
    ''' One slot per channel triple, holding the first id received during an update; slot n belongs
    ''' to the triple whose link is at index 3n.
    ''' </summary>
    Public sawvideos As New List(Of String)
    ''' <summary>
    ''' Keeps WebBrowser controls referenced until their page loads; webbrowser_DocumentCompleted
    ''' removes and disposes each one.
    ''' </summary>
    Dim webbrowsers As New List(Of WebBrowser)
    Public values(3) As Double
    Dim updatedfromstart As Boolean = False ' used to determine if the software has already been updated before : if it has, don't open the confirm box when user clics again on "Update channels"
    Dim notresultfont As New Font("Microsoft Sans Serif", 3, FontStyle.Italic)
    Dim normalfont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Dim playingfont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
    Dim nextplay As Integer = 0
    Dim results As Integer = 0
    Dim forceautoplay As Boolean = False
    Dim forceautoplayurl As String = ""
    Dim secondsplayed As Integer = 0
    Dim oldindexforsecondsplayed As Integer = -1
    Dim markwatcheddone As Boolean = False
    ''' <summary>
    ''' Set to 0 when youtube-dl reports that it is marking a video watched.
    ''' </summary>
    Public timeformarkingwatched As Integer = -1
    Dim dualicons() As Icon = {My.Resources._40896, My.Resources._40896_sync}
    Dim iconpos As Integer = 0
    Dim removeduplicatesdone As Boolean = False
    Dim closingforupdate As Boolean = False
    ''' <summary>
    ''' Alternating entries: a command's argument string, then every line it produced, joined by
    ''' newlines.
    ''' </summary>
    Public ytdlawnsers As New List(Of String)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        channels.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only even slots hold arguments, so the scan steps by 2. A known command gets the line
    ''' appended with a timestamp. An unknown one gets a new pair whose first line has no timestamp.
    ''' </summary>
    Public Sub ytdlawnsered(arguments As String, awnser As String)
        For i As Integer = 0 To ytdlawnsers.Count - 1 Step 2
            If ytdlawnsers(i) = arguments Then
                ytdlawnsers(i + 1) += vbNewLine & Now.ToString & " : " & awnser
                Exit Sub
            End If
        Next
        ytdlawnsers.Add(arguments)
        ytdlawnsers.Add(awnser)
    End Sub

    Public Sub updateall()
        ListView1.Items.Clear()

        For Each link As String In channelslist
            ' Only entries at link positions (0, 3, 6…) start a command; names and stored ids are
            ' skipped.
            If channelslist.IndexOf(link) Mod 3 = 0 Then
                ' SetText reads each command's text up to "http" to tell YouTube id listings from
                ' SoundCloud JSON dumps, so these prefixes must match the ones it compares
                ' against.
                If link.Contains("://www.youtube.com") Then
                    threadoperator("-i --get-id -- " & link)
                ElseIf link.Contains("soundcloud.com") Then
                    threadoperator("-i --dump-json -- " & link)
                End If
            End If
        Next

        ' Output from the processes reaches SetText through Invoke on this UI thread, so none of
        ' it is handled until this method returns and the history group is already in place.
        If My.Settings.reloadhistory Then reloadhistory()
    End Sub

    ''' <summary>
    ''' Lists history records still in the "Nothing" state under a new group at the top, shown as
    ''' "Not Cached" so a double-click caches them like fresh results.
    ''' </summary>
    Public Sub reloadhistory()
        Dim newgroup As New ListViewGroup
        ListView1.Groups.Insert(0, newgroup)
        newgroup.Header = "Seen previously but not opened"

        Dim index As Integer = -1
        For Each item As String In historycoll
            index += 1
            ' Only the first slot of each five-string record starts a row; index+1 and index+2
            ' hold its URL and title, and index+4 holds its state.
            If index Mod 5 = 0 Then
                If historycoll(index + 4) = "Nothing" Then
                    Dim newitem As New ListViewItem
                    newitem.Text = historycoll(index)
                    newitem.Group = newgroup
                    newitem.SubItems.Add(historycoll(index + 1))
                    newitem.SubItems.Add(historycoll(index + 2))
                    newitem.SubItems.Add("Not Cached")
                    ListView1.Items.Add(newitem)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on the thread that reads the process's standard output, once per line.
    ''' </summary>
    Private Sub SortieProcessus(sendingProcess As Process, outLine As DataReceivedEventArgs)

        If (Not String.IsNullOrEmpty(outLine.Data)) Then
            Try
                ' Joins the line and the command's arguments with "///////" and hands them to
                ' SetText on the UI thread; any failure here, such as the form having closed, is
                ' dropped.
                Invoke(New SetTextHandler(AddressOf SetText), New Object() {outLine.Data + "///////" + sendingProcess.StartInfo.Arguments})
            Catch ex As Exception
            End Try
        ElseIf outLine.Data Is Nothing Then
            ' The end of the output means the process is exiting. Once it has exited (it is
            ' waited for up to a second), it leaves processlist as killprocess does, unless it was
            ' killed already; killprocess then can't kill it, and reads its errors to the end.
            Try
                sendingProcess.WaitForExit(1000)
                Invoke(New MethodInvoker(Sub() If processlist.Contains(sendingProcess) Then killprocess(sendingProcess)))
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes each non-empty error line to SetTextError on the UI thread. Invoke waits, so this
    ''' process's error reading stalls until the message box is answered.
    ''' </summary>
    Private Sub ErrorProcessus(sendingProcess As Process, outLine As DataReceivedEventArgs)
        If (Not String.IsNullOrEmpty(outLine.Data)) Then
            Try
                Invoke(New SetTextHandler(AddressOf SetTextError), New Object() {outLine.Data})
            Catch ex As Exception

            End Try
        End If

    End Sub


    ''' <summary>
    ''' Starts youtube-dl.exe without a window and reads both streams line by line in the
    ''' background. The argument string serves as the process's identity in SetText, ytdlawnsered
    ''' and every processlist lookup.
    ''' </summary>
    Private Sub threadoperator(argument As String)
        Dim proc As Process = Process.Start(New ProcessStartInfo("youtube-dl.exe", argument) With {
                                                .RedirectStandardError = True,
                                                .RedirectStandardOutput = True,
                                                .UseShellExecute = False,
                                                .CreateNoWindow = True
                                                })
        AddHandler proc.OutputDataReceived, AddressOf SortieProcessus
        AddHandler proc.ErrorDataReceived, AddressOf ErrorProcessus

        proc.BeginOutputReadLine()
        proc.BeginErrorReadLine()
        processlist.Add(proc)
    End Sub

    ''' <summary>
    ''' Logs the process as finished, drops it from processlist, then kills and releases it. Callers
    ''' looping over processlist leave their loop right after this call because the list has just
    ''' changed.
    ''' </summary>
    Public Sub killprocess(p As Process)
        Try
            ytdlawnsered(p.StartInfo.Arguments, "Finished Work, Process closed")
            processlist.Remove(p)


            Try
                p.Kill()
                p.Close()
                p.Dispose()
            Catch
                ' A process that has exited already can't be killed. Closing it stops the reading
                ' of its streams, so it is closed once they have ended and its last error line has
                ' reached SetTextError. WaitForExit waits for that end, off this thread, which hands
                ' the line on.
                Threading.ThreadPool.QueueUserWorkItem(Sub()
                                                           Try
                                                               p.WaitForExit()
                                                               p.Close()
                                                               p.Dispose()
                                                           Catch
                                                           End Try
                                                       End Sub)
            End Try
        Catch

        End Try

    End Sub
    Private Sub SetText(data As String)

        Dim marker As Integer = InStr(data, "///////")
        ' InStr is 1-based: the output is everything before the marker, and the arguments start 7
        ' characters after it, past the whole "///////".
        Dim results() As String = {Mid(data, 1, marker - 1), Mid(data, marker + 7)}

        ytdlawnsered(results(1), results(0))


        Dim link As String = Mid(results(1), InStr(results(1), "http"))
        If InStr(link, Chr(34)) - 1 > 1 Then
            link = Mid(link, 1, InStr(link, Chr(34)) - 1)
        End If
        Dim caledtype As String = Mid(results(1), 1, InStr(results(1), "http") - 1)
        ' A listing line is one upload. It becomes both a list row and a five-string history
        ' record, each led by the channel name stored right after the link.
        If caledtype = "-i --get-id -- " Or caledtype = "-i --dump-json -- " Then
            ListView1.Items.Add(channelslist(channelslist.IndexOf(link) + 1))

            If results(1).Contains("://www.youtube.com") Then
                ' YouTube listings give only the id, so the URL is built from it and the title is
                ' left empty for later. SoundCloud lines are JSON, from which the URL and title
                ' are read.
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("http://www.youtube.com/watch?v=" & results(0))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
            ElseIf results(1).Contains("soundcloud.com") Then
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(getstringfromjson(results(0), "webpage_url"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(getstringfromjson(results(0), "title"))
            End If

            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Not Cached")
            ListView1.Items(ListView1.Items.Count - 1).Selected = True

            ' Same order as the row: name, URL, title, then the time and the "Nothing" state that
            ' reloadhistory checks.
            historycoll.Add(channelslist(channelslist.IndexOf(link) + 1))
            If results(1).Contains("://www.youtube.com") Then
                historycoll.Add("http://www.youtube.com/watch?v=" & results(0))
                historycoll.Add("")
            ElseIf results(1).Contains("soundcloud.com") Then
                historycoll.Add(getstringfromjson(results(0), "webpage_url"))
                historycoll.Add(getstringfromjson(results(0), "title"))
            End If
            historycoll.Add(Now)
            historycoll.Add("Nothing")

            ' Rows go to a group named after the channel, created on first use, or else to the
            ' last group. With no groups, that lookup throws and the row stays ungrouped.
            If My.Settings.sortbychannelname Then
                Dim groupfound As Boolean = False
                For Each fitableGroup As ListViewGroup In ListView1.Groups
                    If fitableGroup.Header = ListView1.Items(ListView1.Items.Count - 1).Text Then
                        ListView1.Items(ListView1.Items.Count - 1).Group = fitableGroup
                        groupfound = True
                        Exit For
                    End If
                Next

                If Not groupfound Then
                    Dim newgroup As New ListViewGroup
                    newgroup.Header = ListView1.Items(ListView1.Items.Count - 1).Text
                    ListView1.Groups.Add(newgroup)
                    ListView1.Items(ListView1.Items.Count - 1).Group = newgroup
                End If
            Else
                Try
                    ListView1.Items(ListView1.Items.Count - 1).Group = ListView1.Groups(ListView1.Groups.Count - 1)
                Catch

                End Try


            End If

            ' The comparison key is the YouTube id or the SoundCloud page basename, the same kind
            ' of value stored as a channel's last-seen id.
            Dim received As String = ""
            If results(1).Contains("://www.youtube.com") Then
                received = results(0)
            ElseIf results(1).Contains("soundcloud.com") Then
                received = getstringfromjson(results(0), "webpage_url_basename")
            End If

            ' Keeps the first key of this update as the channel's newest. The name's index divided
            ' by 3 gives a Double that is rounded to an Integer: a link at 3 gives (3+1)/3 = 1.33,
            ' slot 1; a link at 0 gives slot 0.
            If sawvideos((channelslist.IndexOf(link) + 1) / 3) = "" Then sawvideos((channelslist.IndexOf(link) + 1) / 3) = received

            ' Reaching the last-seen upload means the rest of the listing is already known. The
            ' row and its five history strings are undone, the newest key becomes the new
            ' last-seen id, and the listing process is ended.
            If received = channelslist(channelslist.IndexOf(link) + 2) Then
                ListView1.Items(ListView1.Items.Count - 1).Remove()
                For i As Integer = 1 To 5
                    historycoll.RemoveAt(historycoll.Count - 1)
                Next
                channelslist(channelslist.IndexOf(link) + 2) = sawvideos((channelslist.IndexOf(link) + 1) / 3)
                For Each p As Process In processlist
                    If p.StartInfo.Arguments = results(1) Then
                        Try
                            killprocess(p)
                        Catch

                        End Try
                        Exit Sub
                    End If
                Next
            End If
        Else
            ' A title lookup's URL was quoted, so its prefix ends with the quote. Every row with
            ' that URL gets the title, and so does the first history record holding it, in the
            ' slot after the URL.
            If caledtype = "--get-title -- """ Then
                For Each item As ListViewItem In ListView1.Items
                    If item.SubItems(1).Text = link Then

                        item.SubItems(2).Text = results(0)

                        For Each P As Process In processlist
                            If P.StartInfo.Arguments = results(1) Then
                                processlist.Remove(P)
                                Try
                                    killprocess(P)
                                Catch

                                End Try
                                Exit For
                            End If
                        Next

                    End If
                Next
                For Each entry In historycoll
                    If entry = link Then
                        historycoll.Item(historycoll.IndexOf(entry) + 1) = results(0)
                        Exit For
                    End If
                Next
            ElseIf caledtype.StartsWith("-x --audio-format") Then
                For Each item As ListViewItem In ListView1.Items
                    If item.SubItems(1).Text = link Then
                        If results(0).StartsWith("[exec]") Then
                            item.SubItems(3).Text = "Cached"
                            ' And binds tighter than Or. Playback starts when nothing is playing,
                            ' cache-all is off and ToolStripButton5 is checked, or when this URL
                            ' was forced to autoplay. With ToolStripButton6 checked, the inner
                            ' test then passes only when nextplay is non-zero.
                            If CacheAllToolStripMenuItem.Checked = False And
                                    Not AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying And
                                    ToolStripButton5.Checked Or
                                    (forceautoplay And item.SubItems(1).Text = forceautoplayurl) Then
                                If Not ToolStripButton6.Checked Or
                                        (ToolStripButton6.Checked And nextplay) Or
                                        (forceautoplay And item.SubItems(1).Text = forceautoplayurl) Then
                                    '---------we're just wathcing the first video and it has been cached : play it !-----------
                                    AxWindowsMediaPlayer1.URL = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & item.Index & ".mp3"
                                    Label1.Text = item.SubItems(2).Text
                                    Label4.Text = item.Text
                                    Label3.Text = item.Index + 1

                                    ' Records which row is playing and clears the one-shot
                                    ' autoplay request, so a later download doesn't reuse it.
                                    playingfileindex = item.Index
                                    nextplay = 0
                                    forceautoplay = False
                                    forceautoplayurl = ""
                                End If
                            End If
                            For Each p As Process In processlist
                                If p.StartInfo.Arguments = results(1) Then
                                    Try
                                        killprocess(p)
                                    Catch

                                    End Try
                                    Exit For
                                End If
                            Next
                        Else
                            item.SubItems(3).Text = "Caching... " & results(0)
                        End If
                    End If
                Next
                For Each entry In historycoll
                    If entry = link And results(0).StartsWith("[exec]") Then
                        ' The state is three slots after the URL, marked once the file is written.
                        historycoll.Item(historycoll.IndexOf(entry) + 3) = "Cached"
                        Exit For
                    End If
                Next

            ElseIf caledtype.StartsWith("-u") Then 'marked watched
                ' start with -u : must have the "Marking watched..." substring in results(0) !!
                If results(0).Contains("Marking watched") Then
                    ' Only lines containing "Marking watched" count. Other lines of a -u command
                    ' are ignored unless they report a failed login, which ends the process and
                    ' turns the marking option off.
                    timeformarkingwatched = 0
                ElseIf results(0).StartsWith("WARNING: Unable to log in") Then
                    For Each P As Process In processlist
                        If P.StartInfo.Arguments = results(1) Then
                            Try
                                killprocess(P)
                            Catch

                            End Try
                            Exit For
                        End If

                    Next
                    MsgBox("Unable to log in : wrong ID or password !")
                    My.Settings.markasplayed = False
                    MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every error line opens its own Yes/No box; Yes starts a youtube-dl update through the menu
    ''' item's click handler.
    ''' </summary>
    Private Sub SetTextError(data As String)
        If MsgBox("Looks like youtube-dl reported an error : " & vbNewLine & data & vbNewLine & vbNewLine & "If this is a bad password, try change it in the YouTube Account Box. Else, maybe YouTube added a new security and youtube-dl can't access some data right now." & vbNewLine & "Try to update youtube-dl. If it fails again, wait a few days. Please note Dalmeza Inc. can't do anything for this kind of error." & vbNewLine & vbNewLine & "Do you want to update youtube-dl now ?", MessageBoxButtons.YesNo Or MessageBoxIcon.Error) = MsgBoxResult.Yes Then
            UpdateYoutubedlToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Sub webbrowser_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        Dim browser As WebBrowser = CType(sender, WebBrowser)

        For Each item As ListViewItem In ListView1.Items
            If item.SubItems(1).Text = browser.Url.ToString Or Mid(item.SubItems(1).Text, 5) = Mid(browser.Url.ToString, 6) Then
                ' Drops the last 10 characters of the page title. Math.Max keeps the length at 0
                ' for shorter titles, so Mid never gets a negative length.
                item.SubItems(2).Text = Mid(browser.DocumentTitle, 1, Math.Max(Len(browser.DocumentTitle) - 10, 0))
            End If
        Next

        ' The position is counted by hand so the slot after the matching URL, its title, can be
        ' written; only the first matching record changes.
        Dim i As Integer = -1
        For Each entry In historycoll
            i += 1
            If entry = browser.Url.ToString Or Mid(entry, 5) = Mid(browser.Url.ToString, 6) Then
                historycoll.Item(i + 1) = Mid(browser.DocumentTitle, 1, Math.Max(Len(browser.DocumentTitle) - 10, 0))
                Exit For
            End If
        Next

        ' Each browser serves a single page, then is dropped and disposed.
        webbrowsers.Remove(browser)
        browser.Dispose()
    End Sub

    ''' <summary>
    ''' OrElse skips the prompt on the first update of a run; later updates go ahead unless the user
    ''' answers No. The buttons stay disabled while the listings run.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If updatedfromstart = False OrElse
                MsgBox("The software have already been updated since it started. Are you sure you want to update it now ?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            sender.Text = "Updating..."
            sender.Enabled = False
            updatedfromstart = True
            UpdateYoutubedlToolStripMenuItem.Enabled = False
            ToolStripButton2.Enabled = False

            My.Settings.lastupdate = Today

            updateall()

        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_MouseDoubleClick() Handles ListView1.MouseDoubleClick
        ' With nothing selected there is nothing to play or cache.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' nextplay variable : 0 = play the selected song.   1=play the next song                   -1 = just cache

        Dim selecteditem As ListViewItem = ListView1.SelectedItems(0)
        ' if the file is not cached, cache it then play the song
        If selecteditem.SubItems(3).Text = "Not Cached" Then

            ' An uncached row is only downloaded here. When the "[exec]" line arrives, SetText
            ' plays it if its autoplay test passes.
            selecteditem.SubItems(3).Text = "Caching..."

            ' Audio is saved in the user's application-data folder as <row index>.mp3, the name
            ' the player loads later. Quotes are stripped so the URL can be wrapped in quotes,
            ' which is how SetText finds where the link ends; --exec makes youtube-dl print the
            ' "[exec]" line taken as the end of the download.
            threadoperator("-x --audio-format " & Chr(34) & "mp3" & Chr(34) & " --audio-quality " & Chr(34) & My.Settings.bitrate & "K" & Chr(34) & " --no-playlist -o " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & selecteditem.Index & ".%(ext)s" & Chr(34) & " " & Chr(34) & selecteditem.SubItems(1).Text.Replace(Chr(34), "") & Chr(34) & " --exec " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\null.bat" & Chr(34))
            nextplay = -1
            Exit Sub
        End If
        'play it !
        AxWindowsMediaPlayer1.URL = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & selecteditem.Index & ".mp3"
        Label1.Text = selecteditem.SubItems(2).Text
        Label4.Text = selecteditem.Text
        ' Rows are numbered from 1 on screen: row index 2 plays 2.mp3 and shows 3.
        Label3.Text = selecteditem.Index + 1


        playingfileindex = selecteditem.Index


        ' With ToolStripButton6 checked, the following row is downloaded ahead if still uncached.
        ' AndAlso first checks that a following row exists.
        If ListView1.Items.Count > selecteditem.Index + 1 AndAlso
                ListView1.Items(ListView1.Items.IndexOf(selecteditem) + 1).SubItems(3).Text = "Not Cached" And
               ToolStripButton6.Checked Then
            'cache next song if it's note cached and autoplay is enabled
            threadoperator("-x --audio-format " & Chr(34) & "mp3" & Chr(34) & " --audio-quality " & Chr(34) & My.Settings.bitrate & "K" & Chr(34) & " --no-playlist -o " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & selecteditem.Index + 1 & ".%(ext)s" & Chr(34) & " " & Chr(34) & ListView1.Items(ListView1.Items.IndexOf(selecteditem) + 1).SubItems(1).Text.Replace(Chr(34), "") & Chr(34) & " --exec " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\null.bat" & Chr(34))
        End If
    End Sub

End Class
