''' <summary>
''' The splash screen the application framework shows while frmMain is being built (see
''' My/MyApplication.Designer.vb).
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The name and version come from the assembly attributes, as on the Help screen.
        If Len(My.Application.Info.ProductName) <> 0 Then
            ApplicationTitle.Text = My.Application.Info.ProductName
        Else
            ApplicationTitle.Text = APP_TITLE
        End If
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.ToString)
    End Sub

    ''' <summary>
    ''' Hides the splash screen; frmMain_Load calls it just before showing the main form. The
    ''' framework disposes of the splash screen only after frmMain_Load has returned, and that Load
    ''' may still ask the Setup Wizard question, so without this the splash screen would stay on
    ''' top of the main window meanwhile. It is only hidden: the framework still disposes of it.
    ''' </summary>
    Public Sub HideSplash()
        If Me.IsDisposed Then Return
        ' On the .NET Framework the splash screen runs its own message loop on another thread, so
        ' the call is handed to that thread. Under Mono it shares the main thread.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf HideSplash))
        Else
            Me.Hide()
        End If
    End Sub

End Class
