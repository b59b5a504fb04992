''' <summary>
''' A user control for editing a TWS object's SMS command settings. TwsToCtl stores the object's
''' CmdSMS and loads its values into the fields, and CtlToTws writes the fields back into that same
''' CmdSMS, so TwsToCtl must be called first. Each field edit updates the error marker on the code
''' box and passes the change on to the host by raising TextChanged. In the designer, every routine
''' returns at once.
''' </summary>
Public Class ctlSMSCommon

#Region " Dichiarazioni "

    Dim mTWS As TWS
    Dim mCmdSMS As TWS.CmdSMS
    Dim initOK As Boolean = False
    ''' <summary>
    ''' One error marker shared by both change handlers, so the code box shows a single message.
    ''' </summary>
    Dim EP As ErrorProvider = New ErrorProvider(Me)

#End Region

#Region " Proprietà "

    Public ReadOnly Property IsOK() As Boolean
        Get
            If Me.DesignMode Then Return True
            ' Only the code box decides validity; the interval and checkboxes are never checked
            ' here.
            Return txtCodice.IsValid
        End Get
    End Property

#End Region

#Region " Routine "

    Public Sub TwsToCtl(ByVal t As TWS)
        If Me.DesignMode Then Return
        init()
        mTWS = t
        mCmdSMS = mTWS.ComandiSMS
        With mCmdSMS
            txtCodice.Text = .Codice
            Landador.Extensions.SetValue(txtIntervalloRichieste, .IntervalloRichieste)
            chkEnabled.Checked = .AbilitazioneCmd
            chkEnabledStati.Checked = .AbilitazioneStati
            chkDebugON.Checked = .IsDebug
        End With
    End Sub

    Public Sub CtlToTws()
        If Me.DesignMode Then Return
        With mCmdSMS
            .AbilitazioneCmd = chkEnabled.Checked
            .AbilitazioneStati = chkEnabledStati.Checked
            .IsDebug = chkDebugON.Checked
            .Codice = txtCodice.Text
            ' Decimal.ToInt32 drops any fraction, so 2.9 becomes 2.
            .IntervalloRichieste = Decimal.ToInt32(txtIntervalloRichieste.Value)
        End With
    End Sub

#End Region

#Region " Eventi "

    Private Sub Modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtIntervalloRichieste.ValueChanged, txtCodice.TextChanged, chkEnabledStati.CheckedChanged, chkEnabled.CheckedChanged, chkDebugON.CheckedChanged
        If Me.DesignMode Then Return
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = sender
            If txt.IsValid Then
                EP.SetError(txt, String.Empty)
            Else
                EP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        If sender Is txtCodice Then
            ' A code that matches the pattern can still be empty, so length is also required
            ' before enabling either checkbox.
            Dim b As Boolean = txtCodice.IsValid AndAlso txtCodice.Text.Length > 0
            chkEnabled.Enabled = b
            chkEnabledStati.Enabled = b
            If Not b Then
                chkEnabled.Checked = False
                chkEnabledStati.Checked = False
            End If
        End If
        ' Raising TextChanged lets the host notice any field change, checkboxes included.
        OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' txtCodice.TextChanged is also handled by Modificato, so both handlers set the same error
    ''' marker.
    ''' </summary>
    Private Sub txtCodice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodice.TextChanged
        If Me.DesignMode Then Return
        If txtCodice.IsValid AndAlso txtCodice.Text.Length = 0 Then chkEnabled.Checked = False
        Dim txt As Landador.Controlli.RegExTextBox2 = sender
        If txt.IsValid Then
            EP.SetError(txt, "")
        Else
            EP.SetError(txt, txt.GetErrorMessage)
        End If
    End Sub

    Private Sub init()
        If Me.DesignMode Then Return
        ' The flag makes init do its work once, whether Load or TwsToCtl reaches it first.
        If initOK Then Return
        initOK = True
    End Sub

    Private Sub Closing()
        If Me.DesignMode Then Return
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub

#End Region

End Class
