' A dialog that builds one PLC variable, or a numbered series of them, from the form's inputs and
' puts them in VariabiliNuove for the caller to read after the dialog returns OK. The constructor
' stores the TWS and the digital flag, and Load fills the data-type list from them. Change
' handlers keep the controls consistent with each other and enable OK only while the name and the
' initial value pass validation. OK runs save, which aligns the offset and then creates each
' variable, taking later offsets in a series from mTWS.
Imports Landador.Extensions

Namespace Finestre
Public Class frmAddVarPLC
    ''' <summary>
    ''' Empty until save runs; it is created in the constructor as a PLC collection bound to mTWS.
    ''' </summary>
    Public VariabiliNuove As ZNET.Variabili.Variables
    Private mTWS As TWS
    Private mDigital As Boolean
    ''' <summary>
    ''' Shared by the name, suffix and initial-value boxes to show their validation messages.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' When digital is True, the data-type list offers only BOOL and is locked.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal digital As Boolean)
        InitializeComponent()
        mDigital = digital
        mTWS = t
        VariabiliNuove = New ZNET.Variabili.Variables(ZNET.Variabili.VariableType.PLC, mTWS)
    End Sub

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        init()
    End Sub

    Private Sub init()
        ' A name starts with a letter or underscore and has at most 64 characters; in series mode
        ' this checks only the base name, without the number and suffix.
        Me.txtNome.Pattern = "^([a-zA-Z_]\w{0,63})$"

        With Me.cmbTipoDato
            .Items.Clear()
            If mDigital Then
                .Items.Add(ZNET.Variabili.TipiDatoVar.BOOL)
                Me.cmbTipoDato.Enabled = False
            Else
                .Items.Add(ZNET.Variabili.TipiDatoVar.SINT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.USINT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.INT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.UINT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.DINT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.UDINT)
                .Items.Add(ZNET.Variabili.TipiDatoVar.REAL)
                ' STRING is offered only for the TWS4 family.
                If mTWS.IsTWS4_Family Then .Items.Add(ZNET.Variabili.TipiDatoVar.STRING)
                .Items.Add(ZNET.Variabili.TipiDatoVar.TIME)
            End If
            ' Going from no selection to index 0 raises SelectedIndexChanged, which sets up the
            ' length box and the OK button for the default type.
            .SelectedIndex = 0
        End With

        Me.txtOffset.Value = 0
    End Sub

    Private Sub save()
        ' Aligns the offset before it is read, so a two-register type never starts from an even
        ' typed offset.
        Me.checkOffset()
        Dim offset As Integer = Decimal.ToInt32(Me.txtOffset.Value)
        Dim lunghezza As Integer = Decimal.ToInt32(Me.txtLunghezza.Value)
        ' The register count of one variable; in a series it spaces each offset after the previous
        ' one.
        Dim numSlot As Integer = ZNET.Variabili.Functions.GetNumeroRegistri(Me.getTipoDato(), lunghezza)

        If Me.chkMultiple.Checked Then
            Dim indice As Integer
            Dim da As Integer = Decimal.ToInt32(Me.nudDa.Value)
            Dim a As Integer = Decimal.ToInt32(Me.nudA.Value)
            Dim v As ZNET.Variabili.Variable

            ' Example: base "T", Da 1, A 3, digits 2, suffix "_x" gives T01_x, T02_x, T03_x; with
            ' a typed offset 5 and numSlot 2, the second takes the larger of mTWS's free offset
            ' and 7.
            For indice = da To a
                v = New ZNET.Variabili.Variable
                With v
                    .TipoRegistro = 4
                    .TipoDato = Me.getTipoDato()
                    .Lunghezza = lunghezza
                    .InitialValue = Me.txtInitialValue.Text
                    .Descrizione = Me.txtDescrizione.Text
                    .UdM = Me.txtUdm.Text
                    .IsOPC = Me.chkOPC.Checked
                    .Retain = Me.chkRetain.Checked
                    .Enabled = True
                    .Nome = Me.txtNome.Text & indice.ToString().PadLeft(Me.nudCifre.Value, "0"c) & Me.txtNomeSuff.Text
                    ' Only the first variable of the series uses the offset typed in the form.
                    ' Each later one takes the offset from mTWS or, if larger, the slot right after
                    ' the previous variable of the series when that one has an offset.
                    If indice <> da Then offset = Math.Max(mTWS.GetNewOffsetIndex(v.TipoDato, lunghezza), If(offset > 0, offset + numSlot, 0))
                    .Offset = offset
                    .NumRegistro = .Offset
                End With
                Me.VariabiliNuove.Add(v)
            Next
        Else
            ' A single variable keeps the typed offset exactly as it was aligned by checkOffset.
            Dim v As New ZNET.Variabili.Variable
            With v
                .TipoRegistro = 4
                .TipoDato = Me.getTipoDato()
                .Lunghezza = Decimal.ToInt32(Me.txtLunghezza.Value)
                .InitialValue = Me.txtInitialValue.Text
                .Descrizione = Me.txtDescrizione.Text
                .UdM = Me.txtUdm.Text
                .IsOPC = Me.chkOPC.Checked
                .Retain = Me.chkRetain.Checked
                .Enabled = True
                .Nome = Me.txtNome.Text
                .Offset = offset
                .NumRegistro = .Offset
            End With
            Me.VariabiliNuove.Add(v)
        End If
    End Sub

    ''' <summary>
    ''' Handles both the base-name and suffix boxes. Each box shows its own error message, but isOK
    ''' checks only the base name and the initial value.
    ''' </summary>
    Private Sub validazione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtNomeSuff.TextChanged
        Dim ctrl As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
        If ctrl.IsValid Then
            Me.mEP.SetError(ctrl, String.Empty)
        Else
            Me.mEP.SetError(ctrl, ctrl.GetErrorMessage())
        End If
        Me.btnOK.Enabled = Me.isOK()
    End Sub

    Private Function isOK() As Boolean
        Return Me.txtNome.IsValid AndAlso Me.isInitialValueOK()
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' save runs before DialogResult is set, so VariabiliNuove is already filled when the caller
    ''' sees OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The suffix, range and digit controls only matter when a series is created.
    ''' </summary>
    Private Sub chkMultiple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiple.CheckedChanged
        Me.txtNomeSuff.Visible = Me.chkMultiple.Checked
        Me.lblMeno.Visible = Me.chkMultiple.Checked
        Me.nudA.Enabled = Me.chkMultiple.Checked
        Me.nudCifre.Enabled = Me.chkMultiple.Checked
        Me.nudDa.Enabled = Me.chkMultiple.Checked
    End Sub

    ''' <summary>
    ''' Keeps Da &lt;= A: with A at 3, raising Da to 5 pulls A up to 5.
    ''' </summary>
    Private Sub nudDa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDa.ValueChanged
        If Me.nudA.Value < Me.nudDa.Value Then Me.nudA.Value = Me.nudDa.Value
    End Sub

    ''' <summary>
    ''' The mirror rule: lowering A below Da pulls Da down with it.
    ''' </summary>
    Private Sub nudA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudA.ValueChanged
        If Me.nudA.Value < Me.nudDa.Value Then Me.nudDa.Value = Me.nudA.Value
    End Sub

    ''' <summary>
    ''' The offset can be edited only when OPC is on. Turning OPC on clears Retain and proposes
    ''' mTWS's next free offset for the current type and length. Turning it off resets the offset to
    ''' 0, and checkOffset then leaves it unchanged because the box is disabled.
    ''' </summary>
    Private Sub chkOPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOPC.CheckedChanged
        Dim tipoDato As ZNET.Variabili.TipiDatoVar = CType(Me.cmbTipoDato.SelectedItem, ZNET.Variabili.TipiDatoVar)
        If Me.chkOPC.Checked Then
            Me.chkRetain.Checked = False
            Me.txtOffset.SetValue(Me.mTWS.GetNewOffsetIndex(tipoDato, Decimal.ToInt32(Me.txtLunghezza.Value)))
        Else
            Me.txtOffset.SetValue(0)
        End If
        Me.txtOffset.Enabled = Me.chkOPC.Checked
        Me.checkOffset()
    End Sub

    ''' <summary>
    ''' On TWS5, Retain and OPC exclude each other both ways; on other models only turning OPC on
    ''' clears Retain.
    ''' </summary>
    Private Sub chkRetain_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRetain.CheckedChanged
        If Me.mTWS.IsTWS5 AndAlso Me.chkRetain.Checked Then
            Me.chkOPC.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only while the offset box is enabled. For a type that needs two registers it turns an
    ''' even offset into the next odd one, so 4 becomes 5 and 5 stays 5. The length is passed
    ''' because GetNumeroRegistri takes it.
    ''' </summary>
    Private Sub checkOffset()
        Dim numCifre As Integer = Decimal.ToInt32(Me.txtLunghezza.Value)
        If Me.txtOffset.Enabled AndAlso ZNET.Variabili.Functions.GetNumeroRegistri(Me.getTipoDato(), numCifre) = 2 Then 'le variabili di tipo REAL occupano due slot
            If (Decimal.ToInt32(Me.txtOffset.Value) Mod 2) = 0 Then 'se l'offset è pari lo incremento
                Me.txtOffset.Value += 1
            End If
        End If
    End Sub

    Private Function getTipoDato() As ZNET.Variabili.TipiDatoVar
        Return CType(Me.cmbTipoDato.SelectedItem, ZNET.Variabili.TipiDatoVar)
    End Function

    ''' <summary>
    ''' Also aligns an offset the user typed in by hand, once focus leaves the box.
    ''' </summary>
    Private Sub doCheckOffset(ByVal sender As Object, ByVal e As EventArgs) Handles txtOffset.Leave
        Me.checkOffset()
    End Sub

    ''' <summary>
    ''' Length can be edited only for STRING, defaulting to 255 with a minimum of 2; other types
    ''' force it to 0.
    ''' </summary>
    Private Sub cmbTipoDato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoDato.SelectedIndexChanged
        checkOffset()
        Me.txtLunghezza.Enabled = Me.getTipoDato() = ZNET.Variabili.TipiDatoVar.STRING
        If Not Me.txtLunghezza.Enabled Then
            Me.txtLunghezza.Minimum = 0
            Me.txtLunghezza.Value = 0
        Else
            Me.txtLunghezza.Minimum = 2
            Me.txtLunghezza.Value = 255
        End If
        Me.btnOK.Enabled = Me.isOK()
    End Sub

    Private Sub txtInitialValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInitialValue.TextChanged
        Me.btnOK.Enabled = Me.isOK()
    End Sub

    ''' <summary>
    ''' Clears the previous message first, so a stale error does not remain once the value becomes
    ''' valid.
    ''' </summary>
    Private Function isInitialValueOK() As Boolean
        Me.mEP.SetError(Me.txtInitialValue, String.Empty)
        Dim tipoDato As ZNET.Variabili.TipiDatoVar = Me.getTipoDato()
        Dim initialValue As String = Me.txtInitialValue.Text
        Dim lunghezza As Integer = Decimal.ToInt32(Me.txtLunghezza.Value)
        ' The check depends on the current type and length, so the same text can pass for one type
        ' and fail for another.
        Dim res As Boolean = ZNET.Variabili.Variable.IsInitialValueOK(initialValue, tipoDato, lunghezza)
        If res Then
            If tipoDato = ZNET.Variabili.TipiDatoVar.STRING Then Me.txtInitialValue.Text = initialValue
        Else
            Me.mEP.SetError(Me.txtInitialValue, "Valore iniziale non corretto!")
        End If
        Return res
    End Function

    ''' <summary>
    ''' The length takes part in the initial-value check, so changing it re-evaluates whether OK is
    ''' allowed.
    ''' </summary>
    Private Sub txtLunghezza_ValueChanged(sender As Object, e As EventArgs) Handles txtLunghezza.ValueChanged
        Me.btnOK.Enabled = Me.isOK()
    End Sub
End Class
End Namespace
