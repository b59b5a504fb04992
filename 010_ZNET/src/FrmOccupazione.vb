' Displays the network occupancy: on load it takes the total percentage from PlcTWS, shows it and
' binds the module list to the grid. F1 and the help button open the help topic stored in the
' form's Tag.
#Region " imports "


#End Region

Public Class FrmOccupazione

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()

    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        'CALCOLO PERCENTUALE DI RETE UTILIZZATA
        Dim oc As Double = PlcTWS.CalcolaOccupazione

        ' Above 95 the label turns red; exactly 95 keeps the default colour.
        If (oc > 95) Then Me.lblOccTotale.ForeColor = Color.Red
        Me.lblOccTotale.Text = Format(oc, "00.00") & "%"

        Me.dgOcc.SetDataBinding(PlcTWS.Moduli, "")
    End Sub

End Class
