Imports System.Collections.Specialized
Imports MusicTracker

<Collection("ui")>
Public Class MainTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    Private Shared Function Channels(ParamArray entries() As String) As StringCollection
        Dim coll As New StringCollection
        coll.AddRange(entries)
        Return coll
    End Function

    <Fact>
    Public Sub StartRestoresTheStoredChannels()
        Settings.channels = Channels("https://www.youtube.com/channel/UCsample1/videos", "Sample One", "vidA1xxxx02")
        Dim main As Main = Ui.Start()
        Assert.Same(main, Ui.Forms.Main)
        Assert.Equal({"https://www.youtube.com/channel/UCsample1/videos", "Sample One", "vidA1xxxx02"}, main.channelslist)
        Assert.Equal(1, main.sawvideos.Count)
    End Sub
End Class
