' Provides a user control for editing the SMS command settings held by a TWS object. TwsToCtl
' copies the TWS's ComandiSMS values into the text boxes and into three child state controls
' (indexes 0, 1 and 2), and CtlToTws writes the edited values back into that same ComandiSMS
' object. TwsToCtl must run before CtlToTws, because mCmdSMS is only set there. Each edit passes
' through Modificato, which marks invalid fields and re-raises the change as this control's
' TextChanged.
Imports Landador.Controlli

Public Class ctlSMSStati

    Private mTWS As TWS
    ''' <summary>
    ''' The ComandiSMS object of mTWS, kept so that CtlToTws writes straight into it.
    ''' </summary>
    Private mCmdSMS As TWS.CmdSMS

    Private initOK As Boolean = False
    Private EP As New ErrorProvider(Me)
#Region " Public Interface "

    ''' <summary>
    ''' The checks short-circuit, so once one fails the rest are skipped; in design mode this always
    ''' reports valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean
        Get
            If Me.DesignMode Then Return True
            Dim ret As Boolean = True
            If ret Then ret = CtlStatoSMS1.IsOK
            If ret Then ret = CtlStatoSMS2.IsOK
            If ret Then ret = CtlStatoSMS3.IsOK
            If ret Then ret = Me.txtCentroServiziSMS.IsValid
            If ret Then ret = Me.txtNomeImpianto.IsValid
            Return ret
        End Get
    End Property

    Public Sub TwsToCtl(ByVal t As TWS)
        If Me.DesignMode Then Return
        Me.init()
        mTWS = t
        mCmdSMS = mTWS.ComandiSMS
        With mCmdSMS
            Me.txtNomeImpianto.Text = .NomeImpianto
            Me.txtCentroServiziSMS.Text = .CentroServiziSMS
            Landador.Extensions.SetValue(Me.txtTimeoutSMS, .TimeoutSMS)
            Landador.Extensions.SetValue(Me.txtTimeoutSMSMax, .TimeoutSMSMax)
            Landador.Extensions.SetValue(Me.txtRetrySMS, .RetrySMS)
            ' TimeSeparazione is held in seconds but edited in minutes. Decimal.Divide keeps any
            ' fraction, so 150 s shows as 2.5 and is saved back as 150.
            Landador.Extensions.SetValue(Me.txtTimeSeparazione, Decimal.Divide(.TimeSeparazione, 60))
            ' Stati SMS
            Me.CtlStatoSMS1.ToCtl(mTWS, 0)
            Me.CtlStatoSMS2.ToCtl(mTWS, 1)
            Me.CtlStatoSMS3.ToCtl(mTWS, 2)

        End With
    End Sub

    Public Sub CtlToTws()
        If Me.DesignMode Then Return

        With mCmdSMS
            .NomeImpianto = Me.txtNomeImpianto.Text
            .CentroServiziSMS = Me.txtCentroServiziSMS.Text
            .TimeoutSMS = Convert.ToInt32(Me.txtTimeoutSMS.Value)
            .TimeoutSMSMax = Convert.ToInt32(Me.txtTimeoutSMSMax.Value)
            .RetrySMS = Convert.ToInt32(Me.txtRetrySMS.Value)
            ' Convert.ToInt32 rounds the product to the nearest integer, so 2.51 minutes becomes
            ' 150.6 and is saved as 151 seconds.
            .TimeSeparazione = Convert.ToInt32(Me.txtTimeSeparazione.Value * 60)
            Me.CtlStatoSMS1.FromCtl()
            Me.CtlStatoSMS2.FromCtl()
            Me.CtlStatoSMS3.FromCtl()
        End With
    End Sub

    Private Sub Modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        txtCentroServiziSMS.TextChanged, _
        txtNomeImpianto.TextChanged, _
        txtTimeoutSMS.ValueChanged, _
        txtTimeoutSMSMax.ValueChanged, _
        txtTimeSeparazione.ValueChanged, _
        txtRetrySMS.ValueChanged, _
        CtlStatoSMS1.TextChanged, _
        CtlStatoSMS2.TextChanged, _
        CtlStatoSMS3.TextChanged


        If Me.DesignMode Then Return
        ' Only RegExTextBox2 senders get an error icon, and passing an empty message clears it.
        ' Other senders just forward the change.
        If TypeOf sender Is RegExTextBox2 Then
            Dim txt As RegExTextBox2 = sender
            If txt.IsValid Then
                EP.SetError(txt, "")
            Else
                EP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        ' Re-raising the event lets a container watch one event for any edit inside this control.
        Me.OnTextChanged(e)
    End Sub
#End Region

    Private Sub init()
        If Me.DesignMode Then Return
        ' The initOK flag makes init run only once, although both Load and TwsToCtl call it.
        If initOK Then Return
        initOK = True

    End Sub

    Private Sub Closing()
        If Me.DesignMode Then Return
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.init()
    End Sub

End Class
