' Handles the application framework's lifecycle events. Startup hands off to modMain.Init, and
' shutdown disposes MainLog if it exists. Unhandled exceptions are written to MainLog and passed
' to frmInviaException, except those whose text mentions HideSplashScreen, which keep the
' application running.
Imports ZNET.My
Imports Microsoft.VisualBasic.ApplicationServices


Namespace My


Partial Friend Class MyApp

    Private Sub MyApp_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        If Not MainLog Is Nothing Then
            MainLog.Dispose()
        End If
    End Sub

    Private Sub MyApp_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup

        modMain.Init()

    End Sub

    Private Sub MyApp_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' A match anywhere in the full exception text, stack trace included, clears
        ' ExitApplication, so that exception is ignored without logging or a report form.
        If e.Exception.ToString.Contains("HideSplashScreen") Then
            e.ExitApplication = False
        Else
            ' MainLog may be Nothing, so logging is skipped rather than raising a second exception
            ' inside the handler.
            If Not MainLog Is Nothing Then
                MainLog.WriteError(e.Exception.ToString)
            End If
            ZNET.Finestre.frmInviaException.GetFormInviaException(e.Exception)
        End If
    End Sub

    Private Sub MyApp_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged


    End Sub

    Private Sub MyApp_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
    End Sub
End Class

End Namespace
