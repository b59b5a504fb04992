Imports Landador.Controlli
Imports Landador.Utils

''' <summary>
''' Impostazioni del TWS: i controlli si caricano dal TWS sotto la guardia setting, ogni modifica
''' è controllata con l'ErrorProvider e OK/Applica restano abilitati solo con dati validi; Applica
''' riscrive i valori nel TWS.
''' </summary>
Partial Public Class frmTWS

#Region " Costruttore "

    ''' <summary>
    ''' Keeps the TWS whose settings are shown, and creates the ErrorProvider that segnalaErrore
    ''' uses to put an error icon beside each invalid box.
    ''' </summary>
    Public Sub New(ByVal t As TWS)
        MyBase.New()
        InitializeComponent()
        mTWS = t
        mEP = New ErrorProvider(Me)
    End Sub

#End Region

#Region " Caricamento "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' While setting is True, every change handler returns at once, so filling the controls
        ' from the TWS neither marks the form as modified nor disables Invia.
        setting = True
        init()
        toFrm()
        setting = False
        ' Ogni casella mostra il suo errore già all'apertura.
        For Each c As Control In ControlUtils.GetAllControls(Me)
            ' The secret editor boxes in gbSecretsPPP are left out because they start empty and
            ' are checked only while a secret is edited. Controls inside ctlTWSNetwork are skipped
            ' here; its validity reaches datiValidi through ctlTWSNetwork.IsValid.
            If TypeOf c Is RegExTextBox2 AndAlso Not c.Parent Is gbSecretsPPP AndAlso Not ctlTWSNetwork.Contains(c) Then
                segnalaErrore(DirectCast(c, RegExTextBox2))
            End If
        Next
        ' Straight after loading, the form matches the TWS, so Applica stays off and Invia is on.
        ' OK is enabled only if the loaded values already pass datiValidi.
        btnOK.Enabled = datiValidi()
        mModificato = False
        btnApplica.Enabled = False
        btnInviaConfig.Enabled = True
    End Sub

    ''' <summary>Riempie le liste: target, velocità PPP e i modem del file Modem.xml.</summary>
    Private Sub init()
        If mTWS.IsTWS4_Family Then
            ' The combo binds to a copy of the shared table, so it gets its own table and not the
            ' one in Config. TWS4-family devices get one list of targets and all others get the
            ' other list.
            ControlUtils.SetDataSourceCombo(cmbTarget, Config.Tabelle.TargetTypeTWS4.Copy())
        Else
            ControlUtils.SetDataSourceCombo(cmbTarget, Config.Tabelle.TargetTypeTWS5.Copy())
        End If
        ControlUtils.SetDataSourceCombo(cmbPPPBaudrate, Config.Tabelle.BaudratePPP)

        mModem = New DS.dsModem
        ' A Modem.xml in the settings folder takes precedence over the one embedded in the
        ' assembly.
        Dim fileModem As String = Config.CartellaImpostazioni & Config.FILE_MODEM_XML
        If File.Exists(fileModem) Then
            mModem.ReadXml(fileModem)
        Else
            ' Senza un elenco proprio nella cartella delle impostazioni vale quello fornito con il programma.
            mModem.ReadXml(GetType(Config).Assembly.GetManifestResourceStream("ZNET." & Config.FILE_MODEM_XML))
        End If
        ' Items are added in row order, so cmbModem.SelectedIndex is also the index into
        ' mModem.Modem, and cmbModem_SelectedIndexChanged relies on this.
        For Each r As DS.dsModem.ModemRow In mModem.Modem
            cmbModem.Items.Add(r.Nome)
        Next
    End Sub

    Private Sub toFrm()
        With mTWS
            lblNomeModulo.Text = Res.CommonRes.PLCName
            If .IsCodesys Then
                lblProgSystem.Text = "Codesys"
            Else
                lblProgSystem.Text = "IsaGraf"
            End If
            cmbTarget.SelectedValue = CInt(.Target)
            ' The picture is looked up by the name "Foto_" followed by the enum name of the
            ' target. If the resource manager finds no such name, it returns Nothing and the
            ' picture is cleared.
            pbCPU.Image = DirectCast(Risorse.AppRes.ResourceManager.GetObject("Foto_" & .Target.ToString), System.Drawing.Bitmap)

            txtFileLog.Text = .VarTWS(TWS.EnumVarTWS.LogFileSize).ToString
            txtFileLogFTP.Text = .VarTWS(TWS.EnumVarTWS.FtpLogFileSize).ToString
            txtFileLogWEB.Text = .VarTWS(TWS.EnumVarTWS.WebLogFileSize).ToString
            txtSampleTime.Text = .VarTWS(TWS.EnumVarTWS.SampleTimeFrameToStore).ToString
            txtBufferSize.Text = .VarTWS(TWS.EnumVarTWS.BufferSize).ToString
            txtFileSize.Text = .VarTWS(TWS.EnumVarTWS.FileSize).ToString
            txtIntervalloSalvataggio.Text = .VarTWS(TWS.EnumVarTWS.SampleTimeVarsIni).ToString
            ' Each box shows one bit of the value, in order. For example, a value of 5 (binary
            ' 101) checks chkFTPFlag1 and chkFTPFlag4 and leaves chkFTPFlag2 clear.
            setFlags(.VarTWS(TWS.EnumVarTWS.FtpLogFlags), chkFTPFlag1, chkFTPFlag2, chkFTPFlag4)
            setFlags(.VarTWS(TWS.EnumVarTWS.WebLogFlags), chkWEBFlag1, chkWEBFlag2, chkWEBFlag4)
            setFlags(.ProfilerFlags, profiler)
            txtScanRate.Text = .ScanRate.ToString
            chkIsSyslog.Checked = .Opzioni.IsSyslog
            txtSyslogAddress.Text = .Opzioni.SyslogAddress
            Config.SetNumericUpDownValue(txtIICFreq, .IICFreq)

            With .Sicurezza
                txtUser.Text = .User
                txtPassword.Text = .Password
                txtUserRead.Text = .UserRead
                txtPasswordRead.Text = .PasswordRead
                txtUserWrite.Text = .UserWrite
                txtPasswordWrite.Text = .PasswordWrite
                txtUserRdfile.Text = .UserRdfile
                txtPasswordRdfile.Text = .PasswordRdfile
                txtUserWrfile.Text = .UserWrfile
                txtPasswordWrfile.Text = .PasswordWrfile
                txtUserSys.Text = .UserSys
                txtPasswordSys.Text = .PasswordSys
            End With

            Config.SetNumericUpDownValue(udSlaveAddress, .SlaveAddress)
            Config.SetNumericUpDownValue(udSlaveAddressTCP, .SlaveAddressTCP)
            chkEnableModbusTCP1.Checked = .EnableModbusTCP1
            chkEnableModbusTCP2.Checked = .EnableModbusTCP2
            chkEnableModbusTCP3.Checked = .EnableModbusTCP3
            Config.SetNumericUpDownValue(udPortaModbusTCP1, .ModbusTCPPort1)
            Config.SetNumericUpDownValue(udPortaModbusTCP2, .ModbusTCPPort2)
            Config.SetNumericUpDownValue(udPortaModbusTCP3, .ModbusTCPPort3)
            Config.SetNumericUpDownValue(udTimeoutModbusTCP1, .TimeoutModbusTCP1)
            Config.SetNumericUpDownValue(udTimeoutModbusTCP2, .TimeoutModbusTCP2)
            Config.SetNumericUpDownValue(udTimeoutModbusTCP3, .TimeoutModbusTCP3)

            With .PPP
                chkAbilitazionePPP.Checked = .Abilitazione
                ' The field is set before the checkbox because the checkbox handler is muted by
                ' setting. abilitaPPP reads this field, not the checkbox, to enable the address
                ' box.
                mPPPIndirizzoLibero = .IndirizzoLibero
                chkSetIndirizzoPPP.Checked = .IndirizzoLibero
                txtPPPIndirizzo.Text = .Indirizzo
                txtPPPNetmask.Text = .Netmask
                txtPPInit.Text = .Init
                txtPPPNome.Text = .Nome
                txtPPPDisconnect.Text = .Disconnect
                chkPPPLog.Checked = .Log
                chkPPPDebug.Checked = .Debug
                cmbPPPBaudrate.SelectedValue = .Baudrate
                rbPPPPorta0.Checked = (.PortaSeriale = 0)
                ' Any stored port other than 0 selects the port-2 button. fromFrm writes back only
                ' 0 or 2, so a stored 1 would be saved as 2.
                rbPPPPorta2.Checked = (.PortaSeriale <> 0)
            End With
            ' The list holds copies of the secrets, so adding, editing or deleting entries leaves
            ' the TWS's own Secrets unchanged until fromFrm rebuilds it.
            lvSecrets.Items.Clear()
            For Each s As TWS.SecretsPPP In .Secrets
                Dim copia As New TWS.SecretsPPP
                copia.Utente = s.Utente
                copia.Password = s.Password
                copia.Indirizzo = s.Indirizzo
                lvSecrets.Items.Add(secretToItem(copia, New ListViewItem))
            Next
            ' abilitaPPP is called by hand here because chkAbilitazionePPP_CheckedChanged is muted
            ' during loading.
            abilitaPPP()

            Dim seriali() As Controlli.ctlSerial = {CtlSerial0, CtlSerial1, CtlSerial2, CtlSerial3}
            For i As Integer = 0 To seriali.Length - 1
                ' There are four serial controls. Those beyond the TWS's serial count are hidden
                ' and not initialised, and serials past the fourth have no control.
                seriali(i).Visible = i < .Serials.Count
                If i < .Serials.Count Then seriali(i).Init(.Serials(i))
            Next
            ctlTWSNetwork.TwsToCtl(mTWS)
        End With
    End Sub

#End Region

#Region " Applica "

    ''' <summary>Riscrive nel TWS i valori dei controlli; si chiama solo con dati validi.</summary>
    Private Sub fromFrm()
        With mTWS
            ' The target and its RTU1 module are touched only when the selection differs from the
            ' current target, so an unchanged target keeps its existing module.
            If cmbTarget.SelectedValue IsNot Nothing AndAlso CInt(cmbTarget.SelectedValue) <> .Target Then
                .Target = CType(CInt(cmbTarget.SelectedValue), TWS.TargetType)
                ' Il nuovo target ha il suo modulo integrato, come lo aggiungono Leggi e il pannello CPU.
                .ModuloRTU1 = If(.IsRTU1, .AggiungiModuloRTU1(), Nothing)
            End If
            ' CInt throws on text that is not a number. These conversions rely on the caller
            ' having checked datiValidi.
            .VarTWS(TWS.EnumVarTWS.LogFileSize) = CInt(txtFileLog.Text)
            .VarTWS(TWS.EnumVarTWS.FtpLogFileSize) = CInt(txtFileLogFTP.Text)
            .VarTWS(TWS.EnumVarTWS.WebLogFileSize) = CInt(txtFileLogWEB.Text)
            .VarTWS(TWS.EnumVarTWS.SampleTimeFrameToStore) = CInt(txtSampleTime.Text)
            .VarTWS(TWS.EnumVarTWS.BufferSize) = CInt(txtBufferSize.Text)
            .VarTWS(TWS.EnumVarTWS.FileSize) = CInt(txtFileSize.Text)
            .VarTWS(TWS.EnumVarTWS.SampleTimeVarsIni) = CInt(txtIntervalloSalvataggio.Text)
            ' getFlags rebuilds the bit mask from the boxes, using the same bit order that
            ' setFlags used to show it.
            .VarTWS(TWS.EnumVarTWS.FtpLogFlags) = getFlags(chkFTPFlag1, chkFTPFlag2, chkFTPFlag4)
            .VarTWS(TWS.EnumVarTWS.WebLogFlags) = getFlags(chkWEBFlag1, chkWEBFlag2, chkWEBFlag4)
            .ProfilerFlags = getFlags(profiler)
            .ScanRate = CInt(txtScanRate.Text)
            .Opzioni.IsSyslog = chkIsSyslog.Checked
            .Opzioni.SyslogAddress = txtSyslogAddress.Text
            ' The NumericUpDown already keeps its value within its own bounds, and Decimal.ToInt32
            ' drops any fractional part.
            .IICFreq = Decimal.ToInt32(txtIICFreq.Value)

            With .Sicurezza
                .User = txtUser.Text
                .Password = txtPassword.Text
                .UserRead = txtUserRead.Text
                .PasswordRead = txtPasswordRead.Text
                .UserWrite = txtUserWrite.Text
                .PasswordWrite = txtPasswordWrite.Text
                .UserRdfile = txtUserRdfile.Text
                .PasswordRdfile = txtPasswordRdfile.Text
                .UserWrfile = txtUserWrfile.Text
                .PasswordWrfile = txtPasswordWrfile.Text
                .UserSys = txtUserSys.Text
                .PasswordSys = txtPasswordSys.Text
            End With

            .SlaveAddress = Decimal.ToInt32(udSlaveAddress.Value)
            .SlaveAddressTCP = Decimal.ToInt32(udSlaveAddressTCP.Value)
            .EnableModbusTCP1 = chkEnableModbusTCP1.Checked
            .EnableModbusTCP2 = chkEnableModbusTCP2.Checked
            .EnableModbusTCP3 = chkEnableModbusTCP3.Checked
            .ModbusTCPPort1 = Decimal.ToInt32(udPortaModbusTCP1.Value)
            .ModbusTCPPort2 = Decimal.ToInt32(udPortaModbusTCP2.Value)
            .ModbusTCPPort3 = Decimal.ToInt32(udPortaModbusTCP3.Value)
            .TimeoutModbusTCP1 = Decimal.ToInt32(udTimeoutModbusTCP1.Value)
            .TimeoutModbusTCP2 = Decimal.ToInt32(udTimeoutModbusTCP2.Value)
            .TimeoutModbusTCP3 = Decimal.ToInt32(udTimeoutModbusTCP3.Value)

            With .PPP
                .Abilitazione = chkAbilitazionePPP.Checked
                .IndirizzoLibero = chkSetIndirizzoPPP.Checked
                .Indirizzo = txtPPPIndirizzo.Text
                .Netmask = txtPPPNetmask.Text
                .Init = txtPPInit.Text
                .Nome = txtPPPNome.Text
                .Disconnect = txtPPPDisconnect.Text
                .Log = chkPPPLog.Checked
                .Debug = chkPPPDebug.Checked
                ' If no baud rate is selected, the value already in the TWS is kept.
                If cmbPPPBaudrate.SelectedValue IsNot Nothing Then .Baudrate = CInt(cmbPPPBaudrate.SelectedValue)
                .PortaSeriale = If(rbPPPPorta0.Checked, 0, 2)
            End With
            ' The TWS list is rebuilt from the list view in the same order. Each item's Tag is the
            ' SecretsPPP object that secretToItem stored.
            .Secrets.Clear()
            For Each lvi As ListViewItem In lvSecrets.Items
                .Secrets.Add(lvi.Tag)
            Next

            Dim seriali() As Controlli.ctlSerial = {CtlSerial0, CtlSerial1, CtlSerial2, CtlSerial3}
            ' The loop runs over the TWS serials but stops at the four controls, matching the
            ' controls that toFrm initialised.
            For i As Integer = 0 To .Serials.Count - 1
                If i < seriali.Length Then seriali(i).CtlToTws()
            Next
            ctlTWSNetwork.CtlToTws()
            ' This marks the TWS itself as changed, separately from the form's mModificato, which
            ' btnApplica_Click resets afterwards.
            .Modificato = True
        End With
    End Sub

#End Region

#Region " Validazione "

    ''' <summary>Le caselle di profiler, nell'ordine dei bit di ProfilerFlags.</summary>
    Private ReadOnly Property profiler() As CheckBox()
        Get
            ' A new array is built on every read. Its position i matches bit i of ProfilerFlags,
            ' so the nine boxes cover values 1 to 256 (bits 0 to 8).
            Return New CheckBox() {chkProfiler1, chkProfiler2, chkProfiler3, chkProfiler4, chkProfiler5, chkProfiler6, chkProfiler7, chkProfiler8, chkProfiler9}
        End Get
    End Property

    ''' <summary>La casella i-esima mostra il bit i del valore (1, 2, 4...).</summary>
    Private Sub setFlags(ByVal valore As Integer, ByVal ParamArray chk() As CheckBox)
        For i As Integer = 0 To chk.Length - 1
            ' For example, with a value of 6 and three boxes: 6 And 1 is 0, 6 And 2 is 2, and 6
            ' And 4 is 4. The first box is clear and the other two are checked.
            chk(i).Checked = (valore And (1 << i)) <> 0
        Next
    End Sub

    ''' <summary>
    ''' This is the inverse of setFlags. Checking boxes 0 and 2 gives 1 Or 4, which is 5, and no box
    ''' checked gives 0.
    ''' </summary>
    Private Function getFlags(ByVal ParamArray chk() As CheckBox) As Integer
        Dim valore As Integer = 0
        For i As Integer = 0 To chk.Length - 1
            If chk(i).Checked Then valore = valore Or (1 << i)
        Next
        Return valore
    End Function

    ''' <summary>L'errore segue la regola di datiValidi: l'indirizzo syslog conta solo con il syslog attivo.</summary>
    Private Sub segnalaErrore(ByVal tb As RegExTextBox2)
        ' An empty string removes the icon. Disabled boxes never show an error, so the PPP boxes
        ' lose their errors when PPP is switched off.
        If tb.IsValid OrElse Not tb.Enabled OrElse (tb Is txtSyslogAddress AndAlso Not chkIsSyslog.Checked) Then
            mEP.SetError(tb, String.Empty)
        Else
            mEP.SetError(tb, tb.GetErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Dati validi: le caselle numeriche e gli utenti, l'indirizzo syslog se è attivo, i dati PPP se
    ''' il PPP è abilitato, e i parametri di rete.
    ''' </summary>
    Private Function datiValidi() As Boolean
        ' AndAlso stops at the first invalid box. The PPP address is required only when PPP is on
        ' and a free address is chosen; the other PPP checks depend only on PPP being on.
        Return txtFileLog.IsValid AndAlso txtFileLogFTP.IsValid AndAlso txtFileLogWEB.IsValid AndAlso _
            txtSampleTime.IsValid AndAlso txtBufferSize.IsValid AndAlso txtFileSize.IsValid AndAlso _
            txtIntervalloSalvataggio.IsValid AndAlso txtScanRate.IsValid AndAlso _
            txtUser.IsValid AndAlso txtPassword.IsValid AndAlso txtUserRead.IsValid AndAlso txtPasswordRead.IsValid AndAlso _
            txtUserWrite.IsValid AndAlso txtPasswordWrite.IsValid AndAlso txtUserRdfile.IsValid AndAlso _
            txtPasswordRdfile.IsValid AndAlso txtUserWrfile.IsValid AndAlso txtPasswordWrfile.IsValid AndAlso _
            txtUserSys.IsValid AndAlso txtPasswordSys.IsValid AndAlso _
            (Not chkIsSyslog.Checked OrElse txtSyslogAddress.IsValid) AndAlso _
            (Not chkAbilitazionePPP.Checked OrElse (txtPPPNetmask.IsValid AndAlso txtPPPNome.IsValid AndAlso _
                (Not chkSetIndirizzoPPP.Checked OrElse txtPPPIndirizzo.IsValid))) AndAlso _
            ctlTWSNetwork.IsValid
    End Function

    ''' <summary>
    ''' Every accepted change goes through here. Applica mirrors OK, so it is available only for
    ''' valid data.
    ''' </summary>
    Private Sub modifica()
        mModificato = True
        btnOK.Enabled = datiValidi()
        btnApplica.Enabled = btnOK.Enabled
        ' La configurazione si invia solo dopo averla applicata.
        btnInviaConfig.Enabled = False
    End Sub

    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        CtlSerial0.TextChanged, CtlSerial1.TextChanged, CtlSerial2.TextChanged, CtlSerial3.TextChanged, ctlTWSNetwork.TextChanged, _
        chkEnableModbusTCP1.CheckedChanged, chkEnableModbusTCP2.CheckedChanged, chkEnableModbusTCP3.CheckedChanged, _
        chkFTPFlag1.CheckedChanged, chkFTPFlag2.CheckedChanged, chkFTPFlag4.CheckedChanged, _
        chkWEBFlag1.CheckedChanged, chkWEBFlag2.CheckedChanged, chkWEBFlag4.CheckedChanged, _
        chkIsSyslog.CheckedChanged, chkPPPDebug.CheckedChanged, chkPPPLog.CheckedChanged, _
        chkProfiler1.CheckedChanged, chkProfiler2.CheckedChanged, chkProfiler3.CheckedChanged, _
        chkProfiler4.CheckedChanged, chkProfiler5.CheckedChanged, chkProfiler6.CheckedChanged, _
        chkProfiler7.CheckedChanged, chkProfiler8.CheckedChanged, chkProfiler9.CheckedChanged, _
        rbPPPPorta0.CheckedChanged, rbPPPPorta2.CheckedChanged, cmbPPPBaudrate.SelectedIndexChanged, _
        txtBufferSize.TextChanged, txtFileLog.TextChanged, txtFileLogFTP.TextChanged, txtFileLogWEB.TextChanged, _
        txtFileSize.TextChanged, txtIntervalloSalvataggio.TextChanged, txtPPInit.TextChanged, txtPPPDisconnect.TextChanged, _
        txtPPPIndirizzo.TextChanged, txtPPPNetmask.TextChanged, txtPPPNome.TextChanged, _
        txtPassword.TextChanged, txtPasswordRdfile.TextChanged, txtPasswordRead.TextChanged, txtPasswordSys.TextChanged, _
        txtPasswordWrfile.TextChanged, txtPasswordWrite.TextChanged, txtSampleTime.TextChanged, txtScanRate.TextChanged, _
        txtSyslogAddress.TextChanged, txtUser.TextChanged, txtUserRdfile.TextChanged, txtUserRead.TextChanged, _
        txtUserSys.TextChanged, txtUserWrfile.TextChanged, txtUserWrite.TextChanged, _
        txtIICFreq.ValueChanged, udPortaModbusTCP1.ValueChanged, udPortaModbusTCP2.ValueChanged, udPortaModbusTCP3.ValueChanged, _
        udSlaveAddress.ValueChanged, udSlaveAddressTCP.ValueChanged, _
        udTimeoutModbusTCP1.ValueChanged, udTimeoutModbusTCP2.ValueChanged, udTimeoutModbusTCP3.ValueChanged

        ' This guard stops toFrm and the secret editor from firing the handler while they write to
        ' the controls programmatically.
        If setting Then Exit Sub
        If TypeOf sender Is RegExTextBox2 Then segnalaErrore(DirectCast(sender, RegExTextBox2))
        ' Whether the syslog address is in error depends on this checkbox, so its icon is
        ' re-evaluated when syslog is toggled.
        If sender Is chkIsSyslog Then segnalaErrore(txtSyslogAddress)
        modifica()
    End Sub

    ''' <summary>Con il PPP disabilitato le sue opzioni e i secrets non si modificano.</summary>
    Private Sub abilitaPPP()
        ' The three PPP areas follow the enable checkbox. The address box follows
        ' mPPPIndirizzoLibero instead.
        gbOptionsPPP.Enabled = chkAbilitazionePPP.Checked
        gbSecretsPPP.Enabled = chkAbilitazionePPP.Checked
        grpPortaSeriale.Enabled = chkAbilitazionePPP.Checked
        txtPPPIndirizzo.Enabled = mPPPIndirizzoLibero
    End Sub

    Private Sub chkAbilitazionePPP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbilitazionePPP.CheckedChanged
        ' abilitaPPP comes before modifica, but datiValidi reads the checkboxes, not the enabled
        ' state, so the result does not depend on that order.
        If setting Then Exit Sub
        abilitaPPP()
        modifica()
    End Sub

    ''' <summary>Senza indirizzo libero il PPP usa l'indirizzo TCP del TWS.</summary>
    Private Sub chkSetIndirizzoPPP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSetIndirizzoPPP.CheckedChanged
        If setting Then Exit Sub
        ' The field is updated first so that abilitaPPP enables or disables the address box.
        ' segnalaErrore runs after that, because a disabled box shows no error.
        mPPPIndirizzoLibero = chkSetIndirizzoPPP.Checked
        abilitaPPP()
        segnalaErrore(txtPPPIndirizzo)
        modifica()
    End Sub

    Private Sub cmbTarget_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTarget.SelectedIndexChanged
        ' Changing the target only updates the picture here. The TWS target and its RTU1 module
        ' change only when fromFrm runs.
        If setting OrElse cmbTarget.SelectedValue Is Nothing Then Exit Sub
        Dim target As TWS.TargetType = CType(CInt(cmbTarget.SelectedValue), TWS.TargetType)
        pbCPU.Image = DirectCast(Risorse.AppRes.ResourceManager.GetObject("Foto_" & target.ToString), System.Drawing.Bitmap)
        modifica()
    End Sub

    ''' <summary>Il modem scelto dà le stringhe di inizializzazione e di disconnessione.</summary>
    Private Sub cmbModem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModem.SelectedIndexChanged
        ' A negative index means nothing is selected. Writing the two boxes fires
        ' eventiValidazione, which marks the form as modified.
        If setting OrElse cmbModem.SelectedIndex < 0 Then Exit Sub
        Dim r As DS.dsModem.ModemRow = mModem.Modem(cmbModem.SelectedIndex)
        txtPPInit.Text = r.Connect
        txtPPPDisconnect.Text = r.Disconnect
    End Sub

#End Region

#Region " Secrets PPP "

    Private Function secretToItem(ByVal s As TWS.SecretsPPP, ByVal lvi As ListViewItem) As ListViewItem
        ' Clearing first lets the same item be refilled after an edit without adding extra
        ' columns. Column 0 holds the user, then the password, then the address.
        lvi.SubItems.Clear()
        lvi.Text = s.Utente
        lvi.SubItems.Add(s.Password)
        lvi.SubItems.Add(s.Indirizzo)
        lvi.Tag = s
        Return lvi
    End Function

    Private Sub lvSecrets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSecrets.Click
        If lvSecrets.SelectedItems.Count = 0 Then Exit Sub
        mLviSecCorrente = lvSecrets.SelectedItems(0)
        mNuovo = False
        Dim s As TWS.SecretsPPP = DirectCast(mLviSecCorrente.Tag, TWS.SecretsPPP)
        ' The editor boxes are filled under the setting guard, so secModificato does not treat the
        ' loaded secret as an edit.
        setting = True
        txtPPPUtente.Text = s.Utente
        txtPPPPassword.Text = s.Password
        txtPPPInd.Text = s.Indirizzo
        setting = False
        mSecModificata = False
        btnEliminaSec.Enabled = True
        btnAggiornaSec.Enabled = False
    End Sub

    Private Sub btnNuovoSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuovoSec.Click
        mNuovo = True
        ' The new secret is kept aside and enters the list only when btnAggiornaSec is clicked.
        ' Until then nothing is added.
        mNuovoSec = New TWS.SecretsPPP
        mLviSecCorrente = Nothing
        lvSecrets.SelectedItems.Clear()
        ' There is no setting guard here, so a box that held text fires secModificato when
        ' cleared, which shows its error and recomputes mSecOK.
        txtPPPUtente.Text = String.Empty
        txtPPPPassword.Text = String.Empty
        txtPPPInd.Text = String.Empty
        btnEliminaSec.Enabled = False
        txtPPPUtente.Focus()
    End Sub

    Private Sub secModificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPPUtente.TextChanged, txtPPPPassword.TextChanged, txtPPPInd.TextChanged
        If setting Then Exit Sub
        segnalaErrore(DirectCast(sender, RegExTextBox2))
        mSecModificata = True
        mSecOK = txtPPPUtente.IsValid AndAlso txtPPPPassword.IsValid AndAlso txtPPPInd.IsValid
        ' Aggiorna needs all three boxes valid and a target, which is either a pending new secret
        ' or a selected list item.
        btnAggiornaSec.Enabled = mSecOK AndAlso (mNuovo OrElse mLviSecCorrente IsNot Nothing)
    End Sub

    Private Sub btnAggiornaSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAggiornaSec.Click
        If Not mSecOK Then Exit Sub
        Dim s As TWS.SecretsPPP
        If mNuovo Then
            s = mNuovoSec
            ' The empty item is filled by secretToItem below. mNuovo is reset so that further
            ' edits update this same item instead of adding another.
            mLviSecCorrente = lvSecrets.Items.Add(New ListViewItem)
            mNuovo = False
        Else
            ' Editing changes the copied object stored in the Tag, so the TWS sees the edit only
            ' when fromFrm runs.
            s = DirectCast(mLviSecCorrente.Tag, TWS.SecretsPPP)
        End If
        s.Utente = txtPPPUtente.Text
        s.Password = txtPPPPassword.Text
        s.Indirizzo = txtPPPInd.Text
        secretToItem(s, mLviSecCorrente)
        mSecModificata = False
        btnAggiornaSec.Enabled = False
        btnEliminaSec.Enabled = True
        modifica()
    End Sub

    Private Sub btnEliminaSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEliminaSec.Click
        If mLviSecCorrente Is Nothing Then Exit Sub
        ' Once the item is removed, its secret is no longer in the list that fromFrm copies into
        ' the TWS.
        lvSecrets.Items.Remove(mLviSecCorrente)
        mLviSecCorrente = Nothing
        btnEliminaSec.Enabled = False
        btnAggiornaSec.Enabled = False
        modifica()
    End Sub

#End Region

#Region " Pulsanti e IChiusura "

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' fromFrm runs only from here. OK and Salva both come through this handler.
        fromFrm()
        mModificato = False
        btnApplica.Enabled = False
        btnInviaConfig.Enabled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK is enabled only when datiValidi is True, and it writes only if something changed
        ' since the last Applica.
        If mModificato Then btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Chiude senza riscrivere nulla nel TWS.
        mModificato = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Invia la configurazione al TWS come la finestra principale precedente, che la apre come
    ''' finestra figlia: il suo scarica.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' This expects the form to be an MDI child of frmMain. Any other parent makes the cast
        ' fail, and with no parent the call fails.
        DirectCast(Me.MdiParent, frmMain).scarica(False)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The selected page's Tag must be set, because its text is used as the help topic.
        Config.HTMLHelp.VisualizzaTopic(TC.SelectedPage.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Exposes the same check that enables OK, so code outside the form can tell whether Salva may
    ''' be called.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return datiValidi()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    ''' <summary>
    ''' This follows the same path as Applica, but it writes even when nothing changed. The CInt
    ''' conversions in fromFrm expect DatiOK to be True.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub

#End Region

End Class
