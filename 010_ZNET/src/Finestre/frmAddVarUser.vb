' Lets the user define one Modbus variable, or a numbered run of them, and collects the results in
' VariabiliNuove for the caller to read after the dialog closes with OK. Load fills the
' register-type and data-type lists, then choosing a register type locks or unlocks the input flag
' and data-type controls. Name validation drives the OK button. On OK, save builds Variable
' objects from the controls before the dialog result is set. In multiple mode, each variable's
' register address is spaced by the register count of the chosen data type.
Imports Landador.Extensions
Imports ZNET.Modbus

Namespace Finestre
Public Class frmAddVarUser
    ''' <summary>
    ''' Filled only by save, so it holds nothing unless OK was pressed.
    ''' </summary>
    Public VariabiliNuove As Variabili.Variables
    Private mTWS As TWS
    ''' <summary>
    ''' Created with the form as its container; it marks invalid name boxes.
    ''' </summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)

    Public Sub New(ByVal t As TWS)
        InitializeComponent()
        Me.mTWS = t
        Me.VariabiliNuove = New Variabili.Variables(Variabili.VariableType.Modules, mTWS)
    End Sub

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
        init()
    End Sub

    Private Sub init()
        With cmbTipoRegistro.Items
            For Each x In Config.Tabelle.ModbusType
                .Add(x.Nome)
            Next
        End With
        'Add data Type
        Variabili.Functions.AddDataType(cmbTipoDato, False)
        ' Setting the index fires cmbTipoRegistro_SelectedIndexChanged, which sets up the
        ' data-type and input controls for that register type.
        cmbTipoRegistro.SelectedIndex = 2
        txtIndirizzo.Value = 1
    End Sub

    Private Sub save()
        If chkMultiple.Checked Then
            ' The range da..a is inclusive, and the two range handlers keep da <= a.
            Dim da As Integer = Me.nudDa.IntegerValue
            Dim a As Integer = Me.nudA.IntegerValue
            Dim mCifreNomeVar As Integer = Me.nudCifre.IntegerValue
            Dim mNumRegIniziale As Integer = Me.txtIndirizzo.IntegerValue
            Dim mTipoReg As Integer = DriverModbus.IndexToTipoVarModbus(Me.cmbTipoRegistro.SelectedIndex)
            Dim mTipoVar As Variabili.TipiDatoVar = DirectCast(Me.cmbTipoDato.SelectedItem, Variabili.TipiDatoVar)
            ' NumReg is how many registers one variable of this data type takes, so consecutive
            ' variables do not overlap.
            Dim NumReg As Integer = Variabili.Functions.GetNumeroRegistri(mTipoVar, 2)
            For i = da To a
                Dim v As New Variabili.Variable
                With v
                    .TipoRegistro = mTipoReg
                    .TipoDato = mTipoVar
                    .Descrizione = Me.txtDescrizione.Text
                    If Me.chkIsInput.Checked Then
                        .TipoIO = Variabili.TypeIO.In
                    Else
                        .TipoIO = Variabili.TypeIO.Out
                    End If
                    .Enabled = True
                    ' The index is zero-padded to nudCifre digits, e.g. prefix "T", i=7, 3 digits,
                    ' suffix "_x" gives "T007_x".
                    .Nome = Me.txtNome.Text & i.ToString.PadLeft(mCifreNomeVar, "0") & Me.txtNomeSuff.Text
                    ' Addresses grow from the start address by NumReg per step, e.g. start 100,
                    ' NumReg 2, da 5, i 7 gives 100 + 2*2 = 104.
                    .NumRegistro = mNumRegIniziale + (NumReg * (i - da))
                End With
                VariabiliNuove.Add(v)
            Next

        Else
            Dim v As New Variabili.Variable
            With v
                .TipoRegistro = DriverModbus.IndexToTipoVarModbus(Me.cmbTipoRegistro.SelectedIndex)
                ' Single mode uses the address as entered, with no suffix or index added to the
                ' name.
                .NumRegistro = Decimal.ToInt32(Me.txtIndirizzo.Value)
                .TipoDato = Me.cmbTipoDato.SelectedItem
                .Descrizione = Me.txtDescrizione.Text
                If Me.chkIsInput.Checked Then
                    .TipoIO = Variabili.TypeIO.In
                Else
                    .TipoIO = Variabili.TypeIO.Out
                End If
                .Enabled = True
                .Nome = Me.txtNome.Text
            End With
            VariabiliNuove.Add(v)
        End If
    End Sub

    Private Sub ValidazioneNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtNomeSuff.TextChanged
        ' The direct cast relies on this handler being attached only to the two name text boxes.
        Dim ctrl As Landador.Controlli.RegExTextBox2 = sender
        If ctrl.IsValid Then
            mEP.SetError(ctrl, "")
        Else
            mEP.SetError(ctrl, ctrl.GetErrorMessage)
        End If
        ' Only txtNome decides whether OK is enabled; an invalid suffix shows an error but does
        ' not block saving.
        btnOK.Enabled = isOK()
    End Sub

    Private Function isOK() As Boolean
        Return txtNome.IsValid
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' save runs before the result is set, so VariabiliNuove is complete when the caller sees
        ' OK.
        save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub chkMultiple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiple.CheckedChanged
        Me.txtNomeSuff.Visible = chkMultiple.Checked
        Me.lblMeno.Visible = chkMultiple.Checked
        Me.nudA.Enabled = chkMultiple.Checked
        Me.nudCifre.Enabled = chkMultiple.Checked
        Me.nudDa.Enabled = chkMultiple.Checked
    End Sub
    Private Sub nudDa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDa.ValueChanged
        ' Each range handler moves the other bound to keep da <= a; the reset changes nothing
        ' more, so the handlers do not loop.
        If Me.nudA.Value < Me.nudDa.Value Then Me.nudA.Value = Me.nudDa.Value
    End Sub

    Private Sub nudA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudA.ValueChanged
        If Me.nudA.Value < Me.nudDa.Value Then Me.nudDa.Value = Me.nudA.Value
    End Sub

    Private Sub cmbTipoRegistro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoRegistro.SelectedIndexChanged
        ' Calls the helper used by init, passing True only when the register-type index is 0 or 1.
        ZNET.Variabili.Functions.AddDataType(Me.cmbTipoDato, Not (Me.cmbTipoRegistro.SelectedIndex > 1))
        Select Case DriverModbus.IndexToTipoVarModbus(Me.cmbTipoRegistro.SelectedIndex)
            Case TipoVariabiliModbus.DiscreteInput
                Me.chkIsInput.Checked = True
                Me.chkIsInput.Enabled = False
                Me.cmbTipoDato.Enabled = False
                ' These register types allow only the first data type, so the choice is forced and
                ' locked.
                Me.cmbTipoDato.SelectedIndex = 0
            Case TipoVariabiliModbus.modbusOutputCoil
                Me.chkIsInput.Enabled = True
                Me.cmbTipoDato.Enabled = False
                Me.cmbTipoDato.SelectedIndex = 0
            Case TipoVariabiliModbus.InputRegister
                Me.chkIsInput.Checked = True
                Me.chkIsInput.Enabled = False
                Me.cmbTipoDato.Enabled = True
            Case TipoVariabiliModbus.modbusOutputRegister
                Me.chkIsInput.Enabled = True
                Me.cmbTipoDato.Enabled = True
        End Select
    End Sub
End Class
End Namespace
