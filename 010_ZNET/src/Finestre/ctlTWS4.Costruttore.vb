' Builds and tears down a user control that edits the configuration of a TWS object. The
' constructor keeps the TWS and two tab pages, and the Load handler then calls init to mask the
' credential boxes, set the read/send buttons, collect the child serial and port-mapping controls
' and fill the combo boxes. toFrm then runs with modification tracking turned off, so this first
' fill does not mark the control as changed. Dispose stops event handling, drops the TWS reference
' and disposes the copied target table.
Imports System.Windows.Forms
Imports ZNET.Controlli
Imports ZNET.TestiNs
Imports Landador.Utils
Imports Landador.Controlli
Imports System.ComponentModel
Imports System.Collections.Generic

Namespace Finestre
Partial Public Class ctlTWS4
    Inherits System.Windows.Forms.UserControl
    Implements IChiusura

    Protected WithEvents btnLeggiConfig As Button

    Private mModificato As Boolean = False

    Private mEnableEvents As Boolean = False
    Private mEnableModifications As Boolean = False
    Private mEP As New ErrorProvider(Me)

    Private mReadOnce As Boolean = False

    Public Sub New(ByVal t As TWS)
        InitializeComponent()
        mTpIO = tpIO
        mTpDDNS = tpDDNS
        ' Must be set before Load, because init reads AvailableSerials from it.
        mTWS = t

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Cleared first so that handlers checking this flag do nothing while the control is
            ' torn down.
            mEnableEvents = False

            mTWS = Nothing

            ' mDT is only created in init, so it is still Nothing if the control is disposed
            ' before it ever loaded.
            If mDT IsNot Nothing Then
                mDT.Dispose()
            End If

            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub init()
        ' Set password text box
        StratonHelper.SetPasswordPattern(txtVpnBoxPassword)
        StratonHelper.SetPasswordPattern(txtVpnBoxTagName)
        StratonHelper.SetPasswordPattern(txtPPPUserGprs)
        StratonHelper.SetPasswordPattern(txtPPPPasswordGprs)
        StratonHelper.SetPasswordPattern(txtUserFTP)
        StratonHelper.SetPasswordPattern(txtPasswordFTP)
        StratonHelper.SetPasswordPattern(txtUserAdmin)
        StratonHelper.SetPasswordPattern(txtPasswordAdmin)
        StratonHelper.SetPasswordPattern(txtUserUser)
        StratonHelper.SetPasswordPattern(txtPasswordUser)
        StratonHelper.SetPasswordPattern(txtUserWebGuest)
        StratonHelper.SetPasswordPattern(txtPasswordWebGuest)


        ' Aligns the embedded IO control with the left edge of its container.
        ctlTWS4_IO.Left = 0

        ' Init immagini bottone legittura/scrittura
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

        ' Setto i controlli figli
        mCtlSerial = ControlUtils.GetControlList(Of ctlSerial)(tpSerial, CtlSerial0)

        ' Relies on mTWS, which the constructor sets before Load fires.
        availableSerials = mTWS.AvailableSerials

        ' Setto i controlli figli
        mCtlPortMapping = ControlUtils.GetControlList(Of ctlPortMapping)(tpRouter, CtlPortMapping0)

        ' Shared memory size
        ControlUtils.SetDataSourceCombo(cmbSharedMemorySize, Config.Tabelle.SharedMemorySize)

        ' The order of these items sets their indexes: 0 is Switch and 1 is LAN/WAN.
        cmbModoEthernet.Items.Add("Switch")
        cmbModoEthernet.Items.Add("LAN/WAN")

        ' A copy is bound, so the combo gets its own table and leaves the shared Config table
        ' untouched. Dispose releases this copy.
        mDT = Config.Tabelle.TargetTypeTWS4.Copy()

        ControlUtils.SetDataSourceCombo(cmbTarget, mDT)

        ControlUtils.SetDataSourceCombo(cmbTimeZone, Config.Tabelle.TimeZone)

        ControlUtils.SetDataSourceCombo(cmbModemAvailable, Config.TabLingua.StratonModemAvailable)

        ControlUtils.SetDataSourceCombo(cmbModbusWritePeriodic, Config.TabLingua.ScrittureModbus)

        cmbVpnMode.Items.Add("OpenVPN")
        cmbVpnMode.Items.Add("VPN Box")

        ControlUtils.SetDataSourceCombo(cmbUpsMode, Config.TabLingua.UPSMode)

        ' Index 0 is the localized "none" entry, followed by the three authentication choices.
        With cmbPPPAutenticazione
            .Items.Add(TestiLoc.Moduli.Nessuna)
            .Items.Add("CHAP/PAP")
            .Items.Add("CHAP")
            .Items.Add("PAP")

        End With

        cmbDnsMode.Items.Add(TestiLoc.Moduli.Statico)
        cmbDnsMode.Items.Add(StratonProperties.DnsModeType.DHCP.ToString)

        With cmbApnMode.Items
            .Add(TestiLoc.Moduli.Automatico)
            .Add(TestiLoc.Moduli.Manuale)
        End With

        With cmbWebServerProtocol.Items
            .Add("HTTP/HTTPS")
            .Add("HTTPS")
            .Add("HTTP")
        End With

        With cmbFileTransferProtocol.Items
            .Add("FTP/SFTP")
            .Add("SFTP")
            .Add("FTP")
        End With
    End Sub


    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        ' Events are turned on before toFrm, but modifications stay off so that values loaded into
        ' the controls are not treated as user edits.
        mEnableEvents = True
        mEnableModifications = False
        toFrm()
        mEnableModifications = True
        ' Reset after tracking is re-enabled, so the form starts as unmodified.
        mModificato = False

        ' Apply stays disabled until a real edit happens, while sending the configuration is
        ' allowed at once.
        btnApplica.Enabled = False
        btnInviaConfig.Enabled = True
    End Sub

End Class
End Namespace
