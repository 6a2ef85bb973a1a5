Public Class ytlogin
    ' The caller reads TextBox1 (account) and TextBox2 (password) after ShowDialog returns OK.
End Class
