Public Class working
    ' Shown without a dialog while a track is saved and while the program quits; Main closes it.
End Class
