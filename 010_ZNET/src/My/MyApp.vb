' Overrides framework initialization so the splash screen is created only for launches with at
' most one command-line argument.
Imports System.Windows
Imports Microsoft.VisualBasic.ApplicationServices


Namespace My


Partial Friend Class MyApp

    Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
        Return MyBase.OnInitialize(commandLineArgs)
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub OnCreateSplashScreen()
        ' CommandLineArgs excludes the executable path, so one argument still shows frmSplash,
        ' while two or more arguments suppress it.
        If CommandLineArgs.Count > 1 Then
            Me.SplashScreen = Nothing
        Else
            Dim mSplash As New ZNET.Finestre.frmSplash(ZNET.Risorse.AppRes.Logo)
            Me.SplashScreen = mSplash
        End If
    End Sub

End Class

End Namespace
