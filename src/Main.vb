<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes this private to Main; as an Integer it holds 0 until assigned.
    ''' </summary>
    Dim playingfileindex As Integer
    ''' <summary>
    ''' Never created here, so it stays Nothing until code assigns a StringCollection; reading it
    ''' before that throws NullReferenceException.
    ''' </summary>
    Public paths As Specialized.StringCollection


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, a handler that has a Handles clause attaches when the field is assigned and
    ''' detaches from any object it replaces.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents StatusOfTheCacheFolderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    ''' <summary>
    ''' This Windows Forms Timer raises Tick on the UI thread only while Enabled, so its handlers
    ''' may touch controls directly.
    ''' </summary>
    Friend WithEvents ledindicator As Timer
    Friend WithEvents ToolStripSplitButton2 As ToolStripSplitButton
    Friend WithEvents Label4 As Label
    Friend WithEvents ReplayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutomaticallyUpdateMusicTrackerToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Tick handlers here also run on the UI thread, so long work inside them stalls the whole
    ''' form.
    ''' </summary>
    Friend WithEvents updatertimer As Timer
    Friend WithEvents RedownloadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WhyNotDownloadVideosAlsoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MarkAllNotCachedTracksAsRefusedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents QuitConfirmationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SmartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlwaysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents CacheAllDownloadLimitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TheSameAsPlayerModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefindedByTheMaximumYoutubedlInstancesAllowedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents ReloadUnusedHistoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DarkModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusofsongToolStripMenuItem As ToolStripMenuItem
End Class
