''' <summary>
''' A user control that edits the call-on-alarm settings held in the AllarmiRTU section of a TWS
''' object. TwsToCtl keeps the TWS reference and fills the fields from it. CtlToTws writes the
''' fields back into that same object, so TwsToCtl must run first. Every field change updates the
''' error marks and raises this control's TextChanged, so the host can re-read IsOK.
''' </summary>
Public Class ctlChiamataSuAllarme

#Region " TWS "

    '------------------------------------------------------------------------------
    ' TWS
    '------------------------------------------------------------------------------
    Private mTWS As TWS

#End Region

#Region " Inizializzazioni "

    '------------------------------------------------------------------------------
    ' Inizializzazioni
    '------------------------------------------------------------------------------
    Dim initOK As Boolean = False

    ''' <summary>
    ''' Created with this control as its container; the change handler uses it to show or clear each
    ''' text box's validation message.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

#End Region

#Region " IsOK "

    Public ReadOnly Property IsOK() As Boolean
        Get
            ' In the designer every field counts as valid, so the control can be laid out without
            ' data.
            If Me.DesignMode Then Return True

            Dim TempOK As Boolean
            ' Validity comes from each text box's own rule; the timeout field is not part of this
            ' check.
            TempOK = txtNumTelServer.IsValid AndAlso _
                     txtUserCSA.IsValid AndAlso _
                     txtPasswordCSA.IsValid AndAlso _
                     txtStringaModemCSA.IsValid AndAlso _
                     txtIndirizzoChiamante.IsValid

            ' The call-on-alarm checkbox is offered only when all five text fields are non-empty,
            ' so the option cannot be switched on while a field is blank.
            If (txtNumTelServer.Text.Length > 0) AndAlso _
               (txtUserCSA.Text.Length > 0) AndAlso _
               (txtPasswordCSA.Text.Length > 0) AndAlso _
               (txtStringaModemCSA.Text.Length > 0) AndAlso _
               (txtIndirizzoChiamante.Text.Length > 0) Then
                Me.chkCSA.Enabled = True
            Else
                Me.chkCSA.Enabled = False
                ' If the box was checked, unchecking it raises CheckedChanged, which reaches the
                ' change handler and raises TextChanged. Reading IsOK can therefore fire that
                ' event.
                Me.chkCSA.Checked = False
            End If

            Return TempOK

        End Get
    End Property

#End Region

#Region " Metodi "

    '------------------------------------------------------------------------------
    ' TwsToCtl / CtlToTWS
    '------------------------------------------------------------------------------
    Public Sub TwsToCtl(ByVal T As TWS)
        ' Skipped in the designer, where no TWS object is supplied.
        If Me.DesignMode Then Exit Sub

        '-------------------------------------------------------------------------------------
        ' Variabili
        '-------------------------------------------------------------------------------------
        mTWS = T

        '-------------------------------------------------------------------------------------
        ' Standard INPUT
        '-------------------------------------------------------------------------------------
        With mTWS.AllarmiRTU
            txtNumTelServer.Text = .NumTelServer
            txtUserCSA.Text = .UtenteCSA
            txtPasswordCSA.Text = .PasswordCSA
            txtStringaModemCSA.Text = .StringaModemCSA
            txtIndirizzoChiamante.Text = .IndirizzoTCPChiamante
            Landador.Extensions.SetValue(txtTimeoutCSA, .TimeoutCSA)
            chkCSA.Checked = .ChiamataSuAllarme
        End With

    End Sub
    Public Sub CtlToTws()
        If Me.DesignMode Then Exit Sub

        '-------------------------------------------------------------------------------------
        ' Standard OUTPUT
        '-------------------------------------------------------------------------------------
        With mTWS.AllarmiRTU
            ' Every value is copied back as shown, even when IsOK is false; checking validity
            ' first is left to the caller.
            .ChiamataSuAllarme = chkCSA.Checked
            .NumTelServer = txtNumTelServer.Text
            .UtenteCSA = txtUserCSA.Text
            .PasswordCSA = txtPasswordCSA.Text
            .StringaModemCSA = txtStringaModemCSA.Text
            .IndirizzoTCPChiamante = txtIndirizzoChiamante.Text
            .TimeoutCSA = Convert.ToInt32(txtTimeoutCSA.Value)
        End With

    End Sub

#End Region

#Region " Eventi "

    Private Sub nodificato(ByVal sender As Object, ByVal e As EventArgs) _
                            Handles txtNumTelServer.TextChanged, _
                            chkCSA.CheckedChanged, _
                                txtPasswordCSA.TextChanged, _
                                txtIndirizzoChiamante.TextChanged, _
                                txtTimeoutCSA.ValueChanged, _
                                txtUserCSA.TextChanged, _
                                txtStringaModemCSA.TextChanged

        If Me.DesignMode Then Exit Sub

        ' Only the regex text boxes carry error marks; the checkbox and the timeout field go
        ' straight to the notification below.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim rxtb As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If rxtb.IsValid = True Then
                ' An empty message removes the error icon from the field.
                Me.EP.SetError(rxtb, "")
            Else
                Me.EP.SetError(rxtb, rxtb.GetErrorMessage)
            End If
        End If

        ' Forwards every field change as one TextChanged event on the whole control.
        Me.OnTextChanged(e)

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

End Class
