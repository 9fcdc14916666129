' Hands each later launch's command line to the main form's newInstance, so the running instance
' handles it.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            My.Forms.frmMain.newInstance(e.CommandLine)
        End Sub

    End Class

End Namespace
