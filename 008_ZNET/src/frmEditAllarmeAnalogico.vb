' Edits an analog alarm object in place through a dialog. On load, the group list is filled and
' the alarm's values are copied into the controls. Every later control change flags the form as
' modified and re-runs validation, which enables or disables OK and Apply. Apply copies the
' controls back into the alarm and clears the flag, and OK runs Apply before closing with an OK
' result. Validation needs the pattern-checked text boxes to be valid and, while a name is
' entered, needs the variable name to resolve through the TWS lookup.
Imports System.Windows.Forms
Imports Landador.Extensions
Imports ZNET.Finestre

Public Class frmEditAllarmeAnalogico

    ''' <summary>
    ''' Alarm passed in by the caller. Apply writes straight into it, so applied changes stay even
    ''' if the dialog is cancelled afterwards.
    ''' </summary>
    Private mAllarme As AllarmeAnalogico
    Private mTWS As TWS

    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Set on any control change and cleared by Apply. It keeps Apply disabled until there is
    ''' something new to write.
    ''' </summary>
    Private mModificato As Boolean

    Sub New(ByVal allarme As AllarmeAnalogico, ByVal tws As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mAllarme = allarme
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
        ' The list holds groups 1 to 8, so list index = group number - 1. It must be filled before
        ' toForm sets the index.
        For i As Integer = 0 To 7
            Me.cmbInvioGruppo.Items.Add(i + 1)
        Next
        Me.cmbInvioGruppo.SelectedIndex = 0

        toForm()
    End Sub

    Private Sub toForm()
        With mAllarme
            Me.txtNome.Text = .Nome
            Me.txtDescrizione.Text = .Descrizione
            Me.txtNomeVar.Text = .NomeVar
            Me.chkEnabled.Checked = .Enabled
            Me.txtDurataFiltro.SetValue(.DurataFiltro)
            Me.txtSogliaSuperiore.Value = .SogliaSup
            Me.txtSogliaInferiore.Value = .SogliaInf
            Me.chkInvioSMS.Checked = .InvioSMS
            Me.chkInvioEmail.Checked = .InvioEmail
            Me.chkInvioSuRietro.Checked = .InvioSuRientro
            ' Group 3 selects index 2. A stored group outside 1..8 gives an index the combo
            ' rejects with an exception.
            Me.cmbInvioGruppo.SelectedIndex = .InvioGruppo - 1
        End With
    End Sub

    Private Sub fromForm()
        With mAllarme
            .Nome = Me.txtNome.Text
            .Descrizione = Me.txtDescrizione.Text
            .NomeVar = Me.txtNomeVar.Text
            .Enabled = Me.chkEnabled.Checked
            ' Decimal.ToInt32 truncates toward zero, so 2.9 is stored as 2. Values beyond the
            ' Integer range throw.
            .DurataFiltro = Decimal.ToInt32(Me.txtDurataFiltro.Value)
            .SogliaSup = Me.txtSogliaSuperiore.Value
            .SogliaInf = Me.txtSogliaInferiore.Value
            .InvioSMS = Me.chkInvioSMS.Checked
            .InvioEmail = Me.chkInvioEmail.Checked
            .InvioSuRientro = Me.chkInvioSuRietro.Checked
            ' Index 2 stores group 3, the inverse of toForm.
            .InvioGruppo = Me.cmbInvioGruppo.SelectedIndex + 1
        End With
    End Sub

    Private Sub eventiValidazione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrizione.TextChanged, txtNome.TextChanged, txtNomeVar.TextChanged, txtDurataFiltro.TextChanged, chkEnabled.CheckedChanged, chkInvioSMS.CheckedChanged, chkInvioEmail.CheckedChanged, chkInvioSuRietro.CheckedChanged, cmbInvioGruppo.SelectedIndexChanged, txtSogliaInferiore.ValueChanged, txtSogliaSuperiore.ValueChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim reBox As Landador.Controlli.RegExTextBox2 = sender
            If reBox.IsValid Then
                ' An empty message clears the error icon for that box.
                mEP.SetError(reBox, String.Empty)
            Else
                mEP.SetError(reBox, reBox.GetErrorMessage())
            End If
        End If
        modifica()
    End Sub

    Private Sub modifica()
        Me.mModificato = True
        Me.btnOK.Enabled = isOK()
        ' mModificato was just set, so Apply simply follows the OK state here.
        Me.btnApplica.Enabled = Me.btnOK.Enabled AndAlso Me.mModificato
    End Sub

    Private Function isNomeVarOK() As Boolean
        ' The variable lookup runs only when the name box has text. Otherwise the check passes.
        If Me.txtNome.Text.Length > 0 Then
            Return mTWS.GetVariabileFromName(Me.txtNomeVar.Text) IsNot Nothing
        End If
        Return True
    End Function

    Private Function isOK() As Boolean
        If Not(Me.txtNome.IsValid AndAlso Me.txtDescrizione.IsValid AndAlso Me.txtNomeVar.IsValid) Then Return False
        If Not Me.isNomeVarOK() Then
            mEP.SetError(Me.txtNomeVar, TestiNs.TestiLoc.Allarme.NomeVariabileErrato.FormatWith(Me.txtNomeVar.Text))
            Return False
        End If
        Return True
    End Function

    Private Sub btnSceltaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click
        'selezione della variabile
        Using fsv As New frmSceltaVar(Me.mTWS, True, False, False)
        If fsv.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If String.IsNullOrEmpty(Me.txtNome.Text) Then
                ' Defaults the alarm name to the chosen variable only when no name has been typed.
                Me.txtNome.Text = fsv.VariabileSelezionata
            End If
            Me.txtNomeVar.Text = fsv.VariabileSelezionata
        End If
        End Using
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closes without copying the controls. A modal dialog closed this way reports Cancel,
        ' while anything already applied stays in the alarm.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only while Apply is enabled. With no pending valid changes,
        ' nothing is copied again before closing.
        Me.btnApplica.PerformClick()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromForm()
        Me.mModificato = False
        Me.btnApplica.Enabled = False
    End Sub
End Class
