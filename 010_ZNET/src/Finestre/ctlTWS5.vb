' Edits the settings of one TWS object inside a user control. On load it fills combos and fields
' from the object, and every edit sets a modified flag. Apply or OK writes the fields back into
' the object, its ParametriTws5 settings and its four serial sub-controls. Change handlers
' revalidate the regex text boxes through one shared ErrorProvider, then recompute whether OK and
' Apply may be enabled. The send-config button is disabled while edits are unapplied. VPN can stay
' checked only while the three certificate and key files exist, and the IChiusura members let a
' host query validity and modified state and trigger a save.
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.TestiNs
Imports System.IO

Namespace Finestre
Public Class ctlTWS5
    Implements IChiusura

    ''' <summary>
    ''' Set by modifica on every edit and cleared on load, apply and cancel; Apply writes back only
    ''' while it is True.
    ''' </summary>
    Private mModificato As Boolean
    Private mTWS As TWS
    ''' <summary>
    ''' One provider for all validated boxes; an empty message clears a box's error icon.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)


    '---------------------------------------------------------
    '  Init Form
    '---------------------------------------------------------
    Public Sub New(ByVal t As TWS)

        ' Chiamata richiesta da Progettazione Windows Form.
        Me.InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTWS = t

    End Sub

    ''' <summary>
    ''' Binds both combos before toFrm assigns SelectedValue, so the stored values can match an
    ''' item. The NTP and time-zone group boxes stay hidden, yet their fields are still loaded and
    ''' saved.
    ''' </summary>
    Private Sub init()
        ControlUtils.SetDataSourceCombo(cmbTarget, Config.Tabelle.TargetTypeTWS5)
        ControlUtils.SetDataSourceCombo(cmbTimeZone, Config.Tabelle.TimeZone)

        gbNTP.Visible = False
        gbTimeZone.Visible = False
    End Sub

    ''' <summary>
    ''' toFrm fires change handlers that call modifica and set the flag, so the flag is reset
    ''' afterward, leaving Apply disabled and sending enabled for an unedited form.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        toFrm()
        mModificato = False
        btnApplica.Enabled = mModificato
        btnInviaConfig.Enabled = True
    End Sub

    Private Sub toFrm()
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

        With mTWS
            ' The enum is cast to Integer to match the combo's values; a new selection also raises
            ' cmbTarget_SelectedIndexChanged, which swaps the CPU picture.
            cmbTarget.SelectedValue = CInt(.Target)
            lblProgSystem.Text = "Codesys"

            txtModbusSlaveTcpPort.SetValue(.ModbusSlaveTcpPort)
            txtTimeoutTCP.Text = .TimeoutTCP.ToString()

            With .ParametriTws5

                txtAddress.Text = .IpAddress

                chkPPPEnable.Checked = .PPP
                txtPPPGprsApn.Text = .GprsApn
                txtPPPUserGprs.Text = .GprsUser
                txtPPPPasswordGprs.Text = .GprsPassword

                txtUserAdmin.Text = .AdminUser
                txtPasswordAdmin.Text = .AdminPassword
                txtUserUser.Text = .GuestUser
                txtPasswordUser.Text = .GuestPassword


                chkSyslogEnable.Checked = .Syslog
                txtSyslogAddress.Text = .SyslogAddress


                ' Shown as enabled only when the stored flag is set and all three VPN files exist;
                ' the check also refreshes the three file labels.
                chkVPNEnable.Checked = .VPN AndAlso fileCertificatoOK()
                txtVPNServer.Text = .VpnServer
                txtVPNPort.SetValue(.VpnPort)

                cmbTimeZone.SelectedValue = CStr(.TimeZone)

                chkNTPEnable.Checked = .NTP
                txtNTPPrimaryServer.Text = .PrimaryNTPServer
                txtNTPSecondaryServer.Text = .SecondaryNTPServer

            End With

            ' Each serial control gets the matching entry of Serials, so indexes 0 to 3 must
            ' exist.
            CtlSerial0.Init(mTWS.Serials(0))
            CtlSerial1.Init(mTWS.Serials(1))
            CtlSerial2.Init(mTWS.Serials(2))
            CtlSerial3.Init(mTWS.Serials(3))
        End With
    End Sub

    ''' <summary>
    ''' Writes every field back into the object; Integer.Parse throws if the timeout text is not a
    ''' whole number.
    ''' </summary>
    Private Sub fromFrm()
        Dim t As TWS
        t = Me.mTWS
        With t
            .Target = cmbTarget.SelectedValue
            .TimeoutTCP = Integer.Parse(txtTimeoutTCP.Text)

            ' Decimal.ToInt32 and Decimal.ToUInt16 truncate any fraction and throw if the value is
            ' outside the target type's range.
            .ModbusSlaveTcpPort = Decimal.ToInt32(txtModbusSlaveTcpPort.Value)
            Dim pp = .ParametriTws5
            pp.IpAddress = txtAddress.Text

            pp.Syslog = chkSyslogEnable.Checked
            pp.SyslogAddress = txtSyslogAddress.Text

            pp.AdminUser = txtUserAdmin.Text
            pp.AdminPassword = txtPasswordAdmin.Text
            pp.GuestUser = txtUserUser.Text
            pp.GuestPassword = txtPasswordUser.Text

            pp.VPN = chkVPNEnable.Checked
            pp.VpnServer = txtVPNServer.Text
            pp.VpnPort = Decimal.ToUInt16(txtVPNPort.Value)

            pp.TimeZone = cmbTimeZone.SelectedValue

            pp.NTP = chkNTPEnable.Checked
            pp.PrimaryNTPServer = txtNTPPrimaryServer.Text
            pp.SecondaryNTPServer = txtNTPSecondaryServer.Text

            pp.PPP = chkPPPEnable.Checked
            pp.GprsApn = txtPPPGprsApn.Text
            pp.GprsUser = txtPPPUserGprs.Text
            pp.GprsPassword = txtPPPPasswordGprs.Text

            ' Each serial control first pushes its edits into its entry, then reloads from it, so
            ' the display shows what was stored.
            CtlSerial0.CtlToTws()
            CtlSerial1.CtlToTws()
            CtlSerial2.CtlToTws()
            CtlSerial3.CtlToTws()
            CtlSerial0.TwsToCtl()
            CtlSerial1.TwsToCtl()
            CtlSerial2.TwsToCtl()
            CtlSerial3.TwsToCtl()
            ' Marks the object as changed, then calls FormMain.AggiornaTV.
            .Modificato = True
            FormMain.AggiornaTV()
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Does nothing unless an edit is pending; afterward sending is re-enabled because the object
    ''' now matches the form.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        If mModificato Then
            fromFrm()
            mModificato = False
            btnApplica.Enabled = mModificato
            btnInviaConfig.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Discards edits: the control is disposed without fromFrm, so the object keeps its values.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' When the sender is a regex text box, its error icon is refreshed; other senders, such as
    ''' combos and serial controls, only trigger modifica. It is also called directly to revalidate
    ''' a box after its ZeroOrOne rule changes.
    ''' </summary>
    Private Sub eventiValidazione(sender As Object, e As EventArgs) Handles cmbTarget.SelectedIndexChanged, _
        CtlSerial0.TextChanged, CtlSerial1.TextChanged, CtlSerial2.TextChanged, CtlSerial3.TextChanged, _
        cmbTimeZone.SelectedIndexChanged, txtUserAdmin.TextChanged, txtAddress.TextChanged, _
        txtPasswordAdmin.TextChanged, txtUserUser.TextChanged, txtPasswordUser.TextChanged, _
        txtVPNServer.TextChanged, txtVPNPort.TextChanged, txtNTPPrimaryServer.TextChanged, txtNTPSecondaryServer.TextChanged, _
        txtPPPGprsApn.TextChanged, txtPPPUserGprs.TextChanged, txtPPPPasswordGprs.TextChanged, txtModbusSlaveTcpPort.TextChanged, _
        chkSyslogEnable.CheckedChanged, txtTimeoutTCP.TextChanged

        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim t As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
            If t.IsValid Then
                mEP.SetError(t, String.Empty)
            Else
                mEP.SetError(t, t.GetErrorMessage())
            End If
        End If

        modifica()
    End Sub

    ''' <summary>
    ''' Sets each label to the fixed file name when its file exists, or empties it, and returns
    ''' False if any file is missing. With no object it returns True and leaves the labels
    ''' untouched.
    ''' </summary>
    Private Function fileCertificatoOK() As Boolean
        If mTWS Is Nothing Then Return True

        Dim isOK As Boolean = True

        With mTWS.ParametriTws5
            If File.Exists(.FileNameCaCertificate) Then
                lblCertificatoCA.Text = "ca.crt"
            Else
                lblCertificatoCA.Text = String.Empty
                isOK = False
            End If
            If File.Exists(.FileNameClientCertificate) Then
                lblCertificatoClient.Text = "client.crt"
            Else
                lblCertificatoClient.Text = String.Empty
                isOK = False
            End If
            If File.Exists(.FileNameClientKey) Then
                lblChiaveClient.Text = "client.key"
            Else
                lblChiaveClient.Text = String.Empty
                isOK = False
            End If

        End With

        Return isOK
    End Function

    ''' <summary>
    ''' Combines the validity of the always-required boxes with the boxes of each enabled optional
    ''' section, and OK follows the result. For example, with PPP unchecked an invalid APN does not
    ''' block OK, but with PPP checked it does. The VPN server box is always included; its ZeroOrOne
    ''' rule is switched by the VPN checkbox.
    ''' </summary>
    Private Sub modifica()
        Me.mModificato = True
        Dim datiOK = txtUserAdmin.IsValid AndAlso txtPasswordAdmin.IsValid AndAlso _
            txtUserUser.IsValid AndAlso txtPasswordUser.IsValid AndAlso txtAddress.IsValid AndAlso _
            txtTimeoutTCP.IsValid AndAlso _
            (Not chkNTPEnable.Checked OrElse (txtNTPPrimaryServer.IsValid AndAlso txtNTPSecondaryServer.IsValid)) AndAlso _
            (Not chkPPPEnable.Checked OrElse (txtPPPGprsApn.IsValid AndAlso txtPPPUserGprs.IsValid AndAlso txtPPPPasswordGprs.IsValid)) AndAlso _
            (Not chkSyslogEnable.Checked OrElse txtSyslogAddress.IsValid) AndAlso _
            (txtVPNServer.IsValid)
        ' If VPN was checked, unchecking it raises chkVPNEnable_CheckedChanged, which calls
        ' modifica again.
        If fileCertificatoOK() = False Then chkVPNEnable.Checked = False
        btnOK.Enabled = datiOK
        btnApplica.Enabled = btnOK.Enabled AndAlso Me.mModificato
        ' Any edit blocks sending until it is applied.
        btnInviaConfig.Enabled = False
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then loadHelp()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        loadHelp()
    End Sub

    Private Sub loadHelp()
        Config.HTMLHelp.VisualizzaTopic(TC.SelectedTab.Tag.ToString, Nothing)
    End Sub
#Region "Implementazione di IChiusura"
    ''' <summary>
    ''' Reflects the result of the last modifica run.
    ''' </summary>
    Public ReadOnly Property DatiOK As Boolean Implements IChiusura.DatiOK
        Get
            Return btnOK.Enabled
        End Get
    End Property

    Public Property Modificato As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets a host save without pressing a button; like Apply, it writes only while an edit is
    ''' pending.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)

    End Sub
#End Region

    Private Sub cmbTarget_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTarget.SelectedIndexChanged
        Dim targetType = CType(cmbTarget.SelectedValue, TWS.TargetType)
        ' The resource name is Foto_ followed by the enum member name; ResourceManager.GetObject
        ' returns Nothing for a missing name, which clears the picture.
        pbCPU.Image = CType(Risorse.AppRes.ResourceManager.GetObject("Foto_" & targetType.ToString), Bitmap)
    End Sub
    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        FormMain.ConfigToTWS()
    End Sub
    ''' <summary>
    ''' The GPRS fields are editable only with PPP on, and modifica validates them only then.
    ''' </summary>
    Private Sub chkPPPEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPPPEnable.CheckedChanged
        txtPPPGprsApn.Enabled = chkPPPEnable.Checked
        txtPPPUserGprs.Enabled = chkPPPEnable.Checked
        txtPPPPasswordGprs.Enabled = chkPPPEnable.Checked
        modifica()
    End Sub
    Private Sub chkNTPEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkNTPEnable.CheckedChanged
        txtNTPPrimaryServer.Enabled = chkNTPEnable.Checked
        ' ZeroOrOne is switched on while NTP is off, and the box is revalidated at once so its
        ' icon follows the new rule.
        txtNTPPrimaryServer.ZeroOrOne = Not chkNTPEnable.Checked
        eventiValidazione(txtNTPPrimaryServer, EventArgs.Empty)
        txtNTPSecondaryServer.Enabled = chkNTPEnable.Checked
        modifica()
    End Sub
    Private Sub chkSyslogEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkSyslogEnable.CheckedChanged
        txtSyslogAddress.Enabled = chkSyslogEnable.Checked
        txtSyslogAddress.ZeroOrOne = Not chkSyslogEnable.Checked
        ' When Syslog is turned off with an invalid address, the text is cleared and the handler
        ' is run directly to refresh the error icon.
        If chkSyslogEnable.Checked = False AndAlso txtSyslogAddress.IsValid = False Then
            txtSyslogAddress.Text = String.Empty
            txtSyslogAddress_TextChanged(txtSyslogAddress, EventArgs.Empty)
        End If
        modifica()
    End Sub
    ''' <summary>
    ''' Handled apart from eventiValidazione: it sets or clears the error, then recomputes through
    ''' modifica.
    ''' </summary>
    Private Sub txtSyslogAddress_TextChanged(sender As Object, e As EventArgs) Handles txtSyslogAddress.TextChanged
        Dim t As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
        If t.IsValid = False Then
            mEP.SetError(t, t.GetErrorMessage)
        Else
            mEP.SetError(t, String.Empty)
        End If
        modifica()
    End Sub
    Private Sub chkVPNEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkVPNEnable.CheckedChanged
        ' The server box's ZeroOrOne rule follows the checkbox, and the box is revalidated right
        ' away.
        txtVPNServer.ZeroOrOne = Not chkVPNEnable.Checked
        eventiValidazione(txtVPNServer, EventArgs.Empty)
        modifica()
    End Sub
    ''' <summary>
    ''' Copies the chosen file over the CA certificate path in ParametriTws5, replacing any existing
    ''' file. A failed copy is written to the object's log and leaves the label unchanged. This does
    ''' not call modifica.
    ''' </summary>
    Private Sub btnCertificatoCA_Click(sender As Object, e As EventArgs) Handles btnCertificatoCA.Click
        Dim f = New OpenFileDialog()
        f.CheckFileExists = True
        f.InitialDirectory = Config.CartellaProgetti
        f.FileName = String.Empty
        f.Filter = "File crt (*.crt)|*.crt"
        f.FilterIndex = 1
        f.AddExtension = True
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                File.Copy(f.FileName, mTWS.ParametriTws5.FileNameCaCertificate, True)
                lblCertificatoCA.Text = "ca.crt"
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
        f = Nothing
    End Sub
    ''' <summary>
    ''' Same flow as the CA button, targeting the client certificate path.
    ''' </summary>
    Private Sub btnCertificatoClient_Click(sender As Object, e As EventArgs) Handles btnCertificatoClient.Click
        Dim f = New OpenFileDialog()
        f.CheckFileExists = True
        f.InitialDirectory = Config.CartellaProgetti
        f.FileName = String.Empty
        f.Filter = "File crt (*.crt)|*.crt"
        f.FilterIndex = 1
        f.AddExtension = True
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                File.Copy(f.FileName, mTWS.ParametriTws5.FileNameClientCertificate, True)
                lblCertificatoClient.Text = "client.crt"
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
        f = Nothing
    End Sub
    ''' <summary>
    ''' Same flow, limited to .key files and targeting the client key path.
    ''' </summary>
    Private Sub btnChiaveClient_Click(sender As Object, e As EventArgs) Handles btnChiaveClient.Click
        Dim f = New OpenFileDialog()
        f.CheckFileExists = True
        f.InitialDirectory = Config.CartellaProgetti
        f.FileName = String.Empty
        f.Filter = "File key (*.key)|*.key"
        f.FilterIndex = 1
        f.AddExtension = True
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                File.Copy(f.FileName, mTWS.ParametriTws5.FileNameClientKey, True)
                lblChiaveClient.Text = "client.key"
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
        f = Nothing
    End Sub

End Class
End Namespace
