''' <summary>
''' Each timer tick shows total CPU load, physical memory use, the size of Main.processlist against
''' the maxinstances limit, and three fractions from Main.values as progress bars with percent
''' labels. The same tick rebuilds ListView1 from Main.processlist, groups rows by the start of each
''' process's arguments, and reselects rows whose shown text was selected before the rebuild.
''' Pressing Delete kills the selected processes, disposes them and removes them from
''' Main.processlist. The trackbar stores the instance limit in My.Settings.maxinstances and is
''' clamped below by the channel count.
''' </summary>
Public Class processes
    Dim cpuCounter As PerformanceCounter = New PerformanceCounter()
    Dim list As List(Of Form)
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        cpuCounter.CategoryName = "Processor"
        cpuCounter.CounterName = "% Processor Time"
        cpuCounter.InstanceName = "_Total"
        ProgressBar1.Value = cpuCounter.NextValue()
        Label5.Text = ProgressBar1.Value & " %"
        ' Used memory as a whole percent: with 16 GB total and 4 GB available, 100 * 12 / 16 gives
        ' 75.
        ProgressBar2.Value = Convert.ToInt32(((100 * (My.Computer.Info.TotalPhysicalMemory - My.Computer.Info.AvailablePhysicalMemory)) / My.Computer.Info.TotalPhysicalMemory))
        Label6.Text = ProgressBar2.Value & " %"
        ' The maximum is raised first so that assigning the count as Value below never exceeds the
        ' range, which would throw.
        If ProgressBar3.Maximum < Main.processlist.Count Then
            ProgressBar3.Maximum = Main.processlist.Count
        End If

        ProgressBar3.Value = Main.processlist.Count
        Label7.Text = ProgressBar3.Value & " / " & ProgressBar3.Maximum
        ' Main.values entries are fractions scaled to percent; the label keeps two truncated
        ' decimals, so 0.12345 becomes 12.345, then 1234.5, floors to 1234 and shows 12.34 %.
        ProgressBar4.Value = Main.values(0) * 100
        Label9.Text = Math.Floor(((Main.values(0) * 100) * 100)) / 100 & " %"
        ProgressBar5.Value = Main.values(1) * 100
        Label10.Text = Math.Floor(((Main.values(1) * 100) * 100)) / 100 & " %"
        ProgressBar6.Value = Main.values(2) * 100
        Label11.Text = Math.Floor(((Main.values(2) * 100) * 100)) / 100 & " %"


        ' Clearing the list loses the selection, so the column-1 texts of the selected rows are
        ' saved here and matched after the rebuild.
        Dim selectedstuff As List(Of String) = New List(Of String)

        For Each item As ListViewItem In ListView1.SelectedItems
            selectedstuff.Add(item.SubItems(1).Text)
        Next
        ListView1.Items.Clear()
        For Each process As Process In Main.processlist
            Dim item As ListViewItem = New ListViewItem()
            ListView1.Items.Add(item)
            ' The item is added before Count is read, so the text is its 1-based row number.
            item.Text = ListView1.Items.Count
            item.SubItems.Add(process.StartInfo.Arguments)
            ' Arguments matching none of these prefixes leave the row ungrouped.
            If process.StartInfo.Arguments.StartsWith("-i --get-id") Or process.StartInfo.Arguments.StartsWith("-i --dump-json") Then
                item.Group = ListView1.Groups(1)
            ElseIf process.StartInfo.Arguments.StartsWith("--get-title") Then
                item.Group = ListView1.Groups(0)
            ElseIf process.StartInfo.Arguments.StartsWith("-x --audio-format") Then
                item.Group = ListView1.Groups(2)

            ElseIf process.StartInfo.Arguments.StartsWith("-u") Then
                item.Group = ListView1.Groups(3)
                ' The real arguments go to Tag because the shown text is replaced; rows are
                ' matched on the shown text, so every hidden row with the same text is reselected
                ' together.
                item.SubItems(1).Tag = process.StartInfo.Arguments
                item.SubItems(1).Text = "Hidden (" & Main.timeformarkingwatched & ")"
            ElseIf process.StartInfo.Arguments.StartsWith("--update") Then
                item.Group = ListView1.Groups(4)
            End If
            For Each arguments As String In selectedstuff
                If item.SubItems(1).Text = arguments Then
                    item.Selected = True
                End If

            Next

        Next
    End Sub
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Kill selected processes ?", vbYesNo) = vbYes Then
                For Each item As ListViewItem In ListView1.SelectedItems
                    For Each process As Process In Main.processlist

                        ' And binds tighter than Or, so a row matches on its shown arguments, or,
                        ' for a hidden row, on the arguments kept in Tag.
                        If process.StartInfo.Arguments = item.SubItems(1).Text Or (process.StartInfo.Arguments = item.SubItems(1).Tag) And (item.SubItems(1).Text.StartsWith("Hidden")) Then

                            Try
                                If process.StartInfo.Arguments.StartsWith("-x --audio-format") Then
                                    For Each listviewitem As ListViewItem In Main.ListView1.Items
                                        ' The first Main row whose column-1 text appears in the
                                        ' arguments is marked as not cached.
                                        If process.StartInfo.Arguments.Contains(listviewitem.SubItems(1).Text) Then
                                            listviewitem.SubItems(3).Text = "Not Cached"
                                            Exit For
                                        End If
                                    Next
                                End If
                                Main.processlist.Remove(process)
                                ' A process that has exited already can't be killed; it is
                                ' still disposed.
                                Try
                                    process.Kill()
                                Catch
                                End Try
                                process.Dispose()
                                ' Leaving the loop right after Remove stops enumeration of the
                                ' changed list, which would otherwise throw on the next step.
                                Exit For
                            Catch ex As Exception
                                Exit For
                            End Try

                        End If
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub processes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TrackBar1.Value = My.Settings.maxinstances
        Label8.Text = TrackBar1.Value

        ' The channel count divided by 3 is converted to Integer with rounding, so 10 channels
        ' give 3 and 14 give 5.
        TrackBar1.Minimum = Main.channelslist.Count / 3
        ' A raised minimum moves the slider up; the label, gauge and setting follow it.
        TrackBar1_Scroll(sender, e)
        ProgressBar3.Maximum = My.Settings.maxinstances
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Label8.Text = TrackBar1.Value
        My.Settings.maxinstances = TrackBar1.Value
        ProgressBar3.Maximum = My.Settings.maxinstances
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            ' The dialog opens modally only while a row is selected and is disposed once it
            ' closes.
            Dim form As awnserdisplay = New awnserdisplay()
            form.ShowDialog()
            form.Dispose()
        End If

    End Sub

End Class
