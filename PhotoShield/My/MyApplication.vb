Namespace My
    Partial Friend Class MyApplication
        'This class overrides triggers that happen with  My.Application, then you can hook up 
        'an event handler for each part of the application life cycle.

        'Fires up when the app already runs 
        Private Sub MyApplication_StartupNextInstance(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Runs in the copy already running; IsSingleInstance keeps the new launch from opening
            ' its own window.
            MsgBox("You can only run one instance of PhotoShield at a time!", MsgBoxStyle.Critical)
        End Sub
        Private Sub MyApplication_UnhandledException(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' The application closes after this handler returns, so only once the message is
            ' dismissed.
            e.ExitApplication = True
            MsgBox("Error: " & e.Exception.Message, MsgBoxStyle.Critical)
        End Sub
    End Class
End Namespace
