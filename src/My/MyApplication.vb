Namespace My
    Partial Friend Class MyApplication

        ' The program starts at the sign-in screen; closing it ends the program.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New login
        End Sub

        ' A database update still pending runs first, and the program ends when its form closes.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            e.Cancel = login.Process_chk_update()
        End Sub

    End Class
End Namespace
