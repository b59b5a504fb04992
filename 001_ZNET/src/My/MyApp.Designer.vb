Imports ZNET
Imports Landador.McLog

Namespace My

    Friend Class MyApp
        Inherits Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

        Public Sub New()
            MyBase.New(Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        <System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = FormMain
        End Sub

        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = New Landador.Finestre.frmSplash(ZNET.Risorse.AppRes.Splash, New System.Drawing.Size(600, 400))
        End Sub

        Private Sub MyApp_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            If Logger IsNot Nothing Then Logger.Dispose()
        End Sub

        Private Sub MyApp_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ZNET.Init(e.CommandLine)
        End Sub

        Private Sub MyApp_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If Logger IsNot Nothing Then Logger.Scrivi(e.Exception.ToString, TipoLog.ErroreCritico)
            MsgBox(e.Exception.ToString, MsgBoxStyle.Critical, AssemblyVersion.Name)
        End Sub

        Private Sub MyApp_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged

        End Sub

        Private Sub MyApp_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

        End Sub


    End Class

End Namespace
