''' <summary>
''' Shows the stored program version in Label2 when the dialog loads.
''' </summary>
Public Class about
    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & My.Settings.version
    End Sub
End Class
