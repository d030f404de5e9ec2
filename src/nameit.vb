''' <summary>
''' Confirming hides the dialog, shows main's progress and calls main.timrres_Tick directly with
''' this click's arguments; btnclose only hides it.
''' </summary>
Public Class nameit
    Private Sub btnmkpoints2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmkpoints2.Click
        Me.Hide()
        main.progress.Visible = True

        main.timrres_Tick(sender, e)

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Hide()
    End Sub

End Class
