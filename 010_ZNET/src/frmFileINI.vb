' Shows the contents of the configuration files held by PlcTWS in text boxes spread over tabs, one
' file per box. On load, the two PPP tabs are removed when PlcTWS.IsPPP is false, then updateFile
' copies each file's text in. The IChiusura members report the data as always valid and never
' modified, and Salva does nothing.
Partial Public Class frmFileINI
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

	''' <summary>
	''' Setting Handled discards every typed character, so the boxes cannot be edited from the
	''' keyboard.
	''' </summary>
	Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIEC870.KeyPress, txtPASS.KeyPress, _
			txtchapSecrets.KeyPress, txtoptions.KeyPress, txtPLC.KeyPress, txtTWS.KeyPress, txtVARS.KeyPress
		' E' solo visualizzazione
		e.Handled = True
	End Sub

	Private Sub updateFile()
		With PlcTWS
			txtTWS.Text = .TWSINI
			txtPLC.Text = .PLCINI
			txtVARS.Text = .VARSINI
			txtPASS.Text = .Sicurezza.PASSINI
			txtoptions.Text = .PPP.FileOptions
			txtchapSecrets.Text = .PPP.FileSecrets
			txtIEC870.Text = .IEC870.FileIni
		End With
	End Sub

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

	Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If Not PlcTWS.IsPPP Then
			' Only the tab pages are removed, so updateFile still fills the options and secrets
			' boxes.
			tc.TabPages.Remove(tpchapSecrets)
			tc.TabPages.Remove(tpoptions)
		End If
		updateFile()
	End Sub

End Class
