' Windows Forms window that, on loading, takes its icon from the form that owns it.
Imports ZNET
Namespace Global.EVLETIX.Finestre
Public Class frmUpdate

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Needs an owner form to be set before showing, since Owner is Nothing otherwise.
        Me.Icon = Owner.Icon
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click

    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click

    End Sub
End Class
End Namespace
