' Edits the SMS alarm settings held in a TWS object's AllarmiRTU section: plant name, service
' centre, timeouts, retries, separation time, SMS format, debug flag, and eight groups that each
' have numbers, an enable flag and a description. TwsToCtl copies those values into the controls
' and keeps the TWS reference. CtlToTws writes the controls back into that same object, so
' TwsToCtl must run first. IsOK checks the text fields, and any edit is passed on as this
' control's TextChanged so the host can track changes.
Imports System.Math
Imports Landador.Utility
Imports Landador.Controlli
Public Class ctlSMSAlarm
    Private mTWS As TWS
    ''' <summary>
    ''' Set by init so the format combo is bound only once, whether Load or TwsToCtl runs first.
    ''' </summary>
    Private initOK As Boolean = False

    ''' <summary>
    ''' Shows the validation message beside each RegExTextBox2 that fails its check.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

    ReadOnly Property IsOK() As Boolean
        Get
            If Me.DesignMode Then Return True
            ' OK is computed before the ControllaSMS calls, so unchecking a group does not change
            ' the result. Reading the property still has a side effect: any enabled group whose
            ' numbers field is empty gets unchecked. The description fields are not checked.
            Dim OK As Boolean = txtCentroServiziSMS.IsValid AndAlso txtNomeImpianto.IsValid AndAlso _
                        txtNumeriSMS1.IsValid AndAlso txtNumeriSMS2.IsValid AndAlso txtNumeriSMS3.IsValid AndAlso _
                        txtNumeriSMS4.IsValid AndAlso txtNumeriSMS5.IsValid AndAlso txtNumeriSMS6.IsValid AndAlso _
                        txtNumeriSMS7.IsValid AndAlso txtNumeriSMS8.IsValid
            ControllaSMS(chkSMS1, txtNumeriSMS1)
            ControllaSMS(chkSMS2, txtNumeriSMS2)
            ControllaSMS(chkSMS3, txtNumeriSMS3)
            ControllaSMS(chkSMS4, txtNumeriSMS4)
            ControllaSMS(chkSMS5, txtNumeriSMS5)
            ControllaSMS(chkSMS6, txtNumeriSMS6)
            ControllaSMS(chkSMS7, txtNumeriSMS7)
            ControllaSMS(chkSMS8, txtNumeriSMS8)

            Return OK
        End Get
    End Property


    Sub TwsToCtl(ByVal t As TWS)
        If Me.DesignMode Then Exit Sub
        ' Binds the combo before SelectedValue is assigned below, so the list already holds its
        ' items.
        init()
        mTWS = t
        With mTWS.AllarmiRTU
            txtNomeImpianto.Text = .NomeImpianto
            txtCentroServiziSMS.Text = .CentroServiziSMS
            Landador.Extensions.SetValue(txtTimeoutSMS, .TimeoutSMS)
            Landador.Extensions.SetValue(txtTimeoutSMSMax, .TimeoutSMSMax)
            Landador.Extensions.SetValue(txtRetrySMS, .RetrySMS)
            ' TimeSeparazione is held in seconds but shown in minutes, e.g. 90 becomes 1.5.
            Landador.Extensions.SetValue(txtTimeSeparazione, Decimal.Divide(.TimeSeparazione, 60))
            cmbFormatoSMS.SelectedValue = .FormatoSMS
            chkDebugON.Checked = .DebugON
            ' Array indexes 0 to 7 map to controls 1 to 8. Each assignment also fires modificato.
            txtNumeriSMS1.Text = .NumeriSMS(0)
            txtNumeriSMS2.Text = .NumeriSMS(1)
            txtNumeriSMS3.Text = .NumeriSMS(2)
            txtNumeriSMS4.Text = .NumeriSMS(3)
            txtNumeriSMS5.Text = .NumeriSMS(4)
            txtNumeriSMS6.Text = .NumeriSMS(5)
            txtNumeriSMS7.Text = .NumeriSMS(6)
            txtNumeriSMS8.Text = .NumeriSMS(7)
            chkSMS1.Checked = .SMS(0)
            chkSMS2.Checked = .SMS(1)
            chkSMS3.Checked = .SMS(2)
            chkSMS4.Checked = .SMS(3)
            chkSMS5.Checked = .SMS(4)
            chkSMS6.Checked = .SMS(5)
            chkSMS7.Checked = .SMS(6)
            chkSMS8.Checked = .SMS(7)
            'descrizione gruppi
            txtDesc1.Text = .DescGruppo(0)
            txtDesc2.Text = .DescGruppo(1)
            txtDesc3.Text = .DescGruppo(2)
            txtDesc4.Text = .DescGruppo(3)
            txtDesc5.Text = .DescGruppo(4)
            txtDesc6.Text = .DescGruppo(5)
            txtDesc7.Text = .DescGruppo(6)
            txtDesc8.Text = .DescGruppo(7)
        End With

    End Sub

    Sub CtlToTws()
        If Me.DesignMode Then Exit Sub
        ' mTWS is only set by TwsToCtl, so calling this first dereferences Nothing.
        With mTWS.AllarmiRTU
            .NomeImpianto = txtNomeImpianto.Text
            .CentroServiziSMS = txtCentroServiziSMS.Text
            .TimeoutSMS = CInt(txtTimeoutSMS.Value)
            .TimeoutSMSMax = CInt(txtTimeoutSMSMax.Value)
            .RetrySMS = CInt(txtRetrySMS.Value)
            ' Converts minutes back to seconds: 1.5 gives 90. CInt rounds any fractional result to
            ' the nearest whole number.
            .TimeSeparazione = CInt(txtTimeSeparazione.Value * 60)
            .FormatoSMS = cmbFormatoSMS.SelectedValue
            .DebugON = chkDebugON.Checked
            .SMS(0) = chkSMS1.Checked
            .SMS(1) = chkSMS2.Checked
            .SMS(2) = chkSMS3.Checked
            .SMS(3) = chkSMS4.Checked
            .SMS(4) = chkSMS5.Checked
            .SMS(5) = chkSMS6.Checked
            .SMS(6) = chkSMS7.Checked
            .SMS(7) = chkSMS8.Checked
            .NumeriSMS(0) = txtNumeriSMS1.Text
            .NumeriSMS(1) = txtNumeriSMS2.Text
            .NumeriSMS(2) = txtNumeriSMS3.Text
            .NumeriSMS(3) = txtNumeriSMS4.Text
            .NumeriSMS(4) = txtNumeriSMS5.Text
            .NumeriSMS(5) = txtNumeriSMS6.Text
            .NumeriSMS(6) = txtNumeriSMS7.Text
            .NumeriSMS(7) = txtNumeriSMS8.Text
            'descrizione gruppi
            .DescGruppo(0) = txtDesc1.Text
            .DescGruppo(1) = txtDesc2.Text
            .DescGruppo(2) = txtDesc3.Text
            .DescGruppo(3) = txtDesc4.Text
            .DescGruppo(4) = txtDesc5.Text
            .DescGruppo(5) = txtDesc6.Text
            .DescGruppo(6) = txtDesc7.Text
            .DescGruppo(7) = txtDesc8.Text
        End With
    End Sub

    ''' <summary>
    ''' One handler shared by every editable field, checkbox and combo.
    ''' </summary>
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtNumeriSMS1.TextChanged, txtNumeriSMS2.TextChanged, txtNumeriSMS3.TextChanged, txtNumeriSMS4.TextChanged,
        txtNumeriSMS5.TextChanged, txtNumeriSMS6.TextChanged, txtNumeriSMS7.TextChanged, txtNumeriSMS8.TextChanged,
        chkSMS1.CheckedChanged, chkSMS2.CheckedChanged, chkSMS3.CheckedChanged, chkSMS4.CheckedChanged,
        chkSMS5.CheckedChanged, chkSMS6.CheckedChanged, chkSMS7.CheckedChanged, chkSMS8.CheckedChanged,
        txtDesc1.TextChanged, txtDesc2.TextChanged, txtDesc3.TextChanged, txtDesc4.TextChanged,
        txtDesc5.TextChanged, txtDesc6.TextChanged, txtDesc7.TextChanged, txtDesc8.TextChanged,
        txtCentroServiziSMS.TextChanged,
        txtNomeImpianto.TextChanged, txtTimeoutSMS.ValueChanged, txtTimeoutSMSMax.ValueChanged,
        txtRetrySMS.ValueChanged, txtTimeSeparazione.ValueChanged, txtTimeSeparazione.ValueChanged, _
        cmbFormatoSMS.SelectedIndexChanged, chkDebugON.CheckedChanged
        If Me.DesignMode Then Exit Sub
        ' Only RegExTextBox2 fields carry validation. An empty string removes the error icon.
        If TypeOf sender Is RegExTextBox2 Then
            Dim t As RegExTextBox2 = CType(sender, RegExTextBox2)
            If t.IsValid Then
                EP.SetError(t, String.Empty)
            Else
                EP.SetError(t, t.GetErrorMessage())
            End If
        End If
        ' Re-raises the edit as this control's own TextChanged, whatever kind of control changed.
        Me.OnTextChanged(e)

    End Sub
    Private Sub ControllaSMS(ByVal chk As CheckBox, ByVal txt As TextBox)
        ' A group with no numbers cannot stay enabled.
        If txt.Text.Length = 0 Then chk.Checked = False
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub

    Private Sub init()
        ' Skipped in the designer, and on any call after the first.
        If Me.DesignMode Or initOK Then Exit Sub
        initOK = True
        cmbFormatoSMS.DataSource = Config.TabLingua.FormatiSMS
    End Sub
End Class
