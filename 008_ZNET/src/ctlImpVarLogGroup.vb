' Edits one variable-log group, chosen by index, in the telecontrol settings of a TWS object. Init
' loads the group into the controls. Every edit raises this control's TextChanged so the container
' can react. fromFrm writes the controls back into the same group. Periodic and trigger sampling
' are kept mutually exclusive, and IsOK lets the container check the trigger variable before
' calling fromFrm.
Imports Landador.Extensions
Namespace Finestre
Public Class ctlImpVarLogGroup
    Private mTws As TWS
    Private mIndex As Integer
    Private mVarLogGroup As VarLogGroup
    ''' <summary>
    ''' Bound to this control; flags invalid inputs beside the offending field.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Public Sub Init(ByVal tws As TWS, ByVal index As Integer)
        mTws = tws
        mIndex = index
        mVarLogGroup = mTws.Telecontrollo.GruppoVarLog(mIndex)

        lblGruppoIndex.Text &= CStr(mIndex + 1)

        ' The combos must be filled before toFrm runs, because toFrm sets SelectedIndex straight
        ' from the stored separator values.
        cmbSeparatoreDecimale.Items.AddRange(VarLogGroup.SeparatoriDecimali)
        cmbSerapatoreCSV.Items.AddRange(VarLogGroup.SeparatoriCSV)

        toFrm()
    End Sub

    Private Sub toFrm()
        With mTws.Telecontrollo.GruppoVarLog(mIndex)
            chkPeriodic.Checked = .Periodic
            txtPeriodoCampionamento.SetValue(.PeriodoCamp)

            chkTrigger.Checked = .Trigger
            txtVariabileTrigger.Text = .TriggerVariable
            txtTriggerDelay.SetValue(.TriggerDelay)
            chkTriggerInverted.Checked = .TriggerInverted
            txtTriggerMaxSamples.SetValue(.TriggerMaxSamples)

            cmbSeparatoreDecimale.SelectedIndex = .SeparatoreDecimale
            cmbSerapatoreCSV.SelectedIndex = .SeparatoreCSV
        End With
    End Sub

    Public Sub fromFrm()
        With mTws.Telecontrollo.GruppoVarLog(mIndex)
            .Periodic = chkPeriodic.Checked
            ' Decimal.ToInt32 drops any fraction toward zero and throws OverflowException outside
            ' the Int32 range.
            .PeriodoCamp = Decimal.ToInt32(txtPeriodoCampionamento.Value)

            .Trigger = chkTrigger.Checked
            .TriggerVariable = txtVariabileTrigger.Text
            .TriggerDelay = Decimal.ToInt32(txtTriggerDelay.Value)
            .TriggerInverted = chkTriggerInverted.Checked
            .TriggerMaxSamples = Decimal.ToInt32(txtTriggerMaxSamples.Value)

            .SeparatoreDecimale = cmbSeparatoreDecimale.SelectedIndex
            .SeparatoreCSV = cmbSerapatoreCSV.SelectedIndex
        End With
    End Sub

    ''' <summary>
    ''' Only RegExTextBox2 senders get error highlighting; chkTriggerInverted just reports the
    ''' change.
    ''' </summary>
    Private Sub eventiValidazione(sender As Object, e As EventArgs) Handles txtTriggerDelay.TextChanged, txtTriggerMaxSamples.TextChanged, txtPeriodoCampionamento.TextChanged, chkTriggerInverted.CheckedChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim obj As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)

            'Se il campo non è valido lo evidenzio.
            If obj.IsValid Then
                mEP.SetError(obj, String.Empty)
            Else
                mEP.SetError(obj, obj.GetErrorMessage)
            End If
        End If

        modifica()
    End Sub

    Private Sub txtVariabileTrigger_TextChanged(sender As Object, e As EventArgs) Handles txtVariabileTrigger.TextChanged
        With txtVariabileTrigger
            'Se il campo non è valido lo evidenzio.
            If .IsValid OrElse Not .Enabled Then
                mEP.SetError(txtVariabileTrigger, String.Empty)
            Else
                mEP.SetError(txtVariabileTrigger, .GetErrorMessage)
            End If
        End With

        modifica()
    End Sub

    Public ReadOnly Property IsOK As Boolean
        Get
            ' True when trigger mode is off, or when it is on and the trigger variable passes
            ' validation.
            Return Not chkTrigger.Checked OrElse txtVariabileTrigger.IsValid
        End Get
    End Property

    Private Sub chkTrigger_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrigger.CheckedChanged
        'Per coerenza, se esistono trigger allora escludo input in modalita periodica
        If chkTrigger.Checked Then
            ' Unchecking chkPeriodic fires its handler, which clears chkTrigger only when periodic
            ' becomes checked, so the two handlers do not loop.
            chkPeriodic.Checked = False
        End If

        Dim enabled As Boolean = chkTrigger.Checked

        txtVariabileTrigger.Enabled = enabled
        txtVariabileTrigger.ZeroOrOne = Not enabled

        btnVariabileTrigger.Enabled = enabled
        txtTriggerDelay.Enabled = enabled
        chkTriggerInverted.Enabled = enabled
        txtTriggerMaxSamples.Enabled = enabled

        ' Re-runs the trigger-variable check, because its result depends on the Enabled value just
        ' set; that handler ignores its arguments.
        txtVariabileTrigger_TextChanged(Nothing, Nothing)

        modifica()
    End Sub

    Private Sub chkPeriodic_CheckedChanged(sender As Object, e As EventArgs) Handles chkPeriodic.CheckedChanged
        If chkPeriodic.Checked Then
            chkTrigger.Checked = False
        End If

        modifica()
    End Sub

    Private Sub modifica()
        ' Raising TextChanged is how this control reports any edit to its container.
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbSeparatoreDecimale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeparatoreDecimale.SelectedIndexChanged
        modifica()

        ' Both combos may not stay at index 0 together. For example, choosing decimal 0 while CSV
        ' is 0 moves CSV to 1; the CSV handler then sees 0 and 1 and changes nothing.
        If cmbSeparatoreDecimale.SelectedIndex = 0 AndAlso cmbSerapatoreCSV.SelectedIndex = 0 Then
            cmbSerapatoreCSV.SelectedIndex = 1 'Imposto automaticamente il separatore CSV a ";"
        End If
    End Sub

    Private Sub cmbSerapatoreCSV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSerapatoreCSV.SelectedIndexChanged
        modifica()

        If cmbSeparatoreDecimale.SelectedIndex = 0 AndAlso cmbSerapatoreCSV.SelectedIndex = 0 Then
            cmbSeparatoreDecimale.SelectedIndex = 1 'Imposto automaticamente il separatore decimale a ","
        End If
    End Sub

    Private Sub btnVariabileTrigger_Click(sender As Object, e As EventArgs) Handles btnVariabileTrigger.Click
        ' The picker opens only at run time. The Using block disposes it, and a cancelled choice
        ' leaves the text unchanged.
        If Not Me.DesignMode Then

            Using f As New Finestre.frmSceltaVar(mTws, False, True, False)
                If f.ShowDialog = DialogResult.OK Then
                    txtVariabileTrigger.Text = f.VariabileSelezionata
                End If
            End Using
        End If
    End Sub
End Class
End Namespace
