Namespace My

    ' The following events are available for MyApplication:
    ' Startup, Shutdown, StartupNextInstance, NetworkAvailabilityChanged and UnhandledException.
    Partial Friend Class MyApplication

        ''' <summary>
        ''' An exception that a handler leaves shows the unhandled-exception dialog (Ignore / Abort),
        ''' as on Windows; only Abort ends the program.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Using dialog As New ThreadExceptionDialog(e.Exception)
                e.ExitApplication = dialog.ShowDialog() = DialogResult.Abort
            End Using
        End Sub

    End Class

End Namespace
