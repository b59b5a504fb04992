' User control hosting the log list, whose context menu clears the shared Logger and toggles its
' autoscroll, keeping the menu check mark in step with Logger.Autoscroll.
Namespace ZNET.HTML
Friend Class ctlLog
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub mnuCMCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMCancella.Click
        Logger.Cancella()
    End Sub

    Private Sub mnuCMAutoscroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMAutoscroll.Click
        Logger.Autoscroll = Not Logger.Autoscroll

        mnuCMAutoscroll.Checked = Logger.Autoscroll
    End Sub
End Class
End Namespace
