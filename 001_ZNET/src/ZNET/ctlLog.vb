Namespace ZNET
Public Class ctlLog
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' SandBar menu items raise Activate, not Click.
    ''' </summary>
    Private Sub mnuCMCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMCancella.Activate
        Logger.Cancella()
    End Sub

    Private Sub mnuCMAutoscroll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCMAutoscroll.Activate
        Logger.Autoscroll = Not Logger.Autoscroll
        ' The check mark is read back from Logger, so it shows Logger's actual setting.
        mnuCMAutoscroll.Checked = Logger.Autoscroll
    End Sub
End Class
End Namespace
