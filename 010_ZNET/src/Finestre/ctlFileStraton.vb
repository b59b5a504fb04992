' Shows the text of several configuration files held by the shared PlcTWS object, one per tab,
' without letting typed keys change the setup boxes. On load it sets the Linux setup text version
' for the current target, removes the tabs that do not apply to that target, and then fills the
' text boxes. The IChiusura members report the data as valid and unmodified, and Salva does
' nothing.
Namespace Finestre

Public Class ctlFileStraton
	Inherits System.Windows.Forms.UserControl
	Implements IChiusura

	Public Sub New()
		MyBase.New()
		Me.InitializeComponent()
	End Sub

	''' <summary>
	''' Keys typed into the two setup boxes are discarded, so their text can be selected and
	''' scrolled but not edited.
	''' </summary>
	Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSetupTxt.KeyPress, _
	txtSetupUserTxt.KeyPress
		e.Handled = True
	End Sub
	Private Sub updateFile()
		With PlcTWS.ParametriStraton
			' Lista Parametri TAB
			Me.txtSetupTxt.Text = .SetupTxt
			Me.txtSetupUserTxt.Text = .SetupUserTxt
			Me.txtMobile_Routertxt.Text = .Mobile_RouterTxt
		End With
		' Target holds one value, so at most one of these casts runs, and each reads DigioConfTxt
		' from that target's own module type.
		With PlcTWS
			' Digio Transferer:
			If .Target = TWS.TargetType.R_PASS_S Then Me.txtDigio_confTxt.Text = CType(.ModuloRTU1, Moduli.R_PASS_S).DigioConfTxt
			If .Target = TWS.TargetType.Z_TWS4_RT Then Me.txtDigio_confTxt.Text = CType(.ModuloRTU1, Moduli.Z_TWS4_RT).DigioConfTxt
			If .Target = TWS.TargetType.Z_PASS2S_RT Then Me.txtDigio_confTxt.Text = CType(.ModuloRTU1, Moduli.Z_PASS2S_RT).DigioConfTxt
			If .Target = TWS.TargetType.Z_PASS2S_2 Then Me.txtDigio_confTxt.Text = CType(.ModuloRTU1, Moduli.Z_PASS2S_IO).DigioConfTxt
			If .Target = TWS.TargetType.Z_TWS4_2 Then Me.txtDigio_confTxt.Text = CType(.ModuloRTU1, Moduli.TWS4_IO).DigioConfTxt
			If .IsDDNS Then Me.txtDdns_confTxt.Text = .ParametriStraton.DdnsConfTxt
		End With
		' MbConf is filled for every target because its tab is never removed on load.
		Me.txtMbConf.Text = PlcTWS.MbConf
	End Sub
#Region " IChiusura "
	Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
		Get
			Return True
		End Get
	End Property
	Public Property Modificato() As Boolean Implements IChiusura.Modificato
		Get
			Return False
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property
	Public Sub Salva() Implements IChiusura.Salva
	End Sub
#End Region

	Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		With PlcTWS
			' The last matching assignment wins, so a mini RTU that is also R_PASS_S or RT ends
			' up with "14", not "0".
			.ParametriStraton.LinuxSetupTxtVersion = "13"
			If .IsMiniRTU Then .ParametriStraton.LinuxSetupTxtVersion = "0"
			If .Target = TWS.TargetType.R_PASS_S OrElse .IsRT Then .ParametriStraton.LinuxSetupTxtVersion = "14"

			If .IsMiniRTU Then
				tc.TabPages.Remove(tpSetupUserTxt)
				tc.TabPages.Remove(tpMobile_RouterTxt)
			End If
			' The Digio tab is kept only for R_PASS_S, Z_PASS2S_2, Z_TWS4_2 and any RT target.
			If Not (.Target = TWS.TargetType.R_PASS_S OrElse .Target = TWS.TargetType.Z_PASS2S_2 OrElse .Target = TWS.TargetType.Z_TWS4_2 OrElse .IsRT) Then
				tc.TabPages.Remove(tpDigio_confTxt)
			End If
			If Not .IsDDNS Then tc.TabPages.Remove(tpDdns_confTxt)
		End With
		' Aggiorna Parametri
		updateFile()
	End Sub

End Class

End Namespace
