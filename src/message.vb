''' <summary>
''' A dialog that can switch on System Restore: enabling calls WMI's SystemRestore.Enable for C:\,
''' then retry hides the dialog, shows main's progress and clicks main's btnmkpoints; any error
''' shows a message instead.
''' </summary>
Public Class message

    Private Sub btnno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnno.Click
        Me.Hide()
    End Sub

    Private Sub btnenable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnenable.Click
        Dim strDrive As String
        Try

            strDrive = "C:\"

            Dim objWMIService As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!root/default:SystemRestore")
            objWMIService.Enable(strDrive)

            ' Reached only if Enable raised no error.
            retry()


        Catch
            MsgBox("Error starting the System Restore Service. Try reenabling the Windows Restore Service manually")

        End Try
    End Sub
    Sub retry()
        Me.Hide()
        main.progress.Visible = True
        main.btnmkpoints.PerformClick()
    End Sub

End Class
