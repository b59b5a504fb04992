' Sets this form's window icon from a shared resource icon each time it loads.
Namespace Finestre
Public Class frmConfermaTaraturaSG
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub
End Class
End Namespace
