' Modal dialog for choosing one register of one module of a PLC TWS. On load, lbModuli is filled
' in the same order as mPlcTWS.Moduli. Picking a module fills lbRegistri from that module's
' Registri. Picking a register enables OK. OK or a double-click sets DialogResult, and the caller
' then reads the two properties. These map the list indices straight back into the collections, so
' each list's order must match its collection's order.
Namespace Finestre
Public Class frmSceltaRegistro
    Inherits System.Windows.Forms.Form


    Private mPlcTWS As ZNET.TWS

    Public Sub New(ByVal PlcTWS As ZNET.TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata di InitializeComponent
        mPlcTWS = PlcTWS
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        btnOK.Enabled = False
        Dim Mod_ As ZNET.Moduli.Modulo
        For Each Mod_ In mPlcTWS.Moduli
            ' The address is padded to two characters, so 5 becomes " 5" and lines up with
            ' two-digit addresses.
            lbModuli.Items.Add(Mod_.Indirizzo.ToString.PadLeft(2) & " - " & Mod_.NomeTipo)
        Next
    End Sub

    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged

        lbRegistri.Items.Clear()
        If lbModuli.SelectedItems.Count = 0 Then
            btnOK.Enabled = False
            Return
        End If
        ' The list position is used directly as the index into Moduli, which works because
        ' frm_Load added the items in collection order.
        Dim Modulo As ZNET.Moduli.Modulo = mPlcTWS.Moduli(lbModuli.SelectedIndex)
        Dim Registro As ZNET.Registro
        For Each Registro In Modulo.Registri
            lbRegistri.Items.Add(Registro.TipoIndirizzo & " - " & Registro.Nome)
        Next
    End Sub

    Private Sub lbRegistri_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbRegistri.SelectedIndexChanged
        btnOK.Enabled = lbRegistri.SelectedItems.Count > 0
    End Sub


    Private Sub selezioneRegistro(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbRegistri.DoubleClick, btnOK.Click
        If lbRegistri.SelectedIndex < 0 Then Return
        ' Setting DialogResult on a form shown with ShowDialog closes it, and the check above
        ' ensures a register index exists for the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Public ReadOnly Property RegistroSelezionato() As ZNET.Registro
        Get
            ' This is meant to be read after the dialog returns OK, when both list indices point
            ' into the matching collections.
            Return mPlcTWS.Moduli(lbModuli.SelectedIndex).Registri(lbRegistri.SelectedIndex)
        End Get
    End Property

    Public ReadOnly Property ModuloSelezionato() As ZNET.Moduli.Modulo
        Get
            Return mPlcTWS.Moduli(lbModuli.SelectedIndex)
        End Get
    End Property

End Class
End Namespace
