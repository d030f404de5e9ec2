' Loads ReadMeFirst.txt from the application folder into the info box when the form opens, and
' hides the form on close.
Imports System.IO

Public Class about

    Private Sub about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As System.IO.StreamReader
        ' Resolved against the executable's folder, whatever the working directory.
        Dim filename As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReadMeFirst.txt")
        ' A missing file makes this constructor throw, leaving the text empty.
        r = New System.IO.StreamReader(filename)
        info.Text = r.ReadToEnd()
        r.Close()

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Hiding keeps the instance and its loaded text.
        Me.Hide()

    End Sub
End Class
