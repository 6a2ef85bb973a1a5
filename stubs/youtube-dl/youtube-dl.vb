' Stand-in for the youtube-dl command-line downloader, and for the YouTube and SoundCloud sites
' it reads. Channels, tracks and one account are served from a plain-text catalogue file named
' by the environment variable YTDL_CATALOGUE. Downloads are made locally with ffmpeg (a sine
' tone of the track's length); watched marks are appended to "<catalogue path>.watched".
'
' Catalogue format, one entry per line ('#' starts a comment line, blank lines are ignored):
'   account <id> <password>
'   channel <channel URL>
'   track <id-or-slug> <seconds> <title...>
' A track belongs to the channel line above it; list them newest first. A YouTube track's URL
' is http://www.youtube.com/watch?v=<id> (https accepted); a SoundCloud track's URL is
' https://soundcloud.com/<artist>/<slug>, <artist> being the channel URL's last part.
'
' Calls understood: -i --get-id -- <channel>, -i --dump-json -- <channel>,
' --get-title -- <track>, [-x --audio-format F --audio-quality NK] -o <template> [--exec <script>]
' <track>, -u <id> -p <password> --skip-download --mark-watched -- <track>, --update.

Module YoutubeDl

    Class Track
        Public Id As String
        Public Seconds As Integer
        Public Title As String
        Public Channel As Channel
        Public ReadOnly Property Url As String
            Get
                If Channel.IsSoundCloud Then Return "https://soundcloud.com/" & Channel.Artist & "/" & Id
                Return "http://www.youtube.com/watch?v=" & Id
            End Get
        End Property
    End Class

    Class Channel
        Public Url As String
        Public Tracks As New List(Of Track)
        Public ReadOnly Property IsSoundCloud As Boolean
            Get
                Return Url.ToLowerInvariant().Contains("soundcloud.com")
            End Get
        End Property
        Public ReadOnly Property Artist As String
            Get
                Dim parts() As String = Url.TrimEnd("/"c).Split("/"c)
                Return parts(parts.Length - 1)
            End Get
        End Property
    End Class

    ReadOnly ValueOptions() As String = {"--audio-format", "--audio-quality", "-o", "--exec", "-u", "-p"}
    ReadOnly FlagOptions() As String = {"-x", "-i", "--no-playlist", "--get-id", "--dump-json", "--get-title",
                                        "--skip-download", "--mark-watched", "--update"}

    Dim cataloguePath As String
    Dim accountId As String
    Dim accountPassword As String
    ReadOnly channels As New List(Of Channel)

    Class Failure
        Inherits Exception
        Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Function Main(args() As String) As Integer
        Try
            Return Run(args)
        Catch ex As Failure
            Console.Out.Flush()
            Console.Error.WriteLine("ERROR: " & ex.Message)
            Return 1
        Catch ex As Exception
            Console.Out.Flush()
            Console.Error.WriteLine("ERROR: " & ex.GetType().Name & ": " & ex.Message)
            Return 1
        End Try
    End Function

    Sub Say(line As String)
        Console.Out.WriteLine(line)
        Console.Out.Flush()
    End Sub

    Function Run(args() As String) As Integer
        Dim opts As New Dictionary(Of String, String)
        Dim flags As New HashSet(Of String)
        Dim positional As New List(Of String)
        Dim i As Integer = 0
        While i < args.Length
            Dim a As String = args(i)
            If a = "--" Then
                For j As Integer = i + 1 To args.Length - 1
                    positional.Add(args(j))
                Next
                Exit While
            ElseIf Array.IndexOf(ValueOptions, a) >= 0 Then
                If i + 1 >= args.Length Then Throw New Failure("option " & a & " requires an argument")
                opts(a) = args(i + 1)
                i += 1
            ElseIf Array.IndexOf(FlagOptions, a) >= 0 Then
                flags.Add(a)
            ElseIf a.StartsWith("-") AndAlso a.Length > 1 Then
                ' An unknown option ends with an ERROR: line and exit code 1 here; real youtube-dl
                ' prints a usage error and exits with 2.
                Throw New Failure("no such option: " & a)
            Else
                positional.Add(a)
            End If
            i += 1
        End While

        If flags.Contains("--update") Then
            ' --update only prints this line and returns 0; nothing is fetched or replaced, unlike
            ' real youtube-dl.
            Say("youtube-dl is up-to-date (stand-in)")
            Return 0
        End If
        If positional.Count = 0 Then Throw New Failure("You must provide at least one URL.")
        ' Real youtube-dl takes several URLs in one call; here a second URL is an error.
        If positional.Count > 1 Then Throw New Failure("only one URL is understood here, got " & positional.Count)
        Dim url As String = positional(0).Trim()
        LoadCatalogue()

        If flags.Contains("--get-id") OrElse flags.Contains("--dump-json") Then
            Dim ch As Channel = FindChannel(url)
            If ch Is Nothing Then Throw New Failure("Unsupported URL or unknown channel: " & url)
            For Each t As Track In ch.Tracks
                If flags.Contains("--get-id") Then Say(t.Id) Else Say(ToJson(t))
                ' Each entry of a channel takes a page of its own to read
                Threading.Thread.Sleep(300)
            Next
            Return 0
        End If

        Dim track As Track = FindTrack(url)
        If flags.Contains("--get-title") Then
            Say(track.Title)
            Return 0
        End If

        If opts.ContainsKey("-u") OrElse opts.ContainsKey("-p") Then
            If Not opts.ContainsKey("-u") OrElse Not opts.ContainsKey("-p") OrElse accountId Is Nothing OrElse
                    opts("-u") <> accountId OrElse opts("-p") <> accountPassword Then
                Say("WARNING: Unable to log in: Invalid username or password")
                Return 1
            End If
        End If
        If flags.Contains("--mark-watched") Then
            ' Unlike real youtube-dl, --mark-watched here needs -u, and it only appends a line to
            ' the .watched file beside the catalogue.
            If Not opts.ContainsKey("-u") Then Throw New Failure("--mark-watched needs -u and -p here")
            Say(Extractor(track) & " " & track.Id & ": Marking watched")
            File.AppendAllText(cataloguePath & ".watched", accountId & " " & track.Url & vbLf)
            Return 0
        End If
        If flags.Contains("--skip-download") Then Return 0

        Return Download(track, opts)
    End Function

    Function Extractor(t As Track) As String
        If t.Channel.IsSoundCloud Then Return "[soundcloud]"
        Return "[youtube]"
    End Function

    Sub LoadCatalogue()
        cataloguePath = Environment.GetEnvironmentVariable("YTDL_CATALOGUE")
        If String.IsNullOrEmpty(cataloguePath) Then Throw New Failure("YTDL_CATALOGUE is not set")
        If Not File.Exists(cataloguePath) Then Throw New Failure("catalogue not found: " & cataloguePath)
        Dim number As Integer = 0
        For Each raw As String In File.ReadAllLines(cataloguePath)
            number += 1
            Dim line As String = raw.Trim()
            If line = "" OrElse line.StartsWith("#") Then Continue For
            Dim parts() As String = line.Split(New Char() {" "c, ControlChars.Tab}, 4, StringSplitOptions.RemoveEmptyEntries)
            Dim bad As New Failure("catalogue line " & number & " not understood: " & line)
            Select Case parts(0)
                Case "account"
                    If parts.Length <> 3 Then Throw bad
                    accountId = parts(1)
                    accountPassword = parts(2)
                Case "channel"
                    If parts.Length <> 2 Then Throw bad
                    channels.Add(New Channel With {.Url = parts(1)})
                Case "track"
                    Dim seconds As Integer
                    If parts.Length <> 4 OrElse channels.Count = 0 OrElse
                            Not Integer.TryParse(parts(2), seconds) OrElse seconds < 1 Then Throw bad
                    Dim ch As Channel = channels(channels.Count - 1)
                    ch.Tracks.Add(New Track With {.Id = parts(1), .Seconds = seconds, .Title = parts(3).Trim(), .Channel = ch})
                Case Else
                    Throw bad
            End Select
        Next
    End Sub

    ' Compares URLs without scheme, "www." and trailing slash.
    Function Normal(url As String) As String
        Dim u As String = url.Trim()
        Dim k As Integer = u.IndexOf("://")
        If k >= 0 Then u = u.Substring(k + 3)
        If u.ToLowerInvariant().StartsWith("www.") Then u = u.Substring(4)
        Return u.TrimEnd("/"c)
    End Function

    Function FindChannel(url As String) As Channel
        For Each ch As Channel In channels
            If Normal(ch.Url) = Normal(url) Then Return ch
        Next
        Return Nothing
    End Function

    Function FindTrack(url As String) As Track
        For Each ch As Channel In channels
            For Each t As Track In ch.Tracks
                If Normal(t.Url) = Normal(url) Then Return t
            Next
        Next
        Throw New Failure("Unsupported URL or unknown track: " & url)
    End Function

    Function JsonText(s As String) As String
        Dim sb As New StringBuilder("""")
        For Each c As Char In s
            Select Case c
                Case """"c : sb.Append("\""")
                Case "\"c : sb.Append("\\")
                Case Else
                    If AscW(c) < 32 Then sb.Append("\u" & AscW(c).ToString("x4")) Else sb.Append(c)
            End Select
        Next
        Return sb.Append("""").ToString()
    End Function

    Function ToJson(t As Track) As String
        ' Only three fields are written, where real youtube-dl's --dump-json gives the full
        ' metadata of each entry.
        Return "{""title"": " & JsonText(t.Title) & ", ""webpage_url"": " & JsonText(t.Url) &
            ", ""webpage_url_basename"": " & JsonText(t.Id) & "}"
    End Function

    Function Download(t As Track, opts As Dictionary(Of String, String)) As Integer
        Dim format As String = If(opts.ContainsKey("--audio-format"), opts("--audio-format"), "mp3")
        Dim kbps As Integer = 128
        If opts.ContainsKey("--audio-quality") Then
            Dim q As String = opts("--audio-quality").TrimEnd("K"c, "k"c)
            ' Values below 8 are refused, so the real 0 to 9 VBR scale fails here: "5" parses as 5
            ' and throws, while "128K" becomes 128.
            If Not Integer.TryParse(q, kbps) OrElse kbps < 8 Then Throw New Failure("invalid audio quality: " & opts("--audio-quality"))
        End If
        ' Real youtube-dl falls back to a default output template; here -o is required, and
        ' %(ext)s is the only field filled in.
        If Not opts.ContainsKey("-o") Then Throw New Failure("this stand-in needs -o")
        Dim target As String = opts("-o").Replace("%(ext)s", format).Replace("\", "/")
        Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(target))
        If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)

        If Not t.Channel.IsSoundCloud Then Say("[youtube] " & t.Id & ": Downloading webpage")
        Say("[download] Destination: " & target)
        Dim mib As Double = t.Seconds * kbps * 1000.0 / 8 / 1048576
        For Each pct As Double In {0.0, 25.0, 50.0, 75.0, 100.0}
            Say("[download] " & pct.ToString("0.0", CultureInfo.InvariantCulture).PadLeft(5) & "% of " &
                mib.ToString("0.00", CultureInfo.InvariantCulture) & "MiB")
            If pct < 100 Then Threading.Thread.Sleep(150)
        Next
        Say("[ffmpeg] Destination: " & target)
        Dim ffmpeg As String = If(File.Exists("/usr/bin/ffmpeg"), "/usr/bin/ffmpeg", "ffmpeg")
        ' The file is a 440 Hz tone as long as the catalogue entry, not the track's audio.
        Dim err As String = RunTool(ffmpeg, "-nostdin -y -loglevel error -f lavfi -i sine=frequency=440:duration=" & t.Seconds &
                                    " -b:a " & kbps & "k " & Quote(target), Nothing)
        If err IsNot Nothing Then Throw New Failure("audio conversion failed: " & err)

        If opts.ContainsKey("--exec") Then
            Dim cmd As String = opts("--exec")
            Say("[exec] Executing command: " & cmd & " '" & target & "'")
            Dim script As String = cmd.Replace("\", "/")
            Dim code As Integer
            ' --exec here must name an existing script file, run by sh with the target as $1; real
            ' youtube-dl runs the given text itself as a shell command.
            If Not File.Exists(script) Then Throw New Failure("Command returned error code 127")
            ' The command is a script; its text is read without its byte order mark, which sh would
            ' take for a command
            err = RunTool("/bin/sh", "-c " & Quote(File.ReadAllText(script)) & " sh " & Quote(target), code)
            If err IsNot Nothing Then Throw New Failure("Command returned error code " & code)
        End If
        Return 0
    End Function

    Function Quote(s As String) As String
        Return """" & s.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    ' Runs a program and waits; returns Nothing on success, else its error output (or exit code).
    Function RunTool(program As String, arguments As String, ByRef exitCode As Integer) As String
        Dim info As New ProcessStartInfo(program, arguments) With {
            .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim outTask = p.StandardOutput.ReadToEndAsync()
            Dim errText As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            outTask.Wait()
            exitCode = p.ExitCode
            If exitCode = 0 Then Return Nothing
            Return If(errText.Trim() = "", "exit code " & exitCode, errText.Trim())
        End Using
    End Function

End Module
