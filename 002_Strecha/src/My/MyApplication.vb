' Wires empty handlers to the application framework's Startup and UnhandledException events
' through Handles clauses.
Namespace My

    Partial Friend Class MyApplication
        ''' <summary>
        ''' Runs before the startup form is created; setting e.Cancel here would stop launch.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As System.Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup


        End Sub

        ''' <summary>
        ''' Leaving e.ExitApplication unchanged means the application still closes after an
        ''' unhandled exception.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        End Sub
    End Class

End Namespace
