''' <summary>
''' Edits an AllarmeAnalogico given to the constructor: Load copies its fields into the controls,
''' each edit refreshes error icons and the OK button, and OK writes the controls back through Save
''' before closing with DialogResult.OK, while Cancel closes without writing. The enable checkbox is
''' usable only while the variable name resolves through PlcTWS to an IsaGraf variable of type UINT,
''' REAL, BOOL or INT.
''' </summary>
Public Class frmEditAllarmeAnaStd

#Region " Codice generato da Progettazione Windows Form "

	Public Sub New(ByVal all As AllarmeAnalogico)
		MyBase.New()

		'Chiamata richiesta da Progettazione Windows Form.
		InitializeComponent()

		'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

		mAllarme = all

	End Sub

#End Region

	Private mAllarme As AllarmeAnalogico
	Private EP As New ErrorProvider(Me)

	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Icon = Res.CommonRes.IconZNET
		Init()
	End Sub

	Sub Init()
		With mAllarme
			txtNome.Text = .Nome
			txtDescrizione.Text = .Descrizione
			Me.txtNomeVar.Text = .NomeVar
			chkEnabled.Checked = .Enabled
			txtSogliaInf.Text = .SogliaInf.ToString
			txtSogliaSup.Text = .SogliaSup.ToString
		End With
	End Sub

	Sub Save()
		With mAllarme
			.Enabled = chkEnabled.Checked
			.Nome = txtNome.Text
			.Descrizione = txtDescrizione.Text
			.NomeVar = Me.txtNomeVar.Text
			' Single.Parse throws on text it cannot parse, so this relies on btnOK being enabled
			' only while OK() reports the threshold boxes valid.
			.SogliaInf = Single.Parse(txtSogliaInf.text)
			.SogliaSup = Single.Parse(txtSogliaSup.text)
		End With
	End Sub

	''' <summary>
	''' Also fires when ControlloNome clears the checkbox, so the OK state is re-evaluated then.
	''' </summary>
	Private Sub Modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnabled.CheckedChanged
		btnOK.Enabled = OK()
	End Sub

	Private Sub ValidazioneNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged, txtSogliaInf.TextChanged, txtSogliaSup.TextChanged
		' Every handled sender must be a RegExTextBox2, or this conversion fails.
		Dim txt As Landador.Controlli.RegExTextBox2 = sender

		If txt.IsValid Then
			EP.SetError(txt, String.Empty)
		Else
			EP.SetError(txt, txt.GetErrorMessage)
		End If
		btnOK.Enabled = OK()
	End Sub

	''' <summary>
	''' An unknown name or an unlisted type, such as any type outside the four cases, disables and
	''' unchecks the box, so Save then stores Enabled as False.
	''' </summary>
	Private Sub ControlloNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeVar.TextChanged, txtNome.TextChanged
		Dim abilita As Boolean
		Dim var As Variabili.Variable = PlcTWS.GetVariabileFromName(Me.txtNomeVar.Text)

		If var IsNot Nothing AndAlso var.IsIsaGraf Then
			Select Case var.TipoDato
				Case Variabili.TipiDatoVar.UINT, Variabili.TipiDatoVar.REAL, Variabili.TipiDatoVar.BOOL, Variabili.TipiDatoVar.INT
					abilita = True
				Case Else
					abilita = False
			End Select
		Else
			abilita = False
		End If

		If abilita Then
			chkEnabled.Enabled = True
		Else
			chkEnabled.Enabled = False
			chkEnabled.Checked = False
		End If
	End Sub

	Private Function OK() As Boolean
		' txtNomeVar is not checked, so an unresolved variable name still allows OK.
		Return txtNome.IsValid AndAlso txtDescrizione.IsValid AndAlso txtSogliaInf.IsValid AndAlso txtSogliaSup.IsValid
	End Function

	Private Sub btnSceltaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
		Dim sel As New Finestre.frmSceltaVar(PlcTWS, True, False, True)

		If sel.ShowDialog = DialogResult.OK Then
			txtNomeVar.Text = sel.VariabileSelezionata
			' Setting txtNomeVar.Text has already run ControlloNome, so chkEnabled.Enabled here
			' reflects the chosen variable.
			If chkEnabled.Enabled Then chkEnabled.Checked = True
			If txtNome.Text = "" Then txtNome.Text = txtNomeVar.Text
		End If
	End Sub

	Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Save()
		Me.DialogResult = DialogResult.OK
		Me.Close()
	End Sub
End Class
