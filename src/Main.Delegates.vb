' Adds a private delegate type to the Main form.
Imports System.Threading
Imports System.Data.OleDb

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fits any Sub that takes one String and returns nothing.
    ''' </summary>
    Private Delegate Sub SetTextHandler(ByVal [data] As String)
End Class
