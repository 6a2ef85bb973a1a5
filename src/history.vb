''' <summary>
''' Shows the shared Main.historycoll collection as list rows, reading it in blocks of five strings:
''' the first string becomes the row text and the next four become its subitems. Rows can be grouped
''' by their first field or shown ungrouped, and can be filtered by the search box, opened through
''' their second field, or cleared. A marking action edits the fifth field of each block and then
''' disposes the form.
''' </summary>
Public Class history
    Private Sub history_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting at -1 means the first increment gives 0, so the first string in the collection
        ' opens a row.
        Dim index As Integer = -1
        Dim groupfound As Boolean
        For Each line In Main.historycoll

            index += 1

            ' Positions 0, 5, 10 and so on start a new row. For example, with ten strings,
            ' positions 0 and 5 become rows, and positions 1–4 and 6–9 become their subitems.
            If index Mod 5 = 0 Then
                ListView1.Items.Add(line)

                groupfound = False

                ' An existing group whose header matches the new row's text is reused, so rows
                ' that share a first field share one group.
                For Each lig As ListViewGroup In ListView1.Groups
                    If lig.Header = ListView1.Items(ListView1.Items.Count - 1).Text Then
                        ListView1.Items(ListView1.Items.Count - 1).Group = lig
                        groupfound = True
                        Exit For
                    End If
                Next

                If groupfound = False Then
                    Dim groupeadd As New ListViewGroup
                    groupeadd.Header = ListView1.Items(ListView1.Items.Count - 1).Text
                    ListView1.Groups.Add(groupeadd)
                    ListView1.Items(ListView1.Items.Count - 1).Group = groupeadd
                End If

            Else
                ' Every other position is appended to the most recently added row, filling
                ' SubItems(1) through SubItems(4) in order.
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(line)

            End If

        Next
        ToolStripLabel2.Text = CStr(ListView1.Items.Count) + " files"

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        For Each lig As ListViewItem In ListView1.SelectedItems
            ' Starts a process using the second field of each selected row.
            System.Diagnostics.Process.Start(lig.SubItems(1).Text)
        Next
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Any answer other than No lets the clear go ahead.
        If MsgBox("Are you sure ?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            Main.historycoll.Clear()
            ListView1.Items.Clear()
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(sender As Object, e As EventArgs) Handles ToolStripTextBox1.TextChanged
        If ToolStripTextBox1.Text = "" Then
            ' Static fonts are created on the first call and reused on every later call.
            Static font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            For Each lig As ListViewItem In ListView1.Items
                lig.Font = font
            Next
            ToolStripLabel2.Text = CStr(ListView1.Items.Count) + " files"
        Else
            Dim matchingcount As Integer = 0
            Static fontbad As New Font("Microsoft Sans Serif", 3, FontStyle.Italic)
            Static fontgood As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            For Each lig As ListViewItem In ListView1.Items
                ' Joins the five fields with spaces and lowercases both sides, so matching ignores
                ' case. For example, "ROCK" matches a row whose text is "Rock".
                If StrConv(lig.Text + " " + lig.SubItems(1).Text + " " + lig.SubItems(2).Text + " " + lig.SubItems(3).Text + " " + lig.SubItems(4).Text, VbStrConv.Lowercase).Contains(StrConv(ToolStripTextBox1.Text, VbStrConv.Lowercase)) Then
                    lig.Font = fontgood
                    matchingcount += 1
                Else
                    ' Rows that don't match stay in the list but are drawn in a 3-point italic
                    ' font instead of being removed.
                    lig.Font = fontbad
                End If
            Next
            ToolStripLabel2.Text = CStr(ListView1.Items.Count) + " files (" + CStr(matchingcount) + " matching)"
        End If

    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ToolStripSplitButton1.ShowDropDown()
    End Sub

    Private Sub ChannelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChannelToolStripMenuItem.Click
        ChannelToolStripMenuItem.Checked = True
        IndexToolStripMenuItem.Checked = False
        ' Regrouping follows the same logic as loading and reuses any groups that already exist.
        For Each lig As ListViewItem In ListView1.Items
            Dim groupfound As Boolean = False
            For Each group As ListViewGroup In ListView1.Groups

                If group.Header = lig.Text Then
                    lig.Group = group
                    groupfound = True
                    Exit For
                End If
            Next
            If groupfound = False Then
                Dim groupeadd As New ListViewGroup
                groupeadd.Header = lig.Text
                ListView1.Groups.Add(groupeadd)
                lig.Group = groupeadd
            End If
        Next

    End Sub

    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndexToolStripMenuItem.Click
        ChannelToolStripMenuItem.Checked = False
        IndexToolStripMenuItem.Checked = True
        For Each lig As ListViewItem In ListView1.Items
            lig.Group = Nothing
        Next
        ' Rows are detached from their groups first, and then the groups are removed; Channel mode
        ' creates them again when chosen.
        ListView1.Groups.Clear()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If MsgBox("Are you sure ? All theses tracks will not appear anymore in your Track List.", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            ' Steps through the fifth field of each block: indices 4, 9, 14 and so on. With ten
            ' strings, only 4 and 9 are visited.
            For i = 4 To Main.historycoll.Count - 1 Step 5
                If Main.historycoll.Item(i) = "Nothing" Then
                    Main.historycoll.Item(i) += " and refused"
                End If
            Next
            ' The form is disposed after marking, whether or not any field changed.
            MyBase.Dispose()
        End If
    End Sub
End Class
