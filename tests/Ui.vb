Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms as a person would: starts the program, waits for its work while the
''' message loop runs, and answers its message boxes and dialogs.
''' </summary>
Friend Module Ui
    Public ReadOnly Forms As MusicTracker.My.MyProject.MyForms = MusicTracker.My.MyProject.Forms
    Public ReadOnly Messages As New List(Of String)
    ' Answers given to the next message boxes, in order; No when none is left.
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ' Runs once on a dialog form (not a message box) the next time one is open.
    Public OnDialog As Action(Of Form)
    Private WithEvents Watcher As Windows.Forms.Timer

    ''' <summary>Fresh settings and an empty cache folder, as on a new machine.</summary>
    Public Sub Reset()
        CloseAll()
        Settings.Reset()
        Settings.quitconfirm = "No"
        Settings.autoupdate = False
        Settings.previousversion = Settings.version
        Messages.Clear()
        Answers.Clear()
        OnDialog = Nothing
        If IO.Directory.Exists(Cache) Then IO.Directory.Delete(Cache, True)
        IO.Directory.CreateDirectory(Cache)
        If Watcher Is Nothing Then Watcher = New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
    End Sub

    Public ReadOnly Property Settings As MusicTracker.My.MySettings
        Get
            Return MusicTracker.My.Settings
        End Get
    End Property

    Public ReadOnly Property Cache As String
        Get
            Return MusicTracker.My.MyProject.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        End Get
    End Property

    ''' <summary>Starts the program as its start does: MyApplication makes Main the main form. The
    ''' startup check waits 4 s; it is left on only when a test asks for it.</summary>
    Public Function Start(Optional startupcheck As Boolean = False) As MusicTracker.Main
        Dim app = MusicTracker.My.MyProject.Application
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As MusicTracker.Main = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(app)
        main.updatertimer.Enabled = startupcheck
        main.Show()
        Pump()
        Return main
    End Function

    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Forms.Main = Nothing
        Forms.channels = Nothing
        Forms.history = Nothing
        Forms.processes = Nothing
        Pump()
    End Sub

    ''' <summary>Calls a member that the form keeps private, as its event would.</summary>
    Public Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static
        Return target.GetType().GetMethod(name, flags).Invoke(target, args)
    End Function

    Public Sub Click(form As Control, text As String)
        For Each c As Control In form.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
            Click(c, text)
        Next
    End Sub

    ''' <summary>Fills the file name box of Mono's file dialog and presses its button.</summary>
    Public Sub ChooseFile(dialog As Form, path As String)
        dialog.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = path
        Click(dialog, If(dialog.Text = "Open", "Open", "Save"))
    End Sub

    ''' <summary>Runs the message loop until the condition holds, or fails after the time limit.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > limit Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Pump()
            Thread.Sleep(20)
        End While
    End Sub

    Public Sub Pump()
        Application.DoEvents()
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.No)
            ElseIf f.Modal AndAlso OnDialog IsNot Nothing Then
                Dim handler = OnDialog
                OnDialog = Nothing
                handler(f)
            End If
        Next
    End Sub
End Module
