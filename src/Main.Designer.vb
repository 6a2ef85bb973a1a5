Partial Class Main
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("New Tracks", System.Windows.Forms.HorizontalAlignment.Left)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.saveas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PlaceholderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.OpenOnBrowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CacheAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbortAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReloadUnusedHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheNameOfTheVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheURLOfTheVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheCachedFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhenPlayANewFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectItToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayTheNameInANotificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoForWindow10UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameTheMainWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateOnStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageSavedPathsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.DarkModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlayNextTrackLengthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticallyResizeColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CachingAndDownloadBitrateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CacheAllDownloadLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheSameAsPlayerModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitConfirmationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugConsoleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaunchOnStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateYoutubedlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusOfTheCacheFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.iconeclic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusofsongToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.NextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayPauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ledindicator = New System.Windows.Forms.Timer(Me.components)
        Me.updatertimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.saveas.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.iconeclic.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator3, Me.ToolStripSplitButton2, Me.ToolStripSeparator4, Me.ToolStripSplitButton1, Me.ToolStripLabel2, Me.ToolStripProgressBar1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripButton2.Text = "Tracking List"
        Me.ToolStripButton2.ToolTipText = "Edit the list of Channels to track"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton1.Text = "Update"
        Me.ToolStripButton1.ToolTipText = "Clear the list, then update it with new songs"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DropDown = Me.saveas
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripSplitButton2.Text = "Save"
        Me.ToolStripSplitButton2.ToolTipText = "Save the track on your computer"
        '
        'saveas
        '
        Me.saveas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlaceholderToolStripMenuItem})
        Me.saveas.Name = "saveas"
        Me.saveas.Size = New System.Drawing.Size(105, 26)
        '
        'PlaceholderToolStripMenuItem
        '
        Me.PlaceholderToolStripMenuItem.Name = "PlaceholderToolStripMenuItem"
        Me.PlaceholderToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.PlaceholderToolStripMenuItem.Text = "aaaaa"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.DropDown = Me.saveas
        Me.SaveAsToolStripMenuItem.Image = CType(resources.GetObject("SaveAsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenOnBrowerToolStripMenuItem, Me.ToolStripSeparator5, Me.CacheAllToolStripMenuItem, Me.AbortAllToolStripMenuItem, Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem, Me.ReloadUnusedHistoryToolStripMenuItem, Me.HistoryToolStripMenuItem, Me.SortByToolStripMenuItem, Me.ToolStripSeparator12, Me.CopyToolStripMenuItem, Me.RedownloadToolStripMenuItem, Me.WhenPlayANewFileToolStripMenuItem1, Me.ToolStripSeparator13, Me.OptionsToolStripMenuItem, Me.ToolStripSeparator6, Me.FilterToolStripMenuItem, Me.ToolStripTextBox1, Me.ToolStripSeparator7, Me.DebugConsoleToolStripMenuItem, Me.ToolStripSeparator8, Me.UpdateYoutubedlToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.HelpToolStripMenuItem, Me.StatusOfTheCacheFolderToolStripMenuItem, Me.ToolStripSeparator11, Me.WhyNotDownloadVideosAlsoToolStripMenuItem, Me.AboutToolStripMenuItem, Me.WebsiteToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton1.Text = "More"
        '
        'OpenOnBrowerToolStripMenuItem
        '
        Me.OpenOnBrowerToolStripMenuItem.Image = CType(resources.GetObject("OpenOnBrowerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenOnBrowerToolStripMenuItem.Name = "OpenOnBrowerToolStripMenuItem"
        Me.OpenOnBrowerToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.OpenOnBrowerToolStripMenuItem.Text = "Open On Brower"
        Me.OpenOnBrowerToolStripMenuItem.ToolTipText = "Open the selected item in your Internet Browser"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(277, 6)
        '
        'CacheAllToolStripMenuItem
        '
        Me.CacheAllToolStripMenuItem.CheckOnClick = True
        Me.CacheAllToolStripMenuItem.Image = CType(resources.GetObject("CacheAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CacheAllToolStripMenuItem.Name = "CacheAllToolStripMenuItem"
        Me.CacheAllToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CacheAllToolStripMenuItem.Text = "Cache All"
        Me.CacheAllToolStripMenuItem.ToolTipText = "Cache All tracks on your computer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The number of tracks that are" &
    " cached at the same time can be definded in Options > Cache All amount limit. "
        '
        'AbortAllToolStripMenuItem
        '
        Me.AbortAllToolStripMenuItem.Image = CType(resources.GetObject("AbortAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AbortAllToolStripMenuItem.Name = "AbortAllToolStripMenuItem"
        Me.AbortAllToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AbortAllToolStripMenuItem.Text = "Abort All"
        Me.AbortAllToolStripMenuItem.ToolTipText = "Abort all currently executed tasks"
        '
        'MarkAllNotCachedTracksAsRefusedToolStripMenuItem
        '
        Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem.Name = "MarkAllNotCachedTracksAsRefusedToolStripMenuItem"
        Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem.Text = "Mark all not cached tracks as refused"
        Me.MarkAllNotCachedTracksAsRefusedToolStripMenuItem.ToolTipText = "MusicTracker will not ask you anymore if you want to listen theses tracks next t" &
    "ime you update it"
        '
        'ReloadUnusedHistoryToolStripMenuItem
        '
        Me.ReloadUnusedHistoryToolStripMenuItem.Name = "ReloadUnusedHistoryToolStripMenuItem"
        Me.ReloadUnusedHistoryToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ReloadUnusedHistoryToolStripMenuItem.Text = "Reload Unused History"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.Image = CType(resources.GetObject("HistoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.HistoryToolStripMenuItem.Text = "History"
        Me.HistoryToolStripMenuItem.ToolTipText = "Open the History of MusicTracker, displaying all songs already detected by the s" &
    "oftware"
        '
        'SortByToolStripMenuItem
        '
        Me.SortByToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelNameToolStripMenuItem, Me.IndexToolStripMenuItem})
        Me.SortByToolStripMenuItem.Image = CType(resources.GetObject("SortByToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SortByToolStripMenuItem.Name = "SortByToolStripMenuItem"
        Me.SortByToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SortByToolStripMenuItem.Text = "Sort the List by..."
        Me.SortByToolStripMenuItem.ToolTipText = "Sort the list by Channel Name (default) or by index"
        '
        'ChannelNameToolStripMenuItem
        '
        Me.ChannelNameToolStripMenuItem.Checked = True
        Me.ChannelNameToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChannelNameToolStripMenuItem.Name = "ChannelNameToolStripMenuItem"
        Me.ChannelNameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ChannelNameToolStripMenuItem.Text = "Channel Name"
        Me.ChannelNameToolStripMenuItem.ToolTipText = "All Tracks are grouped by Publishers"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.IndexToolStripMenuItem.Text = "Index"
        Me.IndexToolStripMenuItem.ToolTipText = "Tracks are showed in the same order than discovered. It's useful for the Player M" &
    "ode."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(277, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TheNameOfTheVideoToolStripMenuItem, Me.TheURLOfTheVideoToolStripMenuItem, Me.TheCachedFileToolStripMenuItem})
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.CopyToolStripMenuItem.ToolTipText = "Copy something on your clipboard from the selected track"
        '
        'TheNameOfTheVideoToolStripMenuItem
        '
        Me.TheNameOfTheVideoToolStripMenuItem.Name = "TheNameOfTheVideoToolStripMenuItem"
        Me.TheNameOfTheVideoToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.TheNameOfTheVideoToolStripMenuItem.Text = "The Name of the Video"
        '
        'TheURLOfTheVideoToolStripMenuItem
        '
        Me.TheURLOfTheVideoToolStripMenuItem.Name = "TheURLOfTheVideoToolStripMenuItem"
        Me.TheURLOfTheVideoToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.TheURLOfTheVideoToolStripMenuItem.Text = "The URL of the Video"
        '
        'TheCachedFileToolStripMenuItem
        '
        Me.TheCachedFileToolStripMenuItem.Enabled = False
        Me.TheCachedFileToolStripMenuItem.Name = "TheCachedFileToolStripMenuItem"
        Me.TheCachedFileToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.TheCachedFileToolStripMenuItem.Text = "The Cached File"
        '
        'RedownloadToolStripMenuItem
        '
        Me.RedownloadToolStripMenuItem.Image = CType(resources.GetObject("RedownloadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedownloadToolStripMenuItem.Name = "RedownloadToolStripMenuItem"
        Me.RedownloadToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.RedownloadToolStripMenuItem.Text = "Redownload"
        Me.RedownloadToolStripMenuItem.ToolTipText = "If the file is bad downloaded (missing a part of the track for example), click her" &
    "e to download it again."
        '
        'WhenPlayANewFileToolStripMenuItem1
        '
        Me.WhenPlayANewFileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectItToolStripMenuItem, Me.EnsureItIsVisibleOnTheListToolStripMenuItem, Me.DisplayTheNameInANotificationToolStripMenuItem, Me.RenameTheMainWindowToolStripMenuItem, Me.ToolStripSeparator9, Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem})
        Me.WhenPlayANewFileToolStripMenuItem1.Image = CType(resources.GetObject("WhenPlayANewFileToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.WhenPlayANewFileToolStripMenuItem1.Name = "WhenPlayANewFileToolStripMenuItem1"
        Me.WhenPlayANewFileToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.WhenPlayANewFileToolStripMenuItem1.Text = "When a new file is played"
        Me.WhenPlayANewFileToolStripMenuItem1.ToolTipText = "Enable or disable different options when a new song starts"
        '
        'SelectItToolStripMenuItem
        '
        Me.SelectItToolStripMenuItem.Checked = True
        Me.SelectItToolStripMenuItem.CheckOnClick = True
        Me.SelectItToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SelectItToolStripMenuItem.Name = "SelectItToolStripMenuItem"
        Me.SelectItToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelectItToolStripMenuItem.Text = "Select It"
        Me.SelectItToolStripMenuItem.ToolTipText = "Select the file in the list when it is played"
        '
        'EnsureItIsVisibleOnTheListToolStripMenuItem
        '
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.Checked = True
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.CheckOnClick = True
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.Name = "EnsureItIsVisibleOnTheListToolStripMenuItem"
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.Text = "Ensure it is visible on the List"
        Me.EnsureItIsVisibleOnTheListToolStripMenuItem.ToolTipText = "Scroll in the List to show the line of the played file"
        '
        'DisplayTheNameInANotificationToolStripMenuItem
        '
        Me.DisplayTheNameInANotificationToolStripMenuItem.Checked = True
        Me.DisplayTheNameInANotificationToolStripMenuItem.CheckOnClick = True
        Me.DisplayTheNameInANotificationToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayTheNameInANotificationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoForWindow10UsersToolStripMenuItem})
        Me.DisplayTheNameInANotificationToolStripMenuItem.Name = "DisplayTheNameInANotificationToolStripMenuItem"
        Me.DisplayTheNameInANotificationToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.DisplayTheNameInANotificationToolStripMenuItem.Text = "Display the name in a notification"
        Me.DisplayTheNameInANotificationToolStripMenuItem.ToolTipText = "Show a small notification in the bottom right corner of the screen displaying the" &
    " name of the track"
        '
        'InfoForWindow10UsersToolStripMenuItem
        '
        Me.InfoForWindow10UsersToolStripMenuItem.Name = "InfoForWindow10UsersToolStripMenuItem"
        Me.InfoForWindow10UsersToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.InfoForWindow10UsersToolStripMenuItem.Text = "Info for Windows 10 Users"
        '
        'RenameTheMainWindowToolStripMenuItem
        '
        Me.RenameTheMainWindowToolStripMenuItem.Checked = True
        Me.RenameTheMainWindowToolStripMenuItem.CheckOnClick = True
        Me.RenameTheMainWindowToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RenameTheMainWindowToolStripMenuItem.Name = "RenameTheMainWindowToolStripMenuItem"
        Me.RenameTheMainWindowToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.RenameTheMainWindowToolStripMenuItem.Text = "Rename the Main Window"
        Me.RenameTheMainWindowToolStripMenuItem.ToolTipText = "Use the name of the track as the name of the window, so you can see it in your tas" &
    "kbar"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(297, 6)
        '
        'MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem
        '
        Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Name = "MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem"
        Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.Text = "Mark it as played in your YouTube Account"
        Me.MarkItAsPlayedInYourYouTubeAccountToolStripMenuItem.ToolTipText = "Fill your GMail Address and password, and we'll automatically mark the video as w" &
    "atched when you play the track in MusicTracker"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(277, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateOnStartupToolStripMenuItem, Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem, Me.ManageSavedPathsToolStripMenuItem, Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem, Me.AutomaticallRemoveDuplicatesToolStripMenuItem, Me.ToolStripSeparator14, Me.DarkModeToolStripMenuItem, Me.AutoPlayNextTrackLengthToolStripMenuItem, Me.AutomaticallyResizeColumnsToolStripMenuItem, Me.CachingAndDownloadBitrateToolStripMenuItem, Me.CacheAllDownloadLimitToolStripMenuItem, Me.QuitConfirmationToolStripMenuItem, Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Image = CType(resources.GetObject("OptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        Me.OptionsToolStripMenuItem.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.OptionsToolStripMenuItem.ToolTipText = "Set different options of MusicTracker"
        '
        'UpdateOnStartupToolStripMenuItem
        '
        Me.UpdateOnStartupToolStripMenuItem.CheckOnClick = True
        Me.UpdateOnStartupToolStripMenuItem.Name = "UpdateOnStartupToolStripMenuItem"
        Me.UpdateOnStartupToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.UpdateOnStartupToolStripMenuItem.Text = "Update the List on startup"
        Me.UpdateOnStartupToolStripMenuItem.ToolTipText = "Automatically click on the Update button when starting"
        '
        'ReloadUnusedHistoryWhenUpdatingToolStripMenuItem
        '
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Checked = True
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.CheckOnClick = True
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Name = "ReloadUnusedHistoryWhenUpdatingToolStripMenuItem"
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.Text = "Reload Unused History when updating the List"
        Me.ReloadUnusedHistoryWhenUpdatingToolStripMenuItem.ToolTipText = "Check this if you want MusicTracker to reload automatically all tracks you did'nt" &
    " cached last time you updated it"
        '
        'ManageSavedPathsToolStripMenuItem
        '
        Me.ManageSavedPathsToolStripMenuItem.Name = "ManageSavedPathsToolStripMenuItem"
        Me.ManageSavedPathsToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ManageSavedPathsToolStripMenuItem.Text = "Manage Saved Paths"
        Me.ManageSavedPathsToolStripMenuItem.ToolTipText = "Remove Saving Paths you don't want to see anymore in the Save Menu"
        '
        'ShowANotificationWhenUpdateIsCompletedToolStripMenuItem
        '
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Checked = True
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.CheckOnClick = True
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Name = "ShowANotificationWhenUpdateIsCompletedToolStripMenuItem"
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.Text = "Show a notification when update is completed"
        Me.ShowANotificationWhenUpdateIsCompletedToolStripMenuItem.ToolTipText = "When all is finished, the software will inform you using a Windows notification"
        '
        'AutomaticallRemoveDuplicatesToolStripMenuItem
        '
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem.CheckOnClick = True
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem.Name = "AutomaticallRemoveDuplicatesToolStripMenuItem"
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem.Text = "Automatically Remove Duplicates"
        Me.AutomaticallRemoveDuplicatesToolStripMenuItem.ToolTipText = "When update is finished, remove all duplicates (if 2 or more tracks have the same" &
    " name)"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(316, 6)
        '
        'DarkModeToolStripMenuItem
        '
        Me.DarkModeToolStripMenuItem.CheckOnClick = True
        Me.DarkModeToolStripMenuItem.Name = "DarkModeToolStripMenuItem"
        Me.DarkModeToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.DarkModeToolStripMenuItem.Text = "Dark Mode"
        Me.DarkModeToolStripMenuItem.ToolTipText = "Activate the Dark Mode of MusicTracker."
        '
        'AutoPlayNextTrackLengthToolStripMenuItem
        '
        Me.AutoPlayNextTrackLengthToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.AutoPlayNextTrackLengthToolStripMenuItem.Name = "AutoPlayNextTrackLengthToolStripMenuItem"
        Me.AutoPlayNextTrackLengthToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.AutoPlayNextTrackLengthToolStripMenuItem.Text = "Player Mode Length"
        Me.AutoPlayNextTrackLengthToolStripMenuItem.ToolTipText = "Choose the number of track to cache in advance by the Player Mode." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you ex" &
    "periment gaps between tracks while using this functionnality, try to increase thi" &
    "s value" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem2.Text = "1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem3.Text = "2"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem4.Text = "3"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem5.Text = "4"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem6.Text = "5"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem7.Text = "6"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem8.Text = "7"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem9.Text = "8"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem10.Text = "9"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripMenuItem11.Text = "10"
        '
        'AutomaticallyResizeColumnsToolStripMenuItem
        '
        Me.AutomaticallyResizeColumnsToolStripMenuItem.Checked = True
        Me.AutomaticallyResizeColumnsToolStripMenuItem.CheckOnClick = True
        Me.AutomaticallyResizeColumnsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutomaticallyResizeColumnsToolStripMenuItem.Name = "AutomaticallyResizeColumnsToolStripMenuItem"
        Me.AutomaticallyResizeColumnsToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.AutomaticallyResizeColumnsToolStripMenuItem.Text = "Automatically resize columns"
        Me.AutomaticallyResizeColumnsToolStripMenuItem.ToolTipText = "The columns of the List will be resized when the size of the window is changed"
        '
        'CachingAndDownloadBitrateToolStripMenuItem
        '
        Me.CachingAndDownloadBitrateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17})
        Me.CachingAndDownloadBitrateToolStripMenuItem.Name = "CachingAndDownloadBitrateToolStripMenuItem"
        Me.CachingAndDownloadBitrateToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.CachingAndDownloadBitrateToolStripMenuItem.Text = "Caching and Download Bitrate (kbps)"
        Me.CachingAndDownloadBitrateToolStripMenuItem.ToolTipText = "We highly recommend 320 kbps."
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem13.Text = "96"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem14.Text = "128"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem15.Text = "192"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem16.Text = "256"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem17.Text = "320"
        '
        'CacheAllDownloadLimitToolStripMenuItem
        '
        Me.CacheAllDownloadLimitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TheSameAsPlayerModeToolStripMenuItem, Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem})
        Me.CacheAllDownloadLimitToolStripMenuItem.Name = "CacheAllDownloadLimitToolStripMenuItem"
        Me.CacheAllDownloadLimitToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.CacheAllDownloadLimitToolStripMenuItem.Text = "Cache All Download Limit"
        Me.CacheAllDownloadLimitToolStripMenuItem.ToolTipText = resources.GetString("CacheAllDownloadLimitToolStripMenuItem.ToolTipText")
        '
        'TheSameAsPlayerModeToolStripMenuItem
        '
        Me.TheSameAsPlayerModeToolStripMenuItem.Name = "TheSameAsPlayerModeToolStripMenuItem"
        Me.TheSameAsPlayerModeToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.TheSameAsPlayerModeToolStripMenuItem.Text = "The same as Player Mode"
        '
        'DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem
        '
        Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Name = "DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem"
        Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
        Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.Text = "Definded by the maximum youtube-dl instances allowed"
        Me.DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem.ToolTipText = "Open the Debug Console to set this parameter"
        '
        'QuitConfirmationToolStripMenuItem
        '
        Me.QuitConfirmationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoToolStripMenuItem, Me.SmartToolStripMenuItem, Me.AlwaysToolStripMenuItem})
        Me.QuitConfirmationToolStripMenuItem.Name = "QuitConfirmationToolStripMenuItem"
        Me.QuitConfirmationToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.QuitConfirmationToolStripMenuItem.Text = "Quit Confirmation"
        Me.QuitConfirmationToolStripMenuItem.ToolTipText = "Defines if the software asks you if you're sure you want to quit before exiting."
        '
        'NoToolStripMenuItem
        '
        Me.NoToolStripMenuItem.Name = "NoToolStripMenuItem"
        Me.NoToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.NoToolStripMenuItem.Text = "No"
        '
        'SmartToolStripMenuItem
        '
        Me.SmartToolStripMenuItem.Name = "SmartToolStripMenuItem"
        Me.SmartToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.SmartToolStripMenuItem.Text = "Smart"
        '
        'AlwaysToolStripMenuItem
        '
        Me.AlwaysToolStripMenuItem.Name = "AlwaysToolStripMenuItem"
        Me.AlwaysToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.AlwaysToolStripMenuItem.Text = "Always"
        '
        'AutomaticallyUpdateMusicTrackerToolStripMenuItem
        '
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.Checked = True
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.CheckOnClick = True
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.Name = "AutomaticallyUpdateMusicTrackerToolStripMenuItem"
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.Text = "Automatically Update MusicTracker"
        Me.AutomaticallyUpdateMusicTrackerToolStripMenuItem.ToolTipText = "Automatically check for new updates when the software starts and, if so, prompt f" &
    "or download"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(277, 6)
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.Enabled = False
        Me.FilterToolStripMenuItem.Image = CType(resources.GetObject("FilterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.FilterToolStripMenuItem.Text = "Filter : "
        Me.FilterToolStripMenuItem.ToolTipText = "Type something to see concerned tracks"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(220, 23)
        Me.ToolStripTextBox1.ToolTipText = "Type something to see concerned tracks"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(277, 6)
        '
        'DebugConsoleToolStripMenuItem
        '
        Me.DebugConsoleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.LaunchOnStartupToolStripMenuItem})
        Me.DebugConsoleToolStripMenuItem.Image = CType(resources.GetObject("DebugConsoleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DebugConsoleToolStripMenuItem.Name = "DebugConsoleToolStripMenuItem"
        Me.DebugConsoleToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.DebugConsoleToolStripMenuItem.Text = "Debug Console"
        Me.DebugConsoleToolStripMenuItem.ToolTipText = "Activate the Debug Console to see all youtube-dl instances launched"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'LaunchOnStartupToolStripMenuItem
        '
        Me.LaunchOnStartupToolStripMenuItem.CheckOnClick = True
        Me.LaunchOnStartupToolStripMenuItem.Name = "LaunchOnStartupToolStripMenuItem"
        Me.LaunchOnStartupToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LaunchOnStartupToolStripMenuItem.Text = "Launch on startup"
        Me.LaunchOnStartupToolStripMenuItem.ToolTipText = "Check this if you want the Debug Console to be automatically opened when MusicTra" &
    "cker starts"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(277, 6)
        '
        'UpdateYoutubedlToolStripMenuItem
        '
        Me.UpdateYoutubedlToolStripMenuItem.Image = CType(resources.GetObject("UpdateYoutubedlToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateYoutubedlToolStripMenuItem.Name = "UpdateYoutubedlToolStripMenuItem"
        Me.UpdateYoutubedlToolStripMenuItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdateYoutubedlToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.UpdateYoutubedlToolStripMenuItem.Text = "Update youtube-dl"
        Me.UpdateYoutubedlToolStripMenuItem.ToolTipText = "Update the youtube-dl project" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If MusicTracker fails to load info fr" &
    "om servers or to download tracks, try this"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Image = CType(resources.GetObject("CheckForUpdatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        Me.CheckForUpdatesToolStripMenuItem.ToolTipText = "Update MusicTracker"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.ToolTipText = "Display some help"
        '
        'StatusOfTheCacheFolderToolStripMenuItem
        '
        Me.StatusOfTheCacheFolderToolStripMenuItem.Image = CType(resources.GetObject("StatusOfTheCacheFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StatusOfTheCacheFolderToolStripMenuItem.Name = "StatusOfTheCacheFolderToolStripMenuItem"
        Me.StatusOfTheCacheFolderToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.StatusOfTheCacheFolderToolStripMenuItem.Text = "Status of the Cache Folder"
        Me.StatusOfTheCacheFolderToolStripMenuItem.ToolTipText = "Display the location and size of the folder where all tracks are cached."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(277, 6)
        '
        'WhyNotDownloadVideosAlsoToolStripMenuItem
        '
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem.Image = CType(resources.GetObject("WhyNotDownloadVideosAlsoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem.Name = "WhyNotDownloadVideosAlsoToolStripMenuItem"
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem.Text = "Why not download videos also ?"
        Me.WhyNotDownloadVideosAlsoToolStripMenuItem.ToolTipText = "Try another of our softwares :)"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AboutToolStripMenuItem.Text = "About Dalmeza MusicTracker"
        '
        'WebsiteToolStripMenuItem
        '
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        Me.WebsiteToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.WebsiteToolStripMenuItem.Text = "Dalmeza Website"
        Me.WebsiteToolStripMenuItem.ToolTipText = "Visit our website, and try our softwares. We have the world's fastest YouTube Dow" &
    "nloader you ever seen, and a few useful tools ! ;)"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Image = My.Resources.Resources._00
        Me.ToolStripLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(5, 25)
        Me.ToolStripLabel2.ToolTipText = "The upper LED indicates if this computer is connected to the Internet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The bottom LED indicates if the p" &
    "ing to YouTube and SoundCloud Servers is successful."
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripProgressBar1.ToolTipText = "Global progression of all operations. Open the Debug Console for more details"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel1.Text = "Ready"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ListView1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 456)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        ListViewGroup1.Header = "New Tracks"
        ListViewGroup1.Name = "newtracks"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1})
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 3)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(978, 376)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Channel"
        Me.ColumnHeader1.Width = 115
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "URL"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Title"
        Me.ColumnHeader3.Width = 370
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Status"
        Me.ColumnHeader4.Width = 170
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 382)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(984, 23)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label4, "Name of the Channel that shared this video")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(150, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(585, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label1, "Name of the Song" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click to find the file on the List")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Digital dream Fat", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(841, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "00:00 / 00:00"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "Position in the Song")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Digital dream Fat", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(741, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "Index of the currently played file in the list")
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 10
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button5, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button4, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.AxWindowsMediaPlayer1, 9, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button2, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TrackBar1, 7, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TrackBar2, 8, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 408)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(978, 45)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(133, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(59, 39)
        Me.Button5.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.Button5, "Previous Track" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Goes back to the beginning of the track. Double click " &
        "to play the previous track")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(198, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(59, 39)
        Me.Button4.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Button4, "Next Track" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This option is only allowed if the Player Mode is enab" &
        "led")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(871, 3)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(104, 39)
        Me.AxWindowsMediaPlayer1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.AxWindowsMediaPlayer1, "Very sympathic visualization provided by Windows Media Player")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 39)
        Me.Button1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Button1, "Play")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(68, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 39)
        Me.Button2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Button2, "Pause")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.Color.White
        Me.TrackBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(458, 3)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(357, 39)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 4
        Me.TrackBar1.TickFrequency = 5
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.TrackBar1, "Position in the Song")
        '
        'TrackBar2
        '
        Me.TrackBar2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBar2.Location = New System.Drawing.Point(821, 0)
        Me.TrackBar2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TrackBar2.Maximum = 100
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar2.Size = New System.Drawing.Size(44, 45)
        Me.TrackBar2.TabIndex = 5
        Me.TrackBar2.TickFrequency = 20
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.TrackBar2, "Volume")
        Me.TrackBar2.Value = 100
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "MP3 Files|*.mp3|All Files|*.*"
        Me.SaveFileDialog1.Title = "Save this file"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "Currently Playing :"
        Me.NotifyIcon1.ContextMenuStrip = Me.iconeclic
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Dalmeza MusicTracker"
        Me.NotifyIcon1.Visible = True
        '
        'iconeclic
        '
        Me.iconeclic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.TrackNameToolStripMenuItem, Me.StatusofsongToolStripMenuItem, Me.ToolStripMenuItem12, Me.ToolStripSeparator10, Me.SaveAsToolStripMenuItem, Me.NextToolStripMenuItem, Me.PlayPauseToolStripMenuItem, Me.ReplayToolStripMenuItem})
        Me.iconeclic.Name = "ContextMenuStrip1"
        Me.iconeclic.Size = New System.Drawing.Size(172, 186)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.Image = CType(resources.GetObject("StatusToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.StatusToolStripMenuItem.Text = "Status"
        Me.StatusToolStripMenuItem.ToolTipText = "Status of MusicTracker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click to show the Window"
        '
        'TrackNameToolStripMenuItem
        '
        Me.TrackNameToolStripMenuItem.Image = CType(resources.GetObject("TrackNameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrackNameToolStripMenuItem.Name = "TrackNameToolStripMenuItem"
        Me.TrackNameToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TrackNameToolStripMenuItem.Text = "TrackName"
        '
        'StatusofsongToolStripMenuItem
        '
        Me.StatusofsongToolStripMenuItem.Image = CType(resources.GetObject("StatusofsongToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StatusofsongToolStripMenuItem.Name = "StatusofsongToolStripMenuItem"
        Me.StatusofsongToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.StatusofsongToolStripMenuItem.Text = "Status of the Song"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem12.Text = "00:00 / 00:00"
        Me.ToolStripMenuItem12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMenuItem12.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(168, 6)
        '
        'NextToolStripMenuItem
        '
        Me.NextToolStripMenuItem.Image = CType(resources.GetObject("NextToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NextToolStripMenuItem.Name = "NextToolStripMenuItem"
        Me.NextToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NextToolStripMenuItem.Text = "Next"
        '
        'PlayPauseToolStripMenuItem
        '
        Me.PlayPauseToolStripMenuItem.Image = CType(resources.GetObject("PlayPauseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayPauseToolStripMenuItem.Name = "PlayPauseToolStripMenuItem"
        Me.PlayPauseToolStripMenuItem.ShortcutKeyDisplayString = "Click"
        Me.PlayPauseToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PlayPauseToolStripMenuItem.Text = "Play / Pause"
        '
        'ReplayToolStripMenuItem
        '
        Me.ReplayToolStripMenuItem.Image = CType(resources.GetObject("ReplayToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReplayToolStripMenuItem.Name = "ReplayToolStripMenuItem"
        Me.ReplayToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ReplayToolStripMenuItem.Text = "Previous / Replay"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'ledindicator
        '
        Me.ledindicator.Enabled = True
        Me.ledindicator.Interval = 10000
        '
        'updatertimer
        '
        Me.updatertimer.Enabled = True
        Me.updatertimer.Interval = 4000
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.CheckOnClick = True
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripButton5.Text = "AutoPlay"
        Me.ToolStripButton5.ToolTipText = resources.GetString("ToolStripButton5.ToolTipText")
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.CheckOnClick = True
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton6.Text = "Player Mode"
        Me.ToolStripButton6.ToolTipText = "Enables the Player mode of MusicTracker that automatically cache and play all tr" &
    "acks on the list"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 481)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(620, 250)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Dalmeza MusicTracker"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.saveas.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.iconeclic.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
