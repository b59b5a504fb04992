' Shows how full the modules are: on load it asks PlcTWS for the total occupancy percentage,
' prints it and turns it red above 95, and binds the grid to the module list. F1 and the help
' button open the help topic named by the form's Tag.
Imports ZNET.Config

Namespace Finestre
Public Class FrmOccupazione

#Region "Costruttore..."
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Eventi..."
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' Tag must be set before the form is shown, or ToString on Nothing throws.
            HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        Dim mPerc As Double = modMain.PlcTWS.CalcolaOccupazione
        '- aggiorna occupazione totale:
        If mPerc > 95 Then
            ' The test is strictly greater, so exactly 95 keeps the default colour.
            Me.lblOccTotale.ForeColor = Color.Red
        End If
        ' For example, 7.5 is shown as "07.50%".
        Me.lblOccTotale.Text = Format(mPerc, "00.00") & "%"

        ' An empty data member binds the grid to the list itself.
        Me.dgOcc.SetDataBinding(modMain.PlcTWS.Moduli, "")
    End Sub
#End Region

End Class
End Namespace
