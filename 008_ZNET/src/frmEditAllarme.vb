' A modal dialog that edits one digital alarm, checking its variable name against the PLC object
' passed in. On load the bit list is filled, Init copies the alarm's fields into the controls, and
' ControlloNome then enables or clears the notification options according to the variable found.
' Changes reach the alarm only through Save, which the OK button calls before returning
' DialogResult.OK; cancelling leaves the alarm untouched.
#Region " Imports "
Imports ZNET.Utility
Imports ZNET.Variabili
Imports Landador.Controlli
#End Region

Public Class frmEditAllarme

#Region " Inherits "
    Inherits System.Windows.Forms.Form
#End Region

    Private mAllarme As AllarmeDigitale
    Private mTWS As TWS

#Region " Costructors "

    Private EP As New ErrorProvider(Me)
    Public Sub New(ByVal all As AllarmeDigitale, ByVal plc As TWS)
        ' Chiamata richiesta da Progettazione Windows Form
        InitializeComponent()
        mAllarme = all
        mTWS = plc
    End Sub

#End Region

#Region " Form Load / Init "
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Dim i As Integer
        ' The items must exist before Init sets SelectedIndex from the alarm's Bit; a Bit outside
        ' 0 to 15 would throw there.
        For i = 0 To 15
            cmbBit.Items.Add(i)
        Next
        ' Selecting an item raises SelectedIndexChanged, so Modifica also sets the OK button state
        ' once here.
        cmbBit.SelectedIndex = 0
        Init()
    End Sub

    Private Sub Init()
        With mAllarme
            txtNome.Text = .Nome
            txtDescrizione.Text = .Descrizione
            txtNomeVar.Text = .NomeVar
            cmbBit.SelectedIndex = .Bit
            chkEnabledSMS.Checked = .InvioSMS
            chkEnabledMAIL.Checked = .InvioEmail
            Landador.Extensions.SetValue(txtDurataFiltro, .DurataFiltro)
            chkNegato.Checked = .Negato
            chkSMSRientro.Checked = .InvioSuRientro
        End With
        ' Called directly because assigning an unchanged Text raises no TextChanged event. Running
        ' it after the checkboxes are loaded lets it clear SMS and mail flags that the variable
        ' does not allow.
        ControlloNome(Nothing, Nothing)

    End Sub

    Public Sub Save()
        With mAllarme
            .InvioSMS = chkEnabledSMS.Checked
            .InvioEmail = chkEnabledMAIL.Checked
            .Nome = txtNome.Text
            .Descrizione = txtDescrizione.Text
            .NomeVar = txtNomeVar.Text
            ' The list holds 0 to 15 in order, so the index is the bit number.
            .Bit = cmbBit.SelectedIndex
            .DurataFiltro = CInt(txtDurataFiltro.Value)
            .Negato = chkNegato.Checked
            .InvioSuRientro = chkSMSRientro.Checked
        End With
    End Sub
#End Region

#Region " Controlli "
    Private Sub Modifica(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkEnabledSMS.CheckedChanged, chkEnabledMAIL.CheckedChanged, cmbBit.SelectedIndexChanged, chkNegato.CheckedChanged, chkSMSRientro.CheckedChanged
        btnOK.Enabled = OK()
    End Sub

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione.TextChanged, txtNome.TextChanged

        ' Only the two RegExTextBox2 fields are wired here, so the cast holds.
        Dim rtb As RegExTextBox2 = CType(sender, RegExTextBox2)
        If rtb.IsValid = True Then
            EP.SetError(rtb, "")
        Else
            EP.SetError(rtb, rtb.GetErrorMessage())
        End If
        btnOK.Enabled = OK()
    End Sub

    Private Sub ControlloNome(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeVar.TextChanged, txtNome.TextChanged
        If txtNomeVar.Text.Length > 0 Then
            Dim variabile As Variable = mTWS.GetVariabileFromName(txtNomeVar.Text)
            Dim variabileBit As Variabili.VariableBit = mTWS.GetVariabileBitFromName(txtNomeVar.Text)
            ' Eligible variables enable SMS and mail. BOOL forces bit 0 and locks the list, while
            ' an unsigned integer such as UINT leaves bits 0 to 15 selectable.
            If Not variabile Is Nothing AndAlso variabile.IsIsaGraf AndAlso _
                (variabile.TipoDato = TipiDatoVar.BOOL OrElse _
                 variabile.TipoDato = TipiDatoVar.USINT OrElse _
                 variabile.TipoDato = TipiDatoVar.UINT OrElse _
                 variabile.TipoDato = TipiDatoVar.UDINT) Then
                chkEnabledSMS.Enabled = True
                chkEnabledMAIL.Enabled = True
                If variabile.TipoDato = TipiDatoVar.BOOL Then
                    cmbBit.SelectedIndex = 0
                    cmbBit.Enabled = False
                Else
                    cmbBit.Enabled = True
                End If
            ElseIf Not variabileBit Is Nothing AndAlso variabileBit.IsDLO Then
                chkEnabledSMS.Enabled = True
                cmbBit.SelectedIndex = 0
                cmbBit.Enabled = False
            Else
                chkEnabledSMS.Enabled = False
                chkEnabledSMS.Checked = False
                chkEnabledMAIL.Enabled = False
                chkEnabledMAIL.Checked = False
                cmbBit.Enabled = True
            End If
        Else
            ' With an empty name the bit list keeps its current enabled state.
            chkEnabledSMS.Enabled = False
            chkEnabledSMS.Checked = False
            chkEnabledMAIL.Enabled = False
            chkEnabledMAIL.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The variable name plays no part in enabling OK.
    ''' </summary>
    Private Function OK() As Boolean
        Return txtNome.IsValid AndAlso _
               txtDescrizione.IsValid
    End Function


    Private Sub btnSceltaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaVariabile.Click

        Dim frm As New Finestre.frmSceltaVar(mTWS, True, True, True)
        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The alarm name defaults to the chosen variable only when it is still empty.
            If txtNome.Text = "" Then
                txtNome.Text = frm.VariabileSelezionata
            End If
            txtNomeVar.Text = frm.VariabileSelezionata
            ' Checked before the explicit check below, which unchecks it again if the variable is
            ' not eligible.
            chkEnabledSMS.Checked = True
            ControlloNome(Nothing, Nothing)
        End If


    End Sub


#End Region

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Save is never called on this path, so the alarm keeps its old values.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Save must run before the result is set, because the caller reads the alarm once the
        ' dialog returns OK.
        Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
