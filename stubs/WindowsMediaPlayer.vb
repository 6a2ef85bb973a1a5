' Stand-in for Windows Media Player's ActiveX control (AxWMPLib.AxWindowsMediaPlayer and the
' WMPLib types it hands out), which needs COM and a Windows media device that this machine
' lacks. It plays no sound: it loads a file when URL is set, reads its real length with
' Debian's ffprobe, starts playing at once and keeps a position that runs in real time while
' playing, holds while paused, seeks when set and stops at the end. Only the members that the
' program calls are here.
Imports System.Globalization

Namespace WMPLib
    ''' <summary>
    ''' Only four states exist here; the real WMPPlayState also has values such as wmppsMediaEnded
    ''' and wmppsTransitioning.
    ''' </summary>
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class WMPSettings
        Public Property volume As Integer = 50
    End Class

    Public Class WMPMedia
        Public Property duration As Double

        Public ReadOnly Property durationString As String
            Get
                Return WMPControls.ToClock(duration)
            End Get
        End Property
    End Class

    Public Class WMPControls
        Private ReadOnly clock As New Stopwatch
        Private startposition As Double
        Friend media As New WMPMedia
        Friend loaded As Boolean
        Friend state As WMPPlayState = WMPPlayState.wmppsUndefined

        ' Brings the state up to date: a track that played past its end has stopped.
        Friend Sub Advance()
            If state = WMPPlayState.wmppsPlaying AndAlso startposition + clock.Elapsed.TotalSeconds >= media.duration Then
                ' A track that reaches its end goes straight to wmppsStopped with position 0 here;
                ' the real player reports wmppsMediaEnded first.
                [stop]()
            End If
        End Sub

        Friend Sub Load(duration As Double)
            media = New WMPMedia With {.duration = duration}
            loaded = True
            [stop]()
            play()
        End Sub

        Friend Sub Unload()
            [stop]()
            loaded = False
            media = New WMPMedia
            state = WMPPlayState.wmppsUndefined
        End Sub

        Public Sub play()
            If Not loaded Then Exit Sub
            Advance()
            If state <> WMPPlayState.wmppsPlaying Then
                state = WMPPlayState.wmppsPlaying
                clock.Start()
            End If
            Advance()
        End Sub

        Public Sub pause()
            Advance()
            If state = WMPPlayState.wmppsPlaying Then
                startposition += clock.Elapsed.TotalSeconds
                clock.Reset()
                state = WMPPlayState.wmppsPaused
            End If
        End Sub

        Public Sub [stop]()
            clock.Reset()
            startposition = 0
            If loaded Then state = WMPPlayState.wmppsStopped
        End Sub

        Public Property currentPosition As Double
            Get
                Advance()
                Return startposition + clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                If Not loaded Then Exit Property
                startposition = Math.Max(0, Math.Min(value, media.duration))
                If clock.IsRunning Then clock.Restart()
                Advance()
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                If Not loaded Then Return ""
                Return ToClock(currentPosition)
            End Get
        End Property

        Public Function isAvailable(name As String) As Boolean
            Advance()
            ' Only "Play" and "Pause" are recognised, and any other name, such as "Stop", gives
            ' False here, whereas the real control also answers for its other commands.
            Select Case name
                Case "Play"
                    Return loaded AndAlso state <> WMPPlayState.wmppsPlaying
                Case "Pause"
                    Return state = WMPPlayState.wmppsPlaying
            End Select
            Return False
        End Function

        Friend Shared Function ToClock(seconds As Double) As String
            Dim whole As Integer = CInt(Math.Floor(seconds))
            Return (whole \ 60).ToString("00") & ":" & (whole Mod 60).ToString("00")
        End Function
    End Class
End Namespace

Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly player As New WMPLib.WMPControls
        Private path As String = ""

        Public Property OcxState As AxHost.State
        Public Property uiMode As String = "full"
        Public Property enableContextMenu As Boolean = True
        Public ReadOnly Property settings As New WMPLib.WMPSettings

        Public ReadOnly Property Ctlcontrols As WMPLib.WMPControls
            Get
                Return player
            End Get
        End Property

        Public ReadOnly Property currentMedia As WMPLib.WMPMedia
            Get
                Return player.media
            End Get
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                player.Advance()
                Return player.state
            End Get
        End Property

        ' Setting a file loads it and starts playing it; "" unloads.
        Public Property URL As String
            Get
                Return path
            End Get
            Set(value As String)
                path = If(value, "")
                If path = "" Then
                    player.Unload()
                Else
                    player.Load(ProbeDuration(path.Replace("\", "/")))
                End If
            End Set
        End Property

        Private Shared Function ProbeDuration(file As String) As Double
            Try
                Using probe As Process = Process.Start(New ProcessStartInfo("ffprobe", "-v error -show_entries format=duration -of default=nw=1:nk=1 """ & file & """") With {
                        .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True})
                    Dim output As String = probe.StandardOutput.ReadToEnd()
                    probe.WaitForExit()
                    Return Double.Parse(output.Trim(), CultureInfo.InvariantCulture)
                End Using
            Catch
                Return 0
            End Try
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
