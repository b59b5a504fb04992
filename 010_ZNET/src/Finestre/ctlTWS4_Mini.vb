' Edits one TWS configuration in a tabbed user control. On Load, init binds the combo tables and
' collects the serial controls, then toFrm copies the TWS fields into the controls. Every edit
' goes through modifica, which marks the control as modified and recomputes whether OK and Apply
' are enabled. Apply runs fromFrm to write the controls back into the TWS and refresh the main
' form. Choosing a target other than Z_MINIRTU or Z_TWS11 is handled at once in
' cmbTarget_SelectedIndexChanged: after confirmation it rewrites the TWS and its RTU module
' directly and closes the control. The IChiusura members let a host read the validity and modified
' state and save through the same Apply path.
Imports Landador.Utils
Imports Landador.Utils.ControlUtils
Imports Landador.Extensions
Namespace Finestre
''' <summary>
''' Finestra che racchiude le configurazioni TWS4 Mini
''' </summary>
Partial Public Class ctlTWS4_Mini : Implements IChiusura


    ''' <summary>
    ''' Indica se i dati sono stati modificati
    ''' </summary>
    ''' <remarks></remarks>
    Private mModificato As Boolean

    ''' <summary>
    ''' ZNET di riferimento
    ''' </summary>
    ''' <remarks></remarks>
    Private mTWS As TWS

    ''' <summary>
    ''' TRUE indica trova mTWS ha MiniRTU come modulo RTU
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsMiniRTU As Boolean

    ''' <summary>
    ''' Lista con i controlli seriali
    ''' </summary>
    ''' <remarks></remarks>
    Private mCtlSerial As Generic.List(Of Controlli.ctlSerial)

    ''' <summary>
    ''' Quantità di porte seriali disponibili su questo target
    ''' </summary>
    Private availableSerials As Integer

    ''' <summary>
    ''' Contiene gli errori
    ''' </summary>
    ''' <remarks></remarks>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' Init tabella con i valori possibile
    ''' </summary>
    ''' <remarks></remarks>
    Private mDT As DataTable

    ''' <summary>
    ''' Init già fatto
    ''' </summary>
    ''' <remarks></remarks>
    Private mInitDone As Boolean


    ''' <summary>
    ''' The constructor stores only the TWS and the target flag, and leaves combo binding and the
    ''' serial list to init on Load. Until Load runs, mCtlSerial is Nothing and availableSerials is
    ''' 0.
    ''' </summary>
    Public Sub New(ByVal t As TWS)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTWS = t

        ' inizializza come una usercontrol
        CtlMiniRTU.Dock = DockStyle.Fill

        mIsMiniRTU = mTWS.Target = TWS.TargetType.Z_MINIRTU

    End Sub

    Private Sub init()
        ' Inizializza i controlli
        mDT = Config.Tabelle.TargetTypeTWS4.Copy
        SetDataSourceCombo(cmbTarget, mDT)
        SetDataSourceCombo(cmbTimeZone, Config.Tabelle.TimeZone2)
        SetDataSourceCombo(cmbModbusWritePeriodic, Config.TabLingua.ScrittureModbus)
        SetDataSourceCombo(cmbNTPSyncFrequency, Config.TabLingua.NTP_SyncFrequency)

        ' mCtlSerial is indexed by port number. toFrm, fromFrm and ResetComVisibility index it
        ' directly, so it must hold at least four entries and at least availableSerials entries.
        mCtlSerial = GetControlList(Of Controlli.ctlSerial)(tpSerial, CtlSerial0)
        availableSerials = mTWS.AvailableSerials

        ' The flag is set only after every combo is bound. Selection events raised during binding
        ' therefore reach cmbTarget_SelectedIndexChanged while it is still False and exit there.
        mInitDone = True
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        init()
        toFrm()
        ' Filling the controls in toFrm raises their change events, which call modifica and set
        ' mModificato to True. Resetting it here makes a freshly loaded control show Apply as
        ' disabled, while btnOK keeps the state that modifica computed.
        mModificato = False
        btnApplica.Enabled = mModificato
        btnInviaConfig.Enabled = True
    End Sub

    Private Sub toFrm()
        ' Aggiorna i dati nel ctl
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig

        With mTWS
            ' Informazioni su Programmi CPU TWS
            lblProgSystem.Text = "Straton"

            udSlaveAddressTCP.SetValue(.SlaveAddressTCP)

            With .ParametriStraton
                chkSharedMemoryEnabled.Checked = .SharedMemoryEnabled
                chkDHCPClient.Checked = .DhcpClient
                txtAddress.Text = .IpAddress
                txtNetmask.Text = .IpMask
                txtGateway.Text = .Gateway
                txtDNS.Text = .Dns
                txtWebServerPort.SetValue(.WebServerPort)
                ' TimeZone is stored as a string (fromFrm writes SelectedValue.ToString), so CInt
                ' parses it back. A non-numeric string makes CInt throw.
                cmbTimeZone.SelectedValue = CInt(.TimeZone)
                ' A stored time zone that is not in the list falls back to 0.
                If cmbTimeZone.SelectedIndex = -1 Then
                    cmbTimeZone.SelectedValue = 0
                End If
                chkOraLegale.Checked = .OraLegale
                chkNTPEnable.Checked = .NTP
                txtNTPPrimaryServer.Text = .PrimaryNTPServer
                txtNTPSecondaryServer.Text = .SecondaryNTPServer
                ' The sync frequency is stored as the position in the language table, not as a
                ' value, and fromFrm writes SelectedIndex back, so the table order is the stored
                ' format.
                cmbNTPSyncFrequency.SelectedIndex = .NTPSyncFrequency
                chkPingEnable.Checked = .PingEnabled
                txtTestPing.Text = .TestPing
                txtPingTime.SetValue(.PingTime)
                txtPingRetry.SetValue(.PingRetry)
                txtDelayBetweenRetries.SetValue(.PingDelayBetweenRetry)
                ' The Boolean maps to row 0 (False) or row 1 (True) of ScrittureModbus, and
                ' fromFrm reads it back as SelectedIndex = 1.
                If .ModbusWritePeriodic Then
                    cmbModbusWritePeriodic.SelectedIndex = 1
                Else
                    cmbModbusWritePeriodic.SelectedIndex = 0
                End If
                txtUserAdmin.Text = .WebRootUser
                txtPasswordAdmin.Text = .WebRootPassword
            End With


            ' TARGET CPU
            cmbTarget.SelectedValue = CInt(.Target)

            ' All four serial controls are hidden first, and the loop then shows only the ports
            ' the target has. For example, with availableSerials = 2, CtlSerial0 and 1 are shown
            ' and initialised from Serials(0) and (1), while 2 and 3 stay hidden.
            ResetComVisibility()

            ' SERIAL PORTS
            For i = 0 To availableSerials - 1
                mCtlSerial(i).Visible = True
                mCtlSerial(i).Init(.Serials(i))
            Next

            ' Modulo locale
            CtlMiniRTU.Init(mTWS, mTWS.ModuloRTU1, MainLog)

        End With

    End Sub

    ''' <summary>
    ''' The target is written first because whether the RTU module is kept or recreated depends on
    ''' comparing it with the value saved in targetVecchio.
    ''' </summary>
    Private Sub fromFrm()
        ' Aggiorna lo ZNET con i dati nel controllo
        Dim targetVecchio As TWS.TargetType = mTWS.Target

        Dim fwModificato As Boolean

        With mTWS
            ' TARGET CPU
            .Target = cmbTarget.SelectedValue

            ' Se è cambiato il tipo target cancella il modulo
            ' altrimenti non sa se è 485 o uo o altro
            If .Target <> targetVecchio Then
                ' Clearing the module forces the block below to create one that matches the new
                ' target. For example, going from Z_MINIRTU to another target replaces an
                ' mtWS4_Mini_485 module with mtWS4_Mini_UO.
                .ModuloRTU1 = Nothing
            End If

            If .ModuloRTU1 Is Nothing Then
                If .Target = TWS.TargetType.Z_MINIRTU Then
                    .ModuloRTU1 = .AggiungiModulo(Moduli.TipoModulo.mtWS4_Mini_485, Nothing, Nothing, "")
                Else
                    .ModuloRTU1 = .AggiungiModulo(Moduli.TipoModulo.mtWS4_Mini_UO, Nothing, Nothing, "")
                End If
            End If

            .SlaveAddressTCP = udSlaveAddressTCP.Value

            With .ParametriStraton
                .SharedMemoryEnabled = chkSharedMemoryEnabled.Checked
                .DhcpClient = chkDHCPClient.Checked
                .IpAddress = txtAddress.Text
                .IpMask = txtNetmask.Text
                .Gateway = txtGateway.Text
                .Dns = txtDNS.Text
                .TimeZone = cmbTimeZone.SelectedValue.ToString
                .OraLegale = chkOraLegale.Checked
                .NTP = chkNTPEnable.Checked
                .PrimaryNTPServer = txtNTPPrimaryServer.Text
                .SecondaryNTPServer = txtNTPSecondaryServer.Text
                .NTPSyncFrequency = cmbNTPSyncFrequency.SelectedIndex
                .PingEnabled = chkPingEnable.Checked
                .TestPing = txtTestPing.Text
                .PingTime = txtPingTime.Value
                .PingRetry = txtPingRetry.Value
                .PingDelayBetweenRetry = txtDelayBetweenRetries.Value
                ' If the port in the box differs from the stored one, IsReboot is set before the
                ' port is overwritten. For example, stored 8080 and typed 80 gives IsReboot True
                ' and WebServerPort 80. This method never clears the flag.
                Dim oldWebServerPort As Integer = CInt(txtWebServerPort.Value)
                If oldWebServerPort <> .WebServerPort Then
                    .IsReboot = True
                End If
                .WebServerPort = oldWebServerPort
                .ModbusWritePeriodic = cmbModbusWritePeriodic.SelectedIndex = 1

                .WebRootUser = txtUserAdmin.Text
                .WebRootPassword = txtPasswordAdmin.Text
            End With


            ' SERIAL PORTS
            For i = 0 To availableSerials - 1
                ' Every visible serial control first writes its values into the TWS, and only then
                ' does a second pass reload each control from the TWS.
                mCtlSerial(i).CtlToTws()
            Next
            For i = 0 To availableSerials - 1
                mCtlSerial(i).TwsToCtl()
            Next

            ' The module values are written after ModuloRTU1 may have been recreated above, so
            ' they land in the module that matches the current target.
            CtlMiniRTU.CtlToModulo(.ModuloRTU1)

            .Modificato = True
        End With

        fwModificato = False
        ' fwModificato is True only when the target changed in this call. Only in that case is the
        ' main form's module list rebuilt, while the tree is refreshed on every apply.
        If targetVecchio <> mTWS.Target Then
            fwModificato = True

        End If

        If fwModificato Then
            btnInviaConfig.Image = Risorse.AppRes.Z_Upload
            ' Se è cambiato il target, aggiorna i moduli
            FormMain.AggiornaModuli()
        End If

        FormMain.AggiornaTV()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' PerformClick raises the Apply click, which writes the data only when mModificato is
        ' True. Dispose then closes the control whether or not anything was saved.
        btnApplica.PerformClick()
        MyBase.Dispose()
    End Sub

    Private Sub btnApplica_Click(sender As Object, e As EventArgs) _
           Handles btnApplica.Click
        ' Apply does nothing on an unmodified control. This also covers Salva, which calls this
        ' handler directly.
        If mModificato Then
            ' Aggiorna lo ZNET
            fromFrm()
            mModificato = False
            btnApplica.Enabled = mModificato
            btnInviaConfig.Enabled = True
        End If
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Cancel leaves the TWS as it was, because fromFrm is never called on this path.
        mModificato = False
        MyBase.Dispose()
    End Sub

    Private Sub eventiValidazione(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtWebServerPort.TextChanged, txtAddress.TextChanged, txtNetmask.TextChanged, txtGateway.TextChanged, txtDNS.TextChanged,
            txtNTPPrimaryServer.TextChanged, txtNTPSecondaryServer.TextChanged, txtUserAdmin.TextChanged, txtPasswordAdmin.TextChanged,
            txtTestPing.TextChanged, cmbModbusWritePeriodic.SelectedIndexChanged, udSlaveAddressTCP.ValueChanged, chkSharedMemoryEnabled.CheckedChanged,
            cmbNTPSyncFrequency.SelectedIndexChanged, CtlSerial3.TextChanged, CtlSerial1.TextChanged, CtlSerial0.TextChanged, CtlSerial2.TextChanged,
            CtlMiniRTU.TextChanged, chkOraLegale.CheckedChanged, cmbTimeZone.SelectedIndexChanged, txtPingRetry.TextChanged, txtPingTime.TextChanged,
            txtDelayBetweenRetries.TextChanged, chkPingEnable.CheckedChanged
        ' Only RegExTextBox2 senders get an error icon updated. Every other sender just marks the
        ' control as modified through modifica.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            ' Se è il campo IP, mostra messaggio con la corretta formattazione da inserire
            Dim controllo As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If controllo.IsValid Then
                mEP.SetError(controllo, String.Empty)
            Else
                mEP.SetError(controllo, controllo.GetErrorMessage)
            End If
        End If
        modifica()
    End Sub

    Private Sub modifica()
        ' AndAlso binds tighter than OrElse, so the NTP servers are checked only when NTP is
        ' enabled, and the test ping only when ping is enabled. For example, with NTP off and an
        ' empty primary server, the NTP term is still True.
        mModificato = True

        ' Abilita OK
        btnOK.Enabled = txtUserAdmin.IsValid AndAlso txtPasswordAdmin.IsValid AndAlso
            txtAddress.IsValid AndAlso txtNetmask.IsValid AndAlso txtGateway.IsValid AndAlso txtDNS.IsValid AndAlso
            (Not chkNTPEnable.Checked OrElse txtNTPPrimaryServer.IsValid AndAlso txtNTPSecondaryServer.IsValid) AndAlso
            (Not chkPingEnable.Checked OrElse txtTestPing.IsValid) AndAlso
            CtlMiniRTU.IsOK
        ' Verifica che la porta web non sia 502
        If CInt(txtWebServerPort.Value) = 502 Then
            ' Port 502 disables OK even when every other field is valid, and Apply follows OK in
            ' the next statement.
            mEP.SetError(txtWebServerPort, "Bad Web Server Port!")
            btnOK.Enabled = False
        Else
            mEP.SetError(txtWebServerPort, String.Empty)
        End If

        ' Abilita Applica
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
        ' Abilita Invia configurzione
        btnInviaConfig.Enabled = False ' OFF usato solo per RTU
    End Sub

    ''' <summary>
    ''' Exactly four serial controls are hidden, whatever the target, so mCtlSerial must have four
    ''' entries.
    ''' </summary>
    Private Sub ResetComVisibility()
        For i = 0 To 3
            mCtlSerial(i).Visible = False
        Next
    End Sub


    Private Function getAddressFromString(str As String) As UInteger
        Dim stringhe = str.Split(".")
        Dim bytes(3) As Byte

        For i = 0 To 3
            bytes(i) = stringhe(i)
        Next

        Array.Reverse(bytes)
        Return BitConverter.ToUInt32(bytes, 0)
    End Function


    Private Sub frm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        'gestione apertura documento aiuto
        If e.KeyCode = Keys.F1 Then
            loadHelp()
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        loadHelp()
    End Sub

    ''' <summary>
    ''' Aiuto
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub loadHelp()
        ' The help topic is the Tag of the selected tab, so every tab needs a Tag, or ToString
        ' throws on Nothing.
        Config.HTMLHelp.VisualizzaTopic(TC.SelectedTab.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Solo verifica validazione dati
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DatiOK As Boolean Implements IChiusura.DatiOK
        Get
            ' Validity is only the state of btnOK, so it reflects the last time modifica ran.
            Return btnOK.Enabled
        End Get
    End Property

    ''' <summary>
    ''' Proprietà che contiene se il controllo è stato modificato
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Property Modificato As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(Value As Boolean)
            mModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Saving reuses the Apply handler, including its mModificato guard, with Nothing for both
        ' arguments.
        btnApplica_Click(Nothing, Nothing)
    End Sub

    Private Sub cmbTarget_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTarget.SelectedIndexChanged
        If Not mInitDone Then Exit Sub

        Dim nuovoTarget As TWS.TargetType = CType(cmbTarget.SelectedValue, TWS.TargetType)
        ' The picture is looked up by the resource name "Foto_" plus the enum name. A missing
        ' resource gives Nothing and clears the image.
        pbCPU.Image = CType(Risorse.AppRes.ResourceManager.GetObject("Foto_" + nuovoTarget.ToString), Bitmap)

        ' Z_MINIRTU and Z_TWS11 stay in this control and only switch the module view. Any other
        ' target is treated as a CPU change and is applied at once.
        If Not nuovoTarget = TWS.TargetType.Z_MINIRTU AndAlso
            Not nuovoTarget = TWS.TargetType.Z_TWS11 Then
            Dim t As TWS = mTWS

            If MessageBox.Show(TestiNs.TestiLoc.frmMain.CambioCPU,
               Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo,
               MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ' cambio del target del TWS
                ' gestione anche se era rtu e/o uo

                Dim isRTU = mTWS.IsRTU1

                ' These writes go straight into the TWS without passing through Apply. Unapplied
                ' edits in the controls are dropped, because mModificato is cleared below and the
                ' control is disposed.
                t.Target = nuovoTarget
                ' ripristino valori di default CPU
                With t.ParametriStraton
                    .TimeZone = "13"
                    .PrimaryNTPServer = "ntp1.inrim.it"
                    .SecondaryNTPServer = "ntp2.inrim.it"
                    ' Only a port of exactly 80 is moved to 8080, and any other port is kept.
                    If .WebServerPort = 80 Then
                        .WebServerPort = 8080
                    End If
                End With
                Dim sX As Integer

                ResetComVisibility()
                availableSerials = mTWS.AvailableSerials
                For sX = 0 To availableSerials - 1
                    mCtlSerial(sX).Visible = True
                    ' Each serial port of the new target is renumbered to its index.
                    t.Serials(sX).Number = sX
                Next

                ' Gestione modulo
                t.ModuloRTU1 = Nothing

                ' The module is rebuilt from the new target. A target that matches none of these
                ' branches is left with ModuloRTU1 as Nothing.
                If nuovoTarget = TWS.TargetType.TWS4_Mach4K_RTU Then
                    t.ModuloRTU1 = t.AggiungiModulo(Moduli.TipoModulo.mtWS4_Mach4_485, Nothing, Nothing, "")
                ElseIf nuovoTarget = TWS.TargetType.Cnt_TWS3_RTU Then
                    t.ModuloRTU1 = t.AggiungiModulo(Moduli.TipoModulo.mtTC2MRTU, Nothing, Nothing, "")
                ElseIf nuovoTarget = TWS.TargetType.Cnt_4C_RTU Then
                    t.ModuloRTU1 = t.AggiungiModulo(Moduli.TipoModulo.mt4C, Nothing, Nothing, "")
                ElseIf nuovoTarget = TWS.TargetType.Cnt_TCP_RTU Then
                    t.ModuloRTU1 = t.AggiungiModulo(Moduli.TipoModulo.mt4CTCP, Nothing, Nothing, "")
                End If

                mModificato = False

                ' isRTU holds IsRTU1 from before the change, so the two tests detect a switch to
                ' non-RTU and a switch to RTU, and add or remove the module form to match.
                If isRTU AndAlso Not mTWS.IsRTU1 Then
                    ' Se RTU__>Non RTU cancella Form Moduloserial (non c'è più il modulo)
                    FormMain.EliminaModuloRTU()
                End If

                If Not isRTU AndAlso mTWS.IsRTU1 Then
                    ' Se Non RTU__>RTU crea Form Modulo serial
                    FormMain.AggiungiModuloRTU(mTWS.ModuloRTU1)
                End If

                FormMain.AggiornaModuli()
                FormMain.AggiornaTV()
                MyBase.Dispose()
            Else
                ' Answering No restores the stored target. This raises the event again with the
                ' old value, which then goes through the Z_MINIRTU or Z_TWS11 branch when the old
                ' target is one of those.
                cmbTarget.SelectedValue = CInt(t.Target)
            End If
        Else

            ' Z_MINIRTU enables the PPP group. Z_TWS11 unchecks ping, whose handler also disables
            ' the test ping field, and disables the group. The TWS itself changes only on Apply.
            If nuovoTarget = TWS.TargetType.Z_MINIRTU Then
                gbPPP.Enabled = True
                CtlMiniRTU.Target = TWS.TargetType.Z_MINIRTU
            Else
                chkPingEnable.Checked = False
                gbPPP.Enabled = False
                CtlMiniRTU.Target = TWS.TargetType.Z_TWS11
            End If
            modifica()
        End If
    End Sub

    Private Sub chkDHCPClient_CheckedChanged(sender As Object, e As EventArgs) Handles chkDHCPClient.CheckedChanged
        ' DHCP only disables the static address fields, and modifica still checks their IsValid
        ' whatever the DHCP state.
        txtAddress.Enabled = Not chkDHCPClient.Checked
        txtNetmask.Enabled = Not chkDHCPClient.Checked
        txtGateway.Enabled = Not chkDHCPClient.Checked
        txtDNS.Enabled = Not chkDHCPClient.Checked
        modifica()
    End Sub

    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        ' Sending is enabled after Load and after Apply, and any edit disables it again in
        ' modifica.
        FormMain.ConfigToTWS()
    End Sub

    Private Sub chkPingEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPingEnable.CheckedChanged
        txtTestPing.Enabled = chkPingEnable.Checked
        modifica()
    End Sub

    Private Sub chkNTPEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkNTPEnable.CheckedChanged
        txtNTPPrimaryServer.Enabled = chkNTPEnable.Checked
        ' After ZeroOrOne changes, the primary server is validated again at once, so its error
        ' icon matches the new NTP state.
        txtNTPPrimaryServer.ZeroOrOne = Not chkNTPEnable.Checked
        eventiValidazione(txtNTPPrimaryServer, EventArgs.Empty)
        txtNTPSecondaryServer.Enabled = chkNTPEnable.Checked
        modifica()
    End Sub
End Class
End Namespace
