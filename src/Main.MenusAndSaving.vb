' Handles the main form's menus, list filter, playback toggle, shutdown and the saving of cached
' tracks. Each list row carries the channel in its Text, the URL in SubItems(1), the title in
' SubItems(2) and a status in SubItems(3). A cached track lives in the application data folder as
' "<row index>.mp3", and saving copies that file out. historycoll is a flat list in which a
' track's status sits three entries after its URL, so several handlers edit it by offset. The save
' menu is rebuilt on every opening, and actualizesavedpaths relies on its fixed item positions.
Imports System.IO
Imports WMPLib
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives every row one of three fonts and recounts in results how many rows match the filter
    ''' text.
    ''' </summary>
    Private Sub actualizefonts()
        'Change le style des fichiers en fonction de leur état de lecture / caching
        results = 0
        For Each item As ListViewItem In ListView1.Items
            'Actualise le style du fichier joué
            If Not Label1.Text = "" And Label1.Text = item.SubItems(2).Text And item.Index = playingfileindex Then
                item.Font = playingfont
                ' The playing row keeps its font, and is counted when it matches the filter.
                If ToolStripTextBox1.Text <> "" AndAlso StrConv(item.Text & " " & item.SubItems(1).Text & " " & item.SubItems(2).Text & " " & item.SubItems(3).Text, VbStrConv.Lowercase).Contains(StrConv(ToolStripTextBox1.Text, VbStrConv.Lowercase)) Then results += 1
            ElseIf ToolStripTextBox1.Text = "" Then
                item.Font = normalfont
            ElseIf StrConv(item.Text & " " & item.SubItems(1).Text & " " & item.SubItems(2).Text & " " & item.SubItems(3).Text, VbStrConv.Lowercase).Contains(StrConv(ToolStripTextBox1.Text, VbStrConv.Lowercase)) Then
                item.Font = normalfont
                results += 1
            Else
                ' Rows that miss the filter get the distinct non-result font.
                item.Font = notresultfont
            End If
        Next
    End Sub
    ''' <summary>
    ''' The steps run in order: confirm, close the helper forms, stop playback, persist channels,
    ''' prune history, kill downloads, delete the cache folder, then save settings.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A close requested for an update skips confirmation and all of the cleanup and saving
        ' below.
        If closingforupdate = True Then
            Exit Sub
        End If

        ' Any setting value other than "No" or "Smart" leaves the question on.
        Dim askconfirmation As Boolean = True
        If My.Settings.quitconfirm = "No" Then
            askconfirmation = False
        End If

        If My.Settings.quitconfirm = "Smart" Then
            ' In "Smart" mode the question is asked while a track is playing or when the playing
            ' row is not the last one; for example, with 10 rows, a paused player and
            ' playingfileindex 9, it is skipped.
            If AxWindowsMediaPlayer1.playState = WMPPlayState.wmppsPlaying Or Not playingfileindex = ListView1.Items.Count - 1 Then
                askconfirmation = True
            Else
                askconfirmation = False
            End If
            ' An empty list never asks, whatever the playing state.
            If ListView1.Items.Count = 0 Then
                askconfirmation = False
            End If
        End If

        If askconfirmation Then
            If MsgBox("Are you sure you want to quit ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        working.Show()
        working.Refresh()
        awnserdisplay.Close()
        processes.Close()

        ' Playback is stopped and the URL cleared before the cache folder is deleted further down.
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.URL = ""

        ' The settings value is a StringCollection, so the channel list is copied into one.
        Dim channelscoll As New System.Collections.Specialized.StringCollection
        For Each url As String In channelslist
            channelscoll.Add(url)
        Next
        My.Settings.channels = channelscoll

        'Remove old watch_id
        Dim counter As Integer = -1
        ' seenurls holds the first occurrence of each URL entry, and old collects the indexes to
        ' drop for any later duplicate.
        Dim seenurls As New List(Of String)
        Dim old As New List(Of Integer)
        For Each url As String In historycoll
            counter += 1
            ' Only entries starting with "http" are treated as a record's URL; the other fields
            ' are skipped.
            If url.StartsWith("http") Then
                Dim trouve As Boolean = False
                For Each id As String In seenurls
                    If url = id Then
                        trouve = True
                    End If
                Next
                If trouve Then
                    ' A duplicate removes the entry before the URL, the URL and the three after
                    ' it, five entries in all; for example, a URL repeated at index 6 adds 5, 6,
                    ' 7, 8 and 9.
                    old.Add(counter - 1)
                    old.Add(counter)
                    old.Add(counter + 1)
                    old.Add(counter + 2)
                    old.Add(counter + 3)
                Else
                    seenurls.Add(url)
                End If
            End If
        Next

        If old.Count > 0 Then
            ' The indexes were gathered in ascending order, so reversing them removes from the end
            ' first and keeps the lower indexes valid while removing.
            old.Reverse()
            For Each index As Integer In old
                historycoll.RemoveAt(index)
            Next
        End If

        ' Each download process is killed, and errors from processes that have already exited are
        ' ignored.
        For Each proc As System.Diagnostics.Process In processlist
            Try
                proc.Kill()
                proc.Dispose()
            Catch
            End Try
        Next
        ' Process.Kill does not wait for the process to exit, so the pause gives the killed
        ' processes time to release their files before the folder is deleted.
        Threading.Thread.Sleep(1000)
        ' A file still in use keeps the folder; the settings below are saved all the same.
        Try
            ' The whole application data folder, which holds the cached tracks, is deleted
            ' recursively.
            System.IO.Directory.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, True)
        Catch
        End Try
        My.Settings.historycoll = historycoll
        My.Settings.paths = paths
        My.Settings.Save()
        working.Refresh()
        working.Close()
    End Sub
    Private Sub OpenOnBrowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenOnBrowerToolStripMenuItem.Click
        ' Acts only when exactly one row is selected, opening its URL column with the system's
        ' default handler.
        If ListView1.SelectedItems.Count = 1 Then
            System.Diagnostics.Process.Start(ListView1.SelectedItems.Item(0).SubItems(1).Text)
        End If
    End Sub
    Private Sub HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryToolStripMenuItem.Click
        history.Show()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim aboutform As New about
        aboutform.ShowDialog()
    End Sub
    ''' <summary>
    ''' Delete marks each selected row as refused, both on screen and in its history record; Enter
    ''' behaves like a double-click on the list.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            For Each selecteditem As ListViewItem In ListView1.SelectedItems
                selecteditem.SubItems(3).Text += " and refused"
                ' The status field of a history record sits three entries after its URL, the same
                ' offset that savefile writes to.
                historycoll(historycoll.IndexOf(selecteditem.SubItems(1).Text) + 3) += " and refused"
            Next
        ElseIf e.KeyCode = Keys.Enter Then
            ListView1_MouseDoubleClick()
        End If
    End Sub
    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ' Clicking the main part of the split button opens its drop-down as well, rather than
        ' doing a separate action.
        ToolStripSplitButton1.ShowDropDown()
    End Sub
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ' actualizefonts runs first, so results is current when the count is written into the menu
        ' text.
        actualizefonts()
        If ToolStripTextBox1.Text = "" Then
            FilterToolStripMenuItem.Text = "Filter :"
        Else
            FilterToolStripMenuItem.Text = "Filter :        (" & results & " files)"
        End If
    End Sub
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Process.Start("http://projects.garmeza-studio.example/deprecated/MT/MusicTracker.zip")
        ' Opens the download page and then quits the application.
        Application.Exit()
    End Sub

    Private Sub UpdateYoutubedlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateYoutubedlToolStripMenuItem.Click
        ' Starts the downloader's own update in a separate process and does not wait for it to
        ' finish.
        Process.Start("youtube-dl.exe", "--update")
    End Sub
    Private Sub DebugConsoleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugConsoleToolStripMenuItem.Click
        processes.Show()
        processes.BringToFront()
    End Sub
    Private Sub AbortAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbortAllToolStripMenuItem.Click
        If MsgBox("Are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The loop always works on element 0 because RemoveAt(0) shifts the list, and the
            ' count is read once at the start. A process that has exited already can't be
            ' killed; it is still disposed and removed, so the next pass reaches the next one.
            For count As Integer = 0 To processlist.Count - 1
                Try
                    ' Download jobs are recognised by this argument prefix, and the row whose URL
                    ' appears in the arguments goes back to "Not Cached".
                    If processlist(0).StartInfo.Arguments.StartsWith("-x --audio-format") Then
                        Try
                            For Each item As ListViewItem In ListView1.Items
                                If processlist(0).StartInfo.Arguments.Contains(item.SubItems(1).Text) Then
                                    item.SubItems(3).Text = "Not Cached"
                                    Exit For
                                End If
                            Next
                        Catch
                        End Try
                    End If
                    Try
                        processlist(0).Kill()
                    Catch
                    End Try
                    processlist(0).Dispose()
                    processlist.RemoveAt(0)
                Catch
                End Try
            Next
            ' Any entries left after the loop, for example because an exception came before
            ' RemoveAt, are dropped here.
            processlist.Clear()
        End If
    End Sub
    Private Sub StartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem.Click
        DebugConsoleToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' The Next button and the tray menu's Next item are enabled only while ToolStripButton6 is
        ' checked.
        Button4.Enabled = ToolStripButton6.Checked
        NextToolStripMenuItem.Enabled = ToolStripButton6.Checked
    End Sub
    Private Sub Main_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Space Then
            switchplay()
        End If
    End Sub
    ''' <summary>
    ''' Toggles between play and pause, then moves focus to the button for the opposite action;
    ''' other player states such as buffering do nothing.
    ''' </summary>
    Public Sub switchplay()
        Select Case AxWindowsMediaPlayer1.playState
            Case WMPPlayState.wmppsStopped, WMPPlayState.wmppsPaused
                AxWindowsMediaPlayer1.Ctlcontrols.play()
                Button2.Focus()
            Case WMPPlayState.wmppsPlaying
                AxWindowsMediaPlayer1.Ctlcontrols.pause()
                Button1.Focus()
        End Select
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Selects and scrolls to the playing row, which assumes playingfileindex is a valid row
        ' index.
        ListView1.Items(playingfileindex).Selected = True
        ListView1.Items(playingfileindex).EnsureVisible()
        ListView1.Focus()
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        MsgBox("Welcome in Dalmeza MusicTracker ! Thank you for using this software. In this Message Box we want to help you to use it." & vbNewLine & vbNewLine & "1 - First, you have to click on the ''Manage Channels'' button. On this new window, you have to place all YouTube or SoundCloud channels you want to monitor. Open your Internet Browser, go to the homepage of channels you like, copy the link, and past them using the Paste Button. A new window will ask you what is the last video you watched on this channel. You can fill it (by pasting it's URL), or not : if filled, when inspecting the channel, MusicTracker will stop when it will see this video. Be careful : if you don't fill it, MusicTracker will inspect the entire channel, so it can be very long ! This video ID will be updated each time MusicTracker is updated." & vbNewLine & "Repeat this step for each YouTube (or SoundCloud) Channel you wantto monitor, then close the window." & vbNewLine & vbNewLine & "2 - Simply click the Update button ! All new tracks will appear. If you want to listen one, double click on the link on the list. You can also use the main buttons of the interface :" & vbNewLine & "  - The AutoPlay button will automatically start the payback of a track when it is cached, thus avoiding you to double click a second time on the track." & vbNewLine & "  - The Player Mode button transforms MusicTracker into a Media Player, by creating automatically a playlist of all detected tracks." & vbNewLine & "  - The Cache All switch (accessible in the More> menu) will cache all detected tracks automatically, in order to avoid you to wait for a track to be downloaded to listen it. This option is useful when you don't use your computerduring this period, but may consume a lot of space and network during the caching process." & vbNewLine & vbNewLine & "3 - When you find a track you like, simply click the ''Save'' button and save the track anywhere you want !", , "MusicTracker Help")
    End Sub
    Private Sub iconeclic_Opened(sender As Object, e As EventArgs) Handles iconeclic.Opened
        ' Fills the tray menu when it opens, with the track title, Label3 over the row count, and
        ' the playing row's status.
        TrackNameToolStripMenuItem.Text = Label1.Text & " (" & Label3.Text & " / " & ListView1.Items.Count & ")"
        StatusofsongToolStripMenuItem.Text = ListView1.Items.Item(playingfileindex).SubItems(3).Text
    End Sub
    Private Sub NextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NextToolStripMenuItem.Click, Button4.Click
        Try
            ' Seeks to one second before the end and plays so the track finishes, then runs the
            ' timer handler at once; any error, such as no media being loaded, is swallowed.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = (AxWindowsMediaPlayer1.currentMedia.duration) - 1
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            Timer1_Tick(sender, e)
        Catch
        End Try
    End Sub
    Private Sub saveas_Opened() Handles saveas.Opened
        Try
            ' Items are rebuilt in a fixed order: 0 Browse, 1 the source submenu, 2 a separator, 3
            ' a disabled label, 4 the name box, 5 a separator and 6 onward the remembered folders;
            ' actualizesavedpaths depends on these positions.
            saveas.Items.Clear()
            ' The name is the playing row's or the selected row's, as chosen; if that row is
            ' missing, the catch closes the menu. The replacements strip characters Windows
            ' forbids in file names; for example "AC/DC: Live?" becomes "AC-DC  Live ".
            Dim nomfichier As String = If(My.Settings.saveplayingfile, ListView1.Items(playingfileindex).SubItems(2).Text, ListView1.SelectedItems(0).SubItems(2).Text).Replace("\", "-").Replace("/", "-").Replace("*", "-").Replace("?", " ").Replace(""""c, "'").Replace("<", " ").Replace(">", " ").Replace("|", " ").Replace(":", " ")


            Dim browse As New ToolStripMenuItem
            browse.Text = "Browse..."
            AddHandler browse.Click, AddressOf browse_Click
            saveas.Items.Add(browse)
            Dim selectfile As New ToolStripMenuItem
            selectfile.Text = "Select file to save"
            If My.Settings.saveplayingfile Then selectfile.Text += " (Currently : the played file)" Else selectfile.Text += " (Currently : the selected file)"
            Dim selectedfile As New ToolStripMenuItem
            selectedfile.Text = "The selected file"
            If ListView1.SelectedItems.Count = 0 Then
            Else
                selectedfile.Text += " (" & ListView1.SelectedItems(0).SubItems(2).Text & ")"
            End If
            AddHandler selectedfile.Click, AddressOf saveselectedfile
            ' The check marks show the current source; the click handlers only change the setting,
            ' and the marks are redrawn on the next opening.
            selectedfile.Checked = Not My.Settings.saveplayingfile
            selectfile.DropDownItems.Add(selectedfile)
            Dim playingfile As New ToolStripMenuItem
            playingfile.Text = "The currently played file"
            If Not Label1.Text = "" Then
                playingfile.Text += " (" & Label1.Text & ")"
            End If
            AddHandler playingfile.Click, AddressOf saveplayingfile
            playingfile.Checked = My.Settings.saveplayingfile
            selectfile.DropDownItems.Add(playingfile)
            saveas.Items.Add(selectfile)
            saveas.Items.Add(New ToolStripSeparator)
            Dim formatedname As New ToolStripMenuItem
            formatedname.Text = "Edit Name of Track"
            formatedname.Enabled = False
            saveas.Items.Add(formatedname)
            Dim textname As New ToolStripTextBox
            textname.Size = New Size(400, 23)
            textname.Text = nomfichier
            saveas.Items.Add(textname)

            saveas.Items.Add(New ToolStripSeparator)


            ' Each remembered folder becomes an item whose text is folder + name + ".mp3" and
            ' whose Tag is the folder alone, so the text can be rebuilt when the name changes.
            If Not paths.Count = 0 Then
                For Each entry As String In paths
                    Dim path As New ToolStripMenuItem()
                    path.Text = entry & nomfichier & ".mp3"
                    path.Tag = entry
                    AddHandler path.Click, AddressOf saveas_click
                    saveas.Items.Add(path)
                Next
            End If
            ' The handler is attached after the box's text is set, so filling it in does not
            ' trigger a rebuild.
            AddHandler textname.TextChanged, AddressOf actualizesavedpaths
        Catch
            saveas.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Cleans the edited name the same way as saveas_Opened, rewrites every folder item from its
    ''' Tag, and widens the name box to the widest item, never below 400; for example, a 520-pixel
    ''' path item makes the box 520 pixels wide.
    ''' </summary>
    Public Sub actualizesavedpaths()
        Dim newsize As Integer = 400
        Dim nomfichier As String = saveas.Items(4).Text.Replace("\", "-").Replace("/", "-").Replace("*", "-").Replace("?", " ").Replace("""", "'").Replace("<", " ").Replace(">", " ").Replace("|", " ").Replace(":", " ")
        For Each item In saveas.Items
            If saveas.Items.IndexOf(item) > 5 Then
                item.Text = item.Tag + nomfichier + ".mp3"
                If CType(item, ToolStripMenuItem).Size.Width > newsize Then
                    newsize = CType(item, ToolStripMenuItem).Size.Width
                End If
            End If
        Next
        saveas.Items(4).Size = New Size(newsize, 23)
    End Sub
    Private Sub saveselectedfile(sender As Object, e As EventArgs)
        My.Settings.saveplayingfile = False
    End Sub
    Private Sub saveplayingfile(sender As Object, e As EventArgs)
        My.Settings.saveplayingfile = True
    End Sub
    ''' <summary>
    ''' The dialog's default name comes unchanged from the title; once the file is saved, its folder
    ''' moves to the front of paths.
    ''' </summary>
    Private Sub browse_Click(sender As Object, e As EventArgs)
        If My.Settings.saveplayingfile Then
            SaveFileDialog1.FileName = Label1.Text & ".mp3"
        Else
            SaveFileDialog1.FileName = ListView1.SelectedItems(0).SubItems(2).Text & ".mp3"
        End If
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' savefile receives the source row index, the chosen path and that row's URL.
            savefile(If(My.Settings.saveplayingfile, playingfileindex, ListView1.SelectedItems(0).Index), SaveFileDialog1.FileName, If(My.Settings.saveplayingfile, ListView1.Items(playingfileindex).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(1).Text))
            ' This keeps everything up to and including the last backslash (or slash, as Mono's
            ' dialog writes), so "C:\Music\a.mp3" gives "C:\Music\".
            Dim folder As String = Mid(SaveFileDialog1.FileName, 1, InStrRev(SaveFileDialog1.FileName.Replace("/", "\"), "\"))
            Dim position As Integer = -1
            For Each path As String In paths
                If path = folder Then
                    position = paths.IndexOf(path)
                    Exit For
                End If
            Next
            ' paths keeps each folder once, most recent first; for example, ["D:\A\", "C:\Music\"]
            ' becomes ["C:\Music\", "D:\A\"] after a save into C:\Music\.
            If position = -1 Then
                paths.Insert(0, folder)
            Else
                paths.RemoveAt(position)
                paths.Insert(0, folder)
            End If
        End If
    End Sub
    Private Sub saveas_click(sender As Object, e As EventArgs)
        If My.Settings.saveplayingfile Then
            ' sender.Text is the full destination path built when the menu was opened.
            savefile(playingfileindex, sender.Text, ListView1.Items(playingfileindex).SubItems(1).Text)
        Else
            savefile(ListView1.SelectedItems(0).Index, sender.Text, ListView1.SelectedItems(0).SubItems(1).Text)
        End If
    End Sub
    ''' <summary>
    ''' Copies the row's cached "&lt;index&gt;.mp3" to destfile, marks the history record as
    ''' "Downloaded" and shows the destination in the row's status. The overwrite prompt comes
    ''' first, and answering No leaves everything unchanged.
    ''' </summary>
    Public Sub savefile(originindex As Integer, destfile As String, fileurl As String)
        working.Show()
        If File.Exists(destfile) Then
            If MsgBox("Warning : this file already exists !" & vbNewLine & vbNewLine & destfile & vbNewLine & vbNewLine & "Replace it ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                working.Close()
                Exit Sub
            End If
        End If
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & originindex & ".mp3") Then
            ' The copy overwrites destfile, since the user has already agreed to replace it.
            File.Copy(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & originindex & ".mp3", destfile, True)
            For Each entry As String In historycoll
                ' Only the first history entry equal to the URL is updated, the same one that
                ' IndexOf returns.
                If entry = fileurl Then
                    historycoll.Item(historycoll.IndexOf(entry) + 3) = "Downloaded"
                    Exit For
                End If
            Next
            ListView1.Items(originindex).SubItems(3).Text = "Saved in " & destfile
        Else
            MsgBox("This file doesn't exist. Please wait for the track to be cached, or try clicking the Redownload button.", MsgBoxStyle.Critical)
        End If
        working.Close()
    End Sub
    ''' <summary>
    ''' Sets the sort mode, keeps the two check marks opposite each other, then regroups the list.
    ''' </summary>
    Private Sub ChannelNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChannelNameToolStripMenuItem.Click
        My.Settings.sortbychannelname = True
        ChannelNameToolStripMenuItem.Checked = My.Settings.sortbychannelname
        IndexToolStripMenuItem.Checked = Not My.Settings.sortbychannelname
        sortlist()
    End Sub
    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndexToolStripMenuItem.Click
        My.Settings.sortbychannelname = False
        ChannelNameToolStripMenuItem.Checked = My.Settings.sortbychannelname
        IndexToolStripMenuItem.Checked = Not My.Settings.sortbychannelname
        sortlist()
    End Sub
    ''' <summary>
    ''' Grouping by channel reuses a group whose header equals the row's channel or creates one, so
    ''' rows with channels A, B, A end up in two groups. Turning it off detaches every row before
    ''' clearing the groups.
    ''' </summary>
    Public Sub sortlist()
        If My.Settings.sortbychannelname Then
            For Each item As ListViewItem In ListView1.Items
                Dim grouptrouved As Boolean = False
                For Each group As ListViewGroup In ListView1.Groups
                    If group.Header = item.Text Then
                        item.Group = group
                        grouptrouved = True
                        Exit For
                    End If
                Next
                If grouptrouved = False Then
                    Dim newgroup As New ListViewGroup
                    newgroup.Header = item.Text
                    ListView1.Groups.Add(newgroup)
                    item.Group = newgroup
                End If
            Next
        Else
            For Each item As ListViewItem In ListView1.Items
                item.Group = Nothing
            Next
            ListView1.Groups.Clear()
        End If
    End Sub
    Private Sub TheCachedFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TheCachedFileToolStripMenuItem.Click
        ' A track that is not cached or is still caching is not copied; the double-click handler
        ' runs for it instead.
        If ListView1.SelectedItems.Item(0).SubItems(3).Text = "Not Cached" Or ListView1.SelectedItems.Item(0).SubItems(3).Text.StartsWith("Caching") Then
            MsgBox("This track is not currently cached.")
            ListView1_MouseDoubleClick()
            Exit Sub
        End If
        Dim nomfichier As String = ListView1.SelectedItems.Item(0).SubItems(2).Text.Replace("\", "-").Replace("/", "-").Replace("*", "-").Replace("?", " ").Replace(""""c, "'").Replace("<", " ").Replace(">", " ").Replace("|", " ").Replace(":", " ")
        ' The cached file is copied within the same folder under the cleaned title, so pasting
        ' from the clipboard yields a file named after the track; this copy is deleted with the
        ' folder when the form closes.
        File.Copy(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & ListView1.SelectedItems.Item(0).Index & ".mp3", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & nomfichier & ".mp3", True)
        Dim list As New System.Collections.Specialized.StringCollection()
        list.Add(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & nomfichier & ".mp3")
        My.Computer.Clipboard.SetFileDropList(list)
    End Sub
    Private Sub TheNameOfTheVideoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TheNameOfTheVideoToolStripMenuItem.Click
        ' Copies the selected row's title as text, and assumes a row is selected.
        My.Computer.Clipboard.SetText(ListView1.SelectedItems.Item(0).SubItems(2).Text)
    End Sub
    Private Sub TheURLOfTheVideoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TheURLOfTheVideoToolStripMenuItem.Click
        ' Copies the selected row's URL as text.
        My.Computer.Clipboard.SetText(ListView1.SelectedItems.Item(0).SubItems(1).Text)
    End Sub
End Class
