Imports System.ComponentModel
Imports AxWMPLib
Imports System.Runtime.InteropServices

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '
    'Menu Events
    '
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' TrackBar1.Value is written straight into currentPosition, which the player reads as
        ' seconds, so the bar's range must be in seconds. Timer1_Tick is then called by hand, so
        ' what that tick refreshes shows the new position at once instead of after the next timer
        ' interval.
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition() = TrackBar1.Value
        Timer1_Tick(sender, e)
    End Sub
    Private Sub TrackBar2_Scroll(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        ' The player's volume setting takes 0 to 100, so TrackBar2's Minimum and Maximum must stay
        ' within that range.
        AxWindowsMediaPlayer1.settings.volume = TrackBar2.Value
    End Sub
    ''' <summary>
    ''' Reads one string value by scanning the text, not by parsing JSON. The key must be written
    ''' exactly as "name": " with one space after the colon, and the value ends at the next double
    ''' quote. For {"title": "Song"} and key title, the pattern is 10 characters long and is found
    ''' at position 2. The value starts at 12, the closing quote is at 16, and Mid returns the 4
    ''' characters "Song".
    ''' </summary>
    Public Function getstringfromjson(ByVal json As String, ByVal balisename As String) As String
        Dim srch As String = """" + balisename + """: """
        ' InStr is 1-based and returns 0 when the pattern is absent; the start and length below
        ' are computed from that result without checking it.
        Dim frst As Integer = InStr(json, srch)
        Dim scnd As Integer = InStr(frst + Len(srch), json, """")
        Return Mid(json, frst + Len(srch), scnd - (frst + Len(srch)))
    End Function
    Private Sub MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Click
        ' While the option is off, a click opens the login dialog, and only OK turns it on. While
        ' it is on, a click turns it off but leaves the stored ytid and ytpwd settings in place.
        If My.Settings.markasplayed = False Then
            If ytlogin.ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.ytid = ytlogin.TextBox1.Text
                ' The password is encrypted with DPAPI in CurrentUser scope with no extra entropy,
                ' then Base64-encoded so it fits a string setting. Only the same Windows user
                ' account can unprotect it again.
                My.Settings.ytpwd = Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(ytlogin.TextBox2.Text), Nothing, DataProtectionScope.CurrentUser))
                My.Settings.markasplayed = True
                MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked = True
            Else
                My.Settings.markasplayed = False
                MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked = False
            End If
        Else
            My.Settings.markasplayed = False
            MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Checked = False
        End If
    End Sub
    Private Sub PlayPauseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayPauseToolStripMenuItem.Click
        ' The tray icon's left click reaches switchplay through this same menu item, so both paths
        ' share one toggle.
        switchplay()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        ' Refreshes through Timer1_Tick right away, as the seek handler does.
        Timer1_Tick(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        Timer1_Tick(sender, e)
    End Sub
    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        ' The tray double-click and the Status menu item both only raise the form with
        ' BringToFront.
        Me.BringToFront()
    End Sub
    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only the left button toggles playback here; clicks with other buttons fall through
            ' without action.
            PlayPauseToolStripMenuItem.PerformClick()
        End If
    End Sub
    Private Sub RenameTheMainWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenameTheMainWindowToolStripMenuItem.Click
        ' When unchecked, the title goes back to the plain name and version. When checked,
        ' actualizewindowtitle decides whether the track name belongs in the title.
        If RenameTheMainWindowToolStripMenuItem.Checked = False Then
            Me.Text = "Dalmeza MusicTracker " + My.Settings.version
        Else
            actualizewindowtitle()
        End If
    End Sub
    Sub actualizewindowtitle()
        ' The track name from Label1 is shown only while the player state is Playing and the label
        ' is not empty. Paused, stopped or empty states fall back to the plain title.
        If Label1.Text <> "" And AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Me.Text = Label1.Text + " - Dalmeza MusicTracker " + My.Settings.version
        Else
            Me.Text = "Dalmeza MusicTracker " + My.Settings.version
        End If
    End Sub
    Private Sub WebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebsiteToolStripMenuItem.Click
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub ManageSavedPathsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageSavedPathsToolStripMenuItem.Click
        ' Opened modally, so the main form waits until the paths dialog closes.
        managepaths.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click, ToolStripMenuItem10.Click, ToolStripMenuItem9.Click, ToolStripMenuItem8.Click, ToolStripMenuItem7.Click, ToolStripMenuItem6.Click, ToolStripMenuItem5.Click, ToolStripMenuItem4.Click, ToolStripMenuItem3.Click, ToolStripMenuItem2.Click
        ' Ten menu items share this handler and behave like a radio group. The clicked item's text
        ' is stored late-bound in tracksinadvance, then each item is checked only if its text
        ' equals the stored value as a string. Clicking "5" stores 5 and leaves just the "5" item
        ' checked.
        My.Settings.tracksinadvance = sender.Text
        ' The For Each casts every drop-down entry to ToolStripMenuItem, so that drop-down must
        ' hold only menu items.
        For Each item As System.Windows.Forms.ToolStripMenuItem In AutoPlayNextTrackLengthToolStripMenuItem.DropDownItems
            If item.Text = CStr(My.Settings.tracksinadvance) Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
    End Sub
    Private Sub InfoForWindow10UsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoForWindow10UsersToolStripMenuItem.Click
        MsgBox("Info for Microsoft Windows 10 Users" + vbNewLine + vbNewLine +
        "1) Open the Notification Center" + vbNewLine +
        "2) Right Click on the ''MusicTracker'' banner, then click on Notification Settings" + vbNewLine +
        "3) On this new winow, you can manage how MusicTracker notifications will appear : for example, you can disable the sound of notifications, and more !" + vbNewLine + vbNewLine +
        " Microsoft Windows is the property of Microsoft Corporation.")
    End Sub
    Private Sub Main_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The four columns take 12%, 30%, 39% and 17% of the list width, 98% in total. A width of
        ' 1000 gives 120, 300, 390 and 170 pixels. The list needs at least four columns.
        If My.Settings.resizecolumns = True Then
            Dim width As Integer = ListView1.Size.Width
            ListView1.Columns(0).Width = CInt(0.12 * width)
            ListView1.Columns(1).Width = CInt(0.3 * width)
            ListView1.Columns(2).Width = CInt(0.39 * width)
            ListView1.Columns(3).Width = CInt(0.17 * width)
        End If
    End Sub
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click, ToolStripMenuItem16.Click, ToolStripMenuItem15.Click, ToolStripMenuItem14.Click, ToolStripMenuItem13.Click
        ' Same radio-group pattern as the tracks-in-advance items: the clicked text is stored in
        ' bitrate and only the matching item stays checked.
        My.Settings.bitrate = sender.Text
        For Each item As System.Windows.Forms.ToolStripMenuItem In CachingAndDownloadBitrateToolStripMenuItem.DropDownItems
            If item.Text = CStr(My.Settings.bitrate) Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
    End Sub
    Private Sub StatusOfTheCacheFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusOfTheCacheFolderToolStripMenuItem.Click
        ' Counts and sizes only the files directly inside the user application-data folder, where
        ' the numbered cache files live. Subfolders are not included.
        Dim contenuInit As String = "Status of " + My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + " : " + vbNewLine + vbNewLine
        contenuInit = contenuInit + CStr(IO.Directory.GetFiles(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).Count) + " files" + vbNewLine
        Dim total As ULong = 0
        For Each _file As String In IO.Directory.GetFiles(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            ' FileLen returns a Long per file, summed into an unsigned total.
            total += FileLen(_file)
        Next
        ' Shown in MB unless the total passes 950 MB, then in GB. A total of 1,073,741,824 bytes
        ' is 1024 MB, which is above 950, so it is shown as 1 GB.
        Dim shownsize As Decimal = total / 1024 / 1024
        Dim unit As String = "MB"
        If shownsize > 950 Then
            shownsize = total / 1024 / 1024 / 1024
            unit = "GB"
        End If
        ' The number is cut to its first four characters, not rounded, and the unit follows with
        ' no space. 12.3456 MB shows as "12.3MB". The decimal separator follows the current
        ' culture because CStr is used.
        contenuInit += IIf(Len(CStr(shownsize)) <= 4, CStr(shownsize), Mid(shownsize, 1, 4)) + unit + " (automatically removed when closing)"
        MsgBox(contenuInit)
    End Sub
    ''' <summary>
    ''' Picks one of four images from two tests: whether a network is available, and whether both
    ''' hosts answer a ping. Because And is used rather than AndAlso, both pings always run. Any
    ''' exception from them is swallowed and leaves the current image unchanged.
    ''' </summary>
    Private Sub ledindicator_Tick(sender As Object, e As EventArgs) Handles ledindicator.Tick
        Try
            If My.Computer.Network.IsAvailable Then
                If My.Computer.Network.Ping("youtube.com") = True And My.Computer.Network.Ping("soundcloud.com") = True Then
                    ToolStripLabel2.Image = My.Resources._11
                Else
                    ToolStripLabel2.Image = My.Resources._10
                End If
            Else
                If My.Computer.Network.Ping("youtube.com") = True And My.Computer.Network.Ping("soundcloud.com") = True Then
                    ToolStripLabel2.Image = My.Resources._01
                Else
                    ToolStripLabel2.Image = My.Resources._00
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripSplitButton2_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.ButtonClick
        ' Clicking the main part of the split button opens the same drop-down as its arrow.
        ToolStripSplitButton2.ShowDropDown()
    End Sub
    Private Sub ToolStripSplitButton2_DropDownOpened(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.DropDownOpened, SaveAsToolStripMenuItem.DropDownOpened
        ' Handles both the split button and the Save As item, but it always closes
        ' ToolStripSplitButton2's drop-down when saving is not possible.
        If checkifpossiblesaveas() = False Then
            ToolStripSplitButton2.DropDown.Close()
        End If
    End Sub
    Public Function checkifpossiblesaveas() As Boolean
        ' Saving needs either a selected row or the saveplayingfile mode. With saveplayingfile
        ' set, the function returns True whatever the selection is.
        If ListView1.SelectedItems.Count = 0 And Not My.Settings.saveplayingfile Then
            Return False
        End If
        ' AndAlso matters here. When saveplayingfile is False, the check above has already
        ' guaranteed a selection, so SelectedItems(0) exists. Column 3 holds the cache status
        ' text.
        If My.Settings.saveplayingfile = False AndAlso ListView1.SelectedItems(0).SubItems.Item(3).Text = "Not Cached" Then
            ' Calls ListView1_MouseDoubleClick for the selected row, the same routine Redownload
            ' calls after clearing the cache, then tells the user to wait. It closes the saveas
            ' form if it is open and ignores any error from doing so.
            ListView1_MouseDoubleClick()
            MsgBox("Please wait until the track is cached.")
            Try
                saveas.Close()
            Catch ex As Exception
            End Try
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub StatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusToolStripMenuItem.Click
        Me.BringToFront()
    End Sub
    Private Sub ReplayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReplayToolStripMenuItem.Click
        ' Replay runs the same code as the previous-track button.
        Button5.PerformClick()
    End Sub
    Private Sub updatertimer_Tick(sender As Object, e As EventArgs) Handles updatertimer.Tick
        ' Turned off first so the startup checks below run only once. The three executables must
        ' sit next to the application.
        updatertimer.Enabled = False
        If Not System.IO.File.Exists(Application.StartupPath & "\youtube-dl.exe") Or Not System.IO.File.Exists(Application.StartupPath & "\ffmpeg.exe") Or Not System.IO.File.Exists(Application.StartupPath & "\ffprobe.exe") Then
            MsgBox("FATAL ERROR : youtube-dl.exe, ffmpeg.exe or ffprobe.exe are missing. Please reinstall Dalmeza MusicTracker.", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal)
            Application.Exit()
            ' Application.Exit does not stop this method, so Exit Sub is needed to skip the rest
            ' of the startup work.
            Exit Sub
        End If
        ' previousversion is updated before the prompt, so the engine-update question appears only
        ' on the first start after a version change. Shell waits for the update process to finish,
        ' and the update date is recorded only if the user answers Yes.
        If My.Settings.previousversion <> My.Settings.version Then
            My.Settings.previousversion = My.Settings.version
            If (MsgBox("Finished updating to " + My.Settings.version + ". You really should update the Download Engine too. Do you want to update it now ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
                Shell("youtube-dl --update", AppWinStyle.NormalFocus, True)
                My.Settings.ytdllastupdate = Today
            End If
        End If
        If My.Settings.autoupdate = True Then
            Try
                ' Downloads a version file over any existing copy, with a 100000 ms timeout. Any
                ' difference between its whole text and the current version string offers the
                ' update. Network or file errors are swallowed, so with no connection no prompt
                ' appears.
                My.Computer.Network.DownloadFile("http://projects.updates.example/deprecated/MT/MTUpdate.azk", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\MTUpdate.azk", "anonymous", "", False, 100000, True)
                If System.IO.File.ReadAllText(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\MTUpdate.azk") <> My.Settings.version Then
                    If (MsgBox("An update is available. Update the product ?", MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
                        CheckForUpdatesToolStripMenuItem.PerformClick()
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
        ' launchdebug is the setting saved from the LaunchOnStartup menu item.
        If My.Settings.launchdebug Then
            processes.Show()
        End If
        If My.Settings.updateonstartup Then
            ' Performs ToolStripButton1's click, the same action the user would trigger by hand.
            ToolStripButton1.PerformClick()
        End If
    End Sub

    Private Sub RedownloadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedownloadToolStripMenuItem.Click
        ' Needs a selected row, since SelectedItems(0) is read directly. If that row is the one
        ' playing, playback stops before its cache files are deleted.
        ListView1.SelectedItems(0).SubItems.Item(3).Text = "Not Cached"
        If playingfileindex = ListView1.SelectedItems(0).Index Then
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
        End If
        Try
            ' Cache files are named by list index, so the third row maps to 2.mp3 and 2.webm. Each
            ' delete has its own Try, so a failure on one does not skip the other.
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\" + CStr(ListView1.SelectedItems(0).Index) + ".mp3")
        Catch ex As Exception
        End Try
        Try
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\" + CStr(ListView1.SelectedItems(0).Index) + ".webm")
        Catch ex As Exception
        End Try
        ' The row is marked Not Cached first, then passed to ListView1_MouseDoubleClick again.
        ListView1_MouseDoubleClick()
    End Sub
    Private Sub WhyNotDownloadVideosAlsoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WhyNotDownloadVideosAlsoToolStripMenuItem.Click
        If MsgBox("We sincerely hope you like using Dalmeza MusicTracker. We made this software because we needed it and today we don't know how we did before." + vbNewLine + vbNewLine +
                  "But MusicTracker also has cons : it is only compatible with YouTube and SoundCloud (currently) and is dedicated to music. What if you want to download videos, or content from other websites ? Let us introduce Dalmeza YouTube Downloader. Also based on the youtube-dl and ffmpeg projects, it's the fastest and most powerful video downloader we were able to make. You can download videos from a few hundreds (yes) of websites, and choose if you want to download only audio or video too. " + vbNewLine +
                  "Optimized for chain work, you can download hundreds of videos at the same time, and download playlists, all in a very powerful and stable software." + vbNewLine + vbNewLine +
                  " Want more ? It's completely FREE ! :D" + vbNewLine + vbNewLine +
                  "Wanna give it a try ? It's on our website, rubric Softwares > YouTube Downloader.", vbYesNo) = MsgBoxResult.Yes Then
            ' A Yes answer opens the same page as the Website menu item.
            WebsiteToolStripMenuItem.PerformClick()
        End If
    End Sub
    Private Sub MarkAllNotCachedTracksAsRefusedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkAllNotCachedTracksAsRefusedToolStripMenuItem.Click
        If MsgBox("This will prevent all tracks you decided not to listen to appear next time you'll click the Update button" + vbNewLine +
                  "You can also uncheck ''Reload History at updating'' in the Options" + vbNewLine + vbNewLine +
                  "Are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For Each item As ListViewItem In ListView1.Items
                ' Only rows whose status is exactly "Not Cached" change, so rows already marked
                ' refused are left alone. historycoll is a flat list where a track's status entry
                ' sits three places after its title. With duplicate titles, IndexOf finds only the
                ' first occurrence.
                If item.SubItems(3).Text = "Not Cached" Then
                    item.SubItems(3).Text += " and refused"
                    historycoll(historycoll.IndexOf(item.SubItems(1).Text) + 3) += " and refused"
                End If
            Next
        End If
    End Sub
    Private Sub NoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoToolStripMenuItem.Click, SmartToolStripMenuItem.Click, AlwaysToolStripMenuItem.Click
        ' Same radio-group pattern, but the setting stores the item text itself rather than a
        ' number.
        My.Settings.quitconfirm = sender.Text
        For Each item As System.Windows.Forms.ToolStripMenuItem In QuitConfirmationToolStripMenuItem.DropDownItems
            If item.Text = My.Settings.quitconfirm Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
    End Sub
    Private Sub TheSameAsPlayerModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TheSameAsPlayerModeToolStripMenuItem.Click, DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Click
        ' The setting becomes True only when the "same as player mode" item was the sender, and
        ' the two items' checks are always set opposite to each other.
        My.Settings.cachealllimitisplayermode = (sender Is TheSameAsPlayerModeToolStripMenuItem)
        If My.Settings.cachealllimitisplayermode = True Then
            TheSameAsPlayerModeToolStripMenuItem.Checked = True
            DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Checked = False
        Else
            TheSameAsPlayerModeToolStripMenuItem.Checked = False
            DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Checked = True
        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            If AxWindowsMediaPlayer1.URL <> "" Then
                ' Steps back a track only when ToolStripButton6 is checked, the position is at
                ' most 2 seconds and this is not the first track. Otherwise it restarts the
                ' current track. At index 4 and 1.5 s it loads 3.mp3 and shows 4 in Label3. At 10
                ' s it seeks to 0.
                If (ToolStripButton6.Checked = True AndAlso AxWindowsMediaPlayer1.Ctlcontrols.currentPosition <= 2) And playingfileindex > 0 Then
                    playingfileindex -= 1
                    AxWindowsMediaPlayer1.URL = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & playingfileindex & ".mp3"
                    Label1.Text = ListView1.Items(playingfileindex).SubItems(2).Text
                    Label4.Text = ListView1.Items(playingfileindex).Text
                    ' Label3 shows the 1-based track number, and the Integer is converted to text
                    ' implicitly.
                    Label3.Text = playingfileindex + 1
                Else
                    AxWindowsMediaPlayer1.Ctlcontrols.currentPosition() = 0
                End If
                ' Play runs in both branches, so a paused track also starts playing. Any exception
                ' in this handler is swallowed.
                AxWindowsMediaPlayer1.Ctlcontrols.play()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripSplitButton1_DropDownOpened(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.DropDownOpened
        For Each item In OptionsToolStripMenuItem.DropDownItems
            ' Each Options submenu that has children and a tooltip passes that tooltip to its
            ' children that have none. This runs on every opening, but children filled once no
            ' longer match the empty-tooltip test.
            If (item.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) AndAlso item.DropDownItems.Count > 0) And item.ToolTipText <> "" Then
                For Each subitem In item.DropDownItems
                    If subitem.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) AndAlso subitem.ToolTipText = "" Then
                        subitem.ToolTipText = item.ToolTipText
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub ReloadUnusedHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReloadUnusedHistoryToolStripMenuItem.Click
        ' Only an explicit No cancels. Otherwise the list is emptied before reloadhistory fills it
        ' again.
        If MsgBox("This will clear the list and reload all unused history. Are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ListView1.Items.Clear()
        reloadhistory()
    End Sub

    Private Sub DarkModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DarkModeToolStripMenuItem.Click
        ' Applies the theme from the item's Checked state. OptionsItems_Click also handles this
        ' click and stores the darkmode setting.
        darkmode(DarkModeToolStripMenuItem.Checked)
    End Sub

    ''' <summary>
    ''' Whichever listed item is clicked, all nine settings are rewritten together from their items'
    ''' current Checked states.
    ''' </summary>
    Private Sub OptionsItems_Click(sender As Object, e As EventArgs) Handles UpdateOnStartupToolStripMenuItem.Click, ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Click, ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Click, AutomaticallRemoveDuplicatesToolStripMenuItem.Click, AutomaticallyResizeColumnsToolStripMenuItem.Click, AutomaticallyUpdateMusicTrackerToolStripMenuItem.Click, LaunchOnStartupToolStripMenuItem.Click, RenameTheMainWindowToolStripMenuItem.Click, DarkModeToolStripMenuItem.Click
        'Store the checked state of the Options items, which Main_Load shows again
        My.Settings.updateonstartup = UpdateOnStartupToolStripMenuItem.Checked
        My.Settings.reloadhistory = ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Checked
        My.Settings.notifendupdate = ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Checked
        My.Settings.removeduplicates = AutomaticallRemoveDuplicatesToolStripMenuItem.Checked
        My.Settings.resizecolumns = AutomaticallyResizeColumnsToolStripMenuItem.Checked
        My.Settings.autoupdate = AutomaticallyUpdateMusicTrackerToolStripMenuItem.Checked
        ' Stored under launchdebug, which updatertimer reads at startup to show the processes
        ' form.
        My.Settings.launchdebug = LaunchOnStartupToolStripMenuItem.Checked
        My.Settings.renamewindow = RenameTheMainWindowToolStripMenuItem.Checked
        My.Settings.darkmode = DarkModeToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Both branches set the same controls, so switching back fully reverses the theme. The dark
    ''' branch uses RGB 25,25,25 as the background and white icon variants for the four transport
    ''' buttons. Controls not named here keep their colours.
    ''' </summary>
    Private Sub darkmode(activate As Boolean)
        If activate Then
            Dim clr As Color = Color.FromArgb(25, 25, 25)
            Me.BackColor = clr
            TrackBar1.BackColor = clr
            TrackBar2.BackColor = clr
            Me.Button1.Image = My.Resources.play_white
            Me.Button2.Image = My.Resources.pause_white
            Me.Button5.Image = My.Resources.previous_white
            Me.Button4.Image = My.Resources.next_white
            ListView1.BackColor = clr
            ListView1.ForeColor = Color.White
            Me.Label1.ForeColor = Color.White
            Me.Label2.ForeColor = Color.White
            Me.Label4.ForeColor = Color.White
            Me.Label3.ForeColor = Color.White
            ToolStrip1.ForeColor = Color.White
            ToolStrip1.BackColor = clr
        Else
            Me.BackColor = Color.White
            TrackBar1.BackColor = Color.White
            TrackBar2.BackColor = Color.White
            Me.Button1.Image = My.Resources.play
            Me.Button2.Image = My.Resources.pause
            Me.Button5.Image = My.Resources.previous
            Me.Button4.Image = My.Resources._next
            ListView1.BackColor = Color.White
            ListView1.ForeColor = Color.Black
            Me.Label1.ForeColor = Color.Black
            Me.Label2.ForeColor = Color.Black
            Me.Label4.ForeColor = Color.Black
            Me.Label3.ForeColor = Color.Black
            ToolStrip1.ForeColor = Color.Black
            ToolStrip1.BackColor = Color.White
        End If
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only disposed when disposing is True, and the Finally makes sure the
            ' base Dispose runs even if that call throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
