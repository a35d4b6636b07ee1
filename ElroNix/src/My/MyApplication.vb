' Handles the application framework's unhandled-exception event, so an exception that escapes is
' shown to the user in a German error dialog instead of ending the program.
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' The full exception text, stack trace included, is put into the message so the user
            ' can report it.
            MessageBox.Show(
                "Es ist ein unerwarteter Fehler aufgetreten" & vbCrLf &
                "Bitte wenden Sie sich an den Systemadministrator und" & vbCrLf &
                "melden die Fehlermeldung dem Systemhaus zwecks Fehlerbeseitigung!" & vbCrLf & vbCrLf &
                e.Exception.ToString & " " & vbCrLf & vbCrLf &
                 "Die Anwendung wird  n i c h t  automatisch beendet!",
                "Unbekannter und unerwarteter Fehler",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            ' False keeps the application running after the dialog closes, which matches the
            ' dialog's closing line saying the program is not ended automatically.
            e.ExitApplication = False
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        End Sub
    End Class
End Namespace
