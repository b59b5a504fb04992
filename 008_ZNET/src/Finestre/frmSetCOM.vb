' A settings dialog that loads serial-port, TCP and command-delay settings from Config into its
' controls, tracks whether the user changed anything, and writes the values back. Load fills the
' three port selectors with the COM ports found free among 1 to 32, copies the Config values in,
' then clears the changed flag. Every watched edit sets that flag and refreshes the buttons. Apply
' copies the values back and saves them, and OK runs Apply and then closes.
Imports Landador.Extensions

Namespace Finestre
Public Class frmSetCOM

    ''' <summary>
    ''' Marks invalid RegExTextBox2 fields with their own error message.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Becomes True after any watched control changes. While it is False, Apply does nothing and
    ''' the Apply button stays disabled.
    ''' </summary>
    Private mModificato As Boolean

    ''' <summary>
    ''' May be Nothing. It is only read in Load, to decide whether the master panel is shown.
    ''' </summary>
    Private mTWS As TWS

    ''' <summary>
    ''' F1 opens the help topic named by the form's Tag. Tag must be set, or ToString throws.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
    End Sub


    Public Sub New(ByVal tws As TWS)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET

        ' Each port from 1 to 32 is probed once, and the free ones go to all three selectors, so
        ' they offer the same choices.
        For i As Integer = 1 To 32
            If Landador.DriverIO.RS232.IsPortAvailable(i) Then
                Me.ctlPsMaster.cmbPortaCOM.Items.Add(i)
                Me.ctlPsSlave.cmbPortaCOM.Items.Add(i)
                Me.ctlPsJackFrontale.cmbPortaCOM.Items.Add(i)
            End If
        Next

        Me.txtTimeoutTCP.Maximum = 60000

        Me.chkIsModbusTCP.Checked = Config.IsModbusTCP

        With Config.ParametriTcp
            Me.txtAddressTCP.Text = .Address
            Me.txtPortTCP.Value = .Port
            Me.txtTimeoutTCP.SetValue(.Timeout)
        End With

        ctlPsMaster.ToCtl(Config.ParametriPsMaster, True)
        ctlPsSlave.ToCtl(Config.ParametriPsSlave, True)
        ctlPsJackFrontale.ToCtl(Config.ParametriPsJack, False)

        Me.txtAttesaInvioComandi.Text = Config.AttesaInvioComandi.ToString
        ' Loading values into the controls fires validazione, which sets the flag. Resetting it
        ' here keeps simply opening the dialog from counting as an edit.
        mModificato = False
        statoPulsanti()

        ' With no TWS the master panel stays visible. Otherwise it is hidden for any project type
        ' other than ZNETIO, and gb4 and the form shrink by the panel's height to close the gap.
        If mTWS IsNot Nothing AndAlso mTWS.TipoProgetto <> Config.TipiProgetto.ZNETIO Then
            ctlPsMaster.Visible = False
            gb4.Top -= ctlPsMaster.Height
            Me.Height -= ctlPsMaster.Height

        End If

    End Sub

    Private Sub statoPulsanti()
        ' OK needs every listed check to pass. Apply also needs unsaved changes.
        btnOK.Enabled = Me.txtAttesaInvioComandi.IsValid AndAlso
                        ctlPsJackFrontale.IsOK AndAlso
                        ctlPsMaster.IsOK AndAlso
                        ctlPsSlave.IsOK AndAlso
                        Me.txtAddressTCP.IsValid
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Apply is called directly. If nothing changed, OK only closes the dialog.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(sender As Object, e As EventArgs) Handles btnApplica.Click
        If mModificato Then

            ' Parse relies on OK and Apply being enabled only while this field is valid.
            Config.AttesaInvioComandi = Integer.Parse(txtAttesaInvioComandi.Text)
            Config.IsModbusTCP = Me.chkIsModbusTCP.Checked

            With Config.ParametriTcp
                .Address = txtAddressTCP.Text
                .Port = Me.txtPortTCP.IntegerValue
                .Timeout = Me.txtTimeoutTCP.IntegerValue
            End With

            ctlPsSlave.FromCtl()
            ctlPsMaster.FromCtl()
            ctlPsJackFrontale.FromCtl()
            Config.SalvaImpostazioniGlobali()
            mModificato = False
            statoPulsanti()
        End If
    End Sub
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttesaInvioComandi.TextChanged,
                                                                                        ctlPsJackFrontale.TextChanged,
                                                                                        ctlPsMaster.TextChanged,
                                                                                        ctlPsSlave.TextChanged,
                                                                                        chkIsModbusTCP.CheckedChanged,
                                                                                        txtAddressTCP.TextChanged,
                                                                                        txtPortTCP.ValueChanged,
                                                                                        txtTimeoutTCP.ValueChanged
        ' Only RegExTextBox2 senders get an error mark. Any other control just sets the flag. For
        ' example, invalid text in txtAttesaInvioComandi shows its message and disables OK.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txtBox As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If txtBox.IsValid Then
                mEP.SetError(txtBox, String.Empty)
            Else
                mEP.SetError(txtBox, txtBox.GetErrorMessage)
            End If
        End If
        mModificato = True
        statoPulsanti()

    End Sub

End Class
End Namespace
