' Stand-in for the Windows Forms WebBrowser, whose browser engine (a renderer) this machine
' lacks: under Mono, Navigate never completes. It is in the global namespace, so the program's
' "New WebBrowser" binds to it. Navigate loads the page in the background (http, https, file;
' the ordinary proxy settings apply), takes its <title> and raises DocumentCompleted on the
' thread that called Navigate. A page that can't be loaded raises nothing, like a page that
' never completes.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Threading

Public Class WebBrowser
    Inherits Component

    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

    Public Property Url As Uri
    Public Property DocumentTitle As String = ""

    Public Sub Navigate(urlString As String)
        Dim target As New Uri(urlString)
        Dim context As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)
        Dim loader As New Thread(
            Sub()
                Dim title As String
                Try
                    Using client As New Net.WebClient
                        Dim page As String = client.DownloadString(target)
                        Dim found As Match = Regex.Match(page, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                        title = Net.WebUtility.HtmlDecode(found.Groups(1).Value).Trim()
                    End Using
                Catch
                    Exit Sub
                End Try
                context.Post(
                    Sub(state)
                        Url = target
                        DocumentTitle = title
                        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(target))
                    End Sub, Nothing)
            End Sub)
        loader.IsBackground = True
        loader.Start()
    End Sub
End Class
