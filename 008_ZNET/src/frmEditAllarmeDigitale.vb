' A dialog that edits a digital alarm object in place. The constructor keeps the alarm and the TWS
' used to look up variables. Load fills the bit and group combos, then copies the alarm's fields
' into the controls. Every control change re-validates the form, sets error icons, and enables OK
' and Apply only when the names are valid and the variable name resolves. Apply writes the
' controls back into the same alarm object. OK applies and then closes with DialogResult.OK.
' Cancel only closes, so anything already applied stays in the object.
Imports Landador.Utility
Imports Landador.Utility.Html
Imports Landador.Win32
Imports Landador.Extensions

Public Class frmEditAllarmeDigitale
    Private mAllarme As AllarmeDigitale
    Private mTWS As TWS
    Private mEP As New ErrorProvider(Me)
    Private mModificato As Boolean

    Public Sub New(ByVal allarme As AllarmeDigitale, ByVal tws As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        mAllarme = allarme
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET

        ' The combos are filled before toForm runs, because toForm selects by index. For the bit
        ' combo, the index equals the bit number, 0 to 15.
        For i As Integer = 0 To 15
            cmbBit.Items.Add(i)
        Next
        cmbBit.SelectedIndex = 0
        ' Groups are shown as 1 to 8, so the index is the group minus one: group 3 is index 2.
        For i As Integer = 0 To 7
            cmbInvioGruppo.Items.Add(i + 1)
        Next
        cmbInvioGruppo.SelectedIndex = 0
        'visualizzo su form
        toForm()
    End Sub

    Private Sub toForm()
        With mAllarme
            txtNome.Text = .Nome
            txtDescrizione.Text = .Descrizione
            txtNomeVar.Text = .NomeVar
            ' Bit must be between 0 and 15, otherwise setting SelectedIndex throws.
            cmbBit.SelectedIndex = .Bit
            chkNegato.Checked = .Negato
            chkEnabled.Checked = .Enabled
            txtDurataFiltro.SetValue(.DurataFiltro)
            chkInvioSMS.Checked = .InvioSMS
            chkInvioEmail.Checked = .InvioEmail
            chkInvioSuRietro.Checked = .InvioSuRientro
            ' InvioGruppo must be between 1 and 8 for the index to be in range.
            cmbInvioGruppo.SelectedIndex = .InvioGruppo - 1
        End With
    End Sub

    Private Sub fromForm()
        With mAllarme
            .Nome = txtNome.Text
            .Descrizione = txtDescrizione.Text
            .NomeVar = txtNomeVar.Text
            .Bit = cmbBit.SelectedIndex
            .Negato = chkNegato.Checked
            .Enabled = chkEnabled.Checked
            ' Decimal.ToInt32 drops any fractional part of the filter duration.
            .DurataFiltro = Decimal.ToInt32(txtDurataFiltro.Value)
            .InvioSMS = chkInvioSMS.Checked
            .InvioEmail = chkInvioEmail.Checked
            .InvioSuRientro = chkInvioSuRietro.Checked
            .InvioGruppo = cmbInvioGruppo.SelectedIndex + 1
        End With
    End Sub

#Region "Abilita Ok"
    ''' <summary>
    ''' This one handler serves every editable control. It also fires while toForm fills the
    ''' controls at load, so the form starts out marked as modified.
    ''' </summary>
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged, txtNomeVar.TextChanged, _
      cmbBit.SelectedIndexChanged, chkNegato.CheckedChanged, chkEnabled.CheckedChanged, txtDurataFiltro.TextChanged, chkInvioSMS.CheckedChanged, chkInvioEmail.CheckedChanged, chkInvioSuRietro.CheckedChanged, _
      cmbInvioGruppo.SelectedIndexChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            With DirectCast(sender, Landador.Controlli.RegExTextBox2)
                If .IsValid Then
                    mEP.SetError(DirectCast(sender, Control), String.Empty)
                Else
                    mEP.SetError(DirectCast(sender, Control), .GetErrorMessage)
                End If
            End With
        End If
        'lancio il metodo modifica per calcolare o meno l'abilitazione del tasto OK
        modifica()
    End Sub

    Private Sub modifica()
        ' The flag is set before Apply is enabled, so Apply follows OK whenever the data is valid.
        mModificato = True
        btnOK.Enabled = isOK()
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    ''' <summary>
    ''' Besides validating, this has side effects. For a BOOL variable or a bit variable, it forces
    ''' bit 0 and disables the bit combo. If that changes the index, the handler runs again once;
    ''' the second pass finds index 0 already set and stops.
    ''' </summary>
    Private Function isNomeVarOK() As Boolean
        Dim result As Boolean
        If txtNomeVar.Text.Length > 0 Then
            Dim v As ZNET.Variabili.Variable = mTWS.GetVariabileFromName(txtNomeVar.Text)
            Dim vb As ZNET.Variabili.VariableBit = mTWS.GetVariabileBitFromName(txtNomeVar.Text)
            If v IsNot Nothing AndAlso v.IsOK Then
                'se è una variabile di tipo bit allora disabilito il combo bit (forzatamente è settato a 0)
                If v.TipoDato = Variabili.TipiDatoVar.BOOL Then
                    cmbBit.SelectedIndex = 0
                    cmbBit.Enabled = False
                Else
                    cmbBit.Enabled = True
                End If
                result = True
            ElseIf vb IsNot Nothing AndAlso vb.IsOK Then
                cmbBit.SelectedIndex = 0
                cmbBit.Enabled = False
                result = True
            Else
                result = False
            End If
        Else
            'Per permettere l'aggiunta della variabile BIT senza nome
            result = True
        End If
        Return result
    End Function

    Private Function isOK() As Boolean
        If Not txtNome.IsValid OrElse Not txtDescrizione.IsValid OrElse Not txtNomeVar.IsValid Then
            Return False
        ElseIf isNomeVarOK() = False Then
            ' The error icon shows the localized message formatted with the typed name.
            mEP.SetError(txtNomeVar, TestiNs.TestiLoc.Allarme.NomeVariabileErrato.FormatWith(txtNomeVar.Text))
            Return False
        Else
            Return True
        End If
    End Function

#End Region

    Private Sub btnSceltaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
        Dim frmFiltro As New Finestre.frmSceltaVar(mTWS, True, True, False)
        If frmFiltro.ShowDialog() = DialogResult.OK Then
            ' The selected variable name becomes the alarm name only when no name has been typed
            ' yet.
            If String.IsNullOrEmpty(txtNome.Text) Then
                txtNome.Text = frmFiltro.VariabileSelezionata
            End If
            txtNomeVar.Text = frmFiltro.VariabileSelezionata
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only when Apply can be selected. If Apply is disabled because
        ' nothing changed since the last Apply, nothing is copied.
        btnApplica.PerformClick()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApplica.Click
        fromForm()
        ' Clearing the flag keeps Apply disabled until the next edit.
        mModificato = False
        btnApplica.Enabled = False
    End Sub
End Class
