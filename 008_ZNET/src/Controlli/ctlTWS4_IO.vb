' Edits the I/O and security settings of the TWS4_IO module that a TWS holds in ModuloRTU1. Init
' fills each combo with its fixed list of choices and then shows the module's current values.
' ToCtl and FromCtl copy the settings between the module and the combos, and FromCtl also records
' whether the security level changed so the host can ask for a reboot. ConfigToFrm and
' ConfigToStraton read the same positional configuration lines and correct out-of-range values.
' ConfigToFrm applies the result to the combos, while ConfigToStraton writes it straight to the
' module.
Imports Landador.Utils
Imports ZNET.Moduli.TWS.TWSPageGen
Imports Landador.Controlli
Imports ZNET.DS.TabelleDS
Imports ZNET.TestiNs

Namespace Controlli
Public Class ctlTWS4_IO
    ''' <summary>
    ''' Set only in Init from TWS.ModuloRTU1, and every other public method dereferences it, so Init
    ''' must run before ToCtl, FromCtl or ConfigToStraton.
    ''' </summary>
    Private mTWS4_IO As Moduli.TWS4_IO
    Private mTWS As TWS
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' There is one ID/name lookup table per combo, filled once in initInternal; the ID column is
    ''' what SelectedValue reads and writes.
    ''' </summary>
    Private mDtOutput1 As New ID_NomeDataTable
    Private mDtOutput2 As New ID_NomeDataTable
    Private mDtInOut1 As New ID_NomeDataTable
    Private mDtInOut2 As New ID_NomeDataTable
    Private mDtSicurezza As New ID_NomeDataTable
    ''' <summary>
    ''' Recomputed by each FromCtl from a change of security level, or set through IsReboot; the host
    ''' ORs it into ParametriStraton.IsReboot.
    ''' </summary>
    Private mIsReboot As Boolean = False

    ''' <summary>Init del controllo.</summary>   
    Public Sub Init(ByVal tws As TWS)
        Me.mTWS = tws
        ' CType on a reference type throws InvalidCastException if ModuloRTU1 is not a TWS4_IO.
        Me.mTWS4_IO = CType(Me.mTWS.ModuloRTU1, Moduli.TWS4_IO)
        ' The combos need their data sources before ToCtl sets SelectedValue, otherwise the
        ' module's values could not be selected.
        Me.initInternal()
        Me.ToCtl()
    End Sub

    ''' <summary>Copio dall'oggetto al controllo.</summary>
    Public Sub ToCtl()
        ' cmbSettingOutput1 is not copied because its list holds a single fixed entry.
        With Me.mTWS4_IO
            Me.cmbSettingOutput2.SelectedValue = .SettingOutput2
            Me.cmbSettingInOut1.SelectedValue = .SettingInOut1
            Me.cmbSettingInOut2.SelectedValue = .SettingInOut2
            Me.cmbSettingSicurezza.SelectedValue = .SettingSicurezza
        End With
    End Sub

    ''' <summary>Copio dal controllo all'oggetto.</summary>
    Public Sub FromCtl()
        With Me.mTWS4_IO
            .SettingOutput2 = CInt(Me.cmbSettingOutput2.SelectedValue)
            .SettingInOut1 = CInt(Me.cmbSettingInOut1.SelectedValue)
            .SettingInOut2 = CInt(Me.cmbSettingInOut2.SelectedValue)
            ' The new level is compared with the module's value before it is overwritten. For
            ' example, LevelVpn changed to LevelAttivaSMS gives True, while keeping the same level
            ' gives False and clears a True set earlier through IsReboot.
            Dim col As Integer = CInt(Me.cmbSettingSicurezza.SelectedValue)
            Me.mIsReboot = (.SettingSicurezza <> col)
            .SettingSicurezza = CInt(Me.cmbSettingSicurezza.SelectedValue)
        End With
    End Sub

    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbSettingOutput1.SelectedIndexChanged, cmbSettingOutput2.SelectedIndexChanged, _
        cmbSettingInOut1.SelectedIndexChanged, cmbSettingInOut2.SelectedIndexChanged, _
        cmbSettingSicurezza.SelectedIndexChanged
        ' Only RegExTextBox2 senders get an error mark; the combo senders go straight to
        ' OnTextChanged.
        If TypeOf sender Is RegExTextBox2 Then
            Dim rtb As RegExTextBox2 = CType(sender, RegExTextBox2)
            If rtb.IsValid Then
                Me.mEP.SetError(rtb, String.Empty)
            Else
                Me.mEP.SetError(rtb, rtb.GetErrorMessage())
            End If
        End If
        ' Any selection change is raised as TextChanged, so the host learns of the edit through a
        ' single event.
        Me.OnTextChanged(e)
    End Sub

    Public ReadOnly Property IsOK() As Boolean
        Get
            ' No validation is done here; the value is True unconditionally.
            Return True
        End Get
    End Property

    Public Property IsReboot() As Boolean
        Get
            Return Me.mIsReboot
        End Get
        Set(ByVal value As Boolean)
            Me.mIsReboot = value
        End Set
    End Property

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub initInternal()
        ' A single entry, so this combo offers only one choice.
        Me.mDtOutput1.AddID_NomeRow(PortOutMode.ZPASS2S2_ConnessioneRemotaAttiva, TestiLoc.frmModuli.ZPASS2S2_ConnessioneRemotaAttiva)
        ControlUtils.SetDataSourceCombo(Me.cmbSettingOutput1, Me.mDtOutput1)

        Me.mDtOutput2.AddID_NomeRow(PortOutMode.ZPASS2S2_UscitaGenerica, TestiLoc.frmModuli.ZPASS2S2_UscitaGenerica)
        Me.mDtOutput2.AddID_NomeRow(PortOutMode.ZPASS2S2_ToggleRemoto, TestiLoc.frmModuli.ZPASS2S2_ToggleRemoto)
        ControlUtils.SetDataSourceCombo(Me.cmbSettingOutput2, Me.mDtOutput2)

        Me.mDtInOut1.AddID_NomeRow(PortInOutMode.ZPASS2S2_DisabilitazioneConnessioneRemota, TestiLoc.frmModuli.ZPASS2S2_DisabilitazioneConnessioneRemota)
        ControlUtils.SetDataSourceCombo(Me.cmbSettingInOut1, Me.mDtInOut1)

        Me.mDtInOut2.AddID_NomeRow(PortInOutMode.ZPASS2S2_IngressoGenerico, TestiLoc.frmModuli.ZPASS2S2_IngressoGenerico)
        Me.mDtInOut2.AddID_NomeRow(PortInOutMode.ZPASS2S2_UscitaGenerica, TestiLoc.frmModuli.ZPASS2S2_UscitaGenerica)
        Me.mDtInOut2.AddID_NomeRow(PortInOutMode.ZPASS2S2_AllarmeLocale, TestiLoc.frmModuli.ZPASS2S2_AllarmeLocale)
        ControlUtils.SetDataSourceCombo(Me.cmbSettingInOut2, Me.mDtInOut2)

        ' The levels are listed in order; ConfigToFrm and ConfigToStraton treat LevelVpn and
        ' LevelAttivaSMS as the lower and upper bounds.
        Me.mDtSicurezza.AddID_NomeRow(Moduli.TWS4_IO.LevelVpn, TestiLoc.frmModuli.ZPASS2S2_ConnessioneVPN)
        Me.mDtSicurezza.AddID_NomeRow(Moduli.TWS4_IO.LevelServizioVpn, TestiLoc.frmModuli.ZPASS2S2_ServizioVPN)
        Me.mDtSicurezza.AddID_NomeRow(Moduli.TWS4_IO.LevelAttivaInternet, TestiLoc.frmModuli.ZPASS2S2_ConnessioneInternet)
        Me.mDtSicurezza.AddID_NomeRow(Moduli.TWS4_IO.LevelAttivaSMS, TestiLoc.frmModuli.ZPASS2S2_ServizioSMS)
        ControlUtils.SetDataSourceCombo(Me.cmbSettingSicurezza, Me.mDtSicurezza)

    End Sub

    Public Sub ConfigToFrm(ByVal righe As List(Of String))
        Dim ri As Integer
        Dim v As String
        Dim n As Integer
        ' Each line's meaning depends only on its index. Only indices 4, 6 and 7 are applied;
        ' indices 0 to 3, 5 and anything past 7 are ignored.
        For ri = 0 To righe.Count - 1
            v = righe(ri)
            Select Case ri
                Case 1 '        Porta seriale Audit I/O 1
                Case 2 '        Interruttore allarme
                Case 3 '        Modalita ingresso antieffrazione
                Case 4 'Selettore out 1
                    n = PortOutMode.ZPASS2S2_UscitaGenerica
                    ' If the line does not parse as an integer, the combo keeps its current
                    ' selection.
                    If Integer.TryParse(v, n) Then
                        ' Any number other than the two valid output modes falls back to
                        ' UscitaGenerica, so a line holding a value outside those two selects
                        ' generic output.
                        If n <> PortOutMode.ZPASS2S2_ToggleRemoto AndAlso n <> PortOutMode.ZPASS2S2_UscitaGenerica Then
                            n = PortOutMode.ZPASS2S2_UscitaGenerica
                        End If
                        Me.cmbSettingOutput2.SelectedValue = n
                    End If
                Case 6 'Selettore In/Out
                    n = PortInOutMode.ZPASS2S2_UscitaGenerica
                    If Integer.TryParse(v, n) Then
                        Select Case n
                            ' The three accepted modes are kept unchanged; any other number
                            ' becomes UscitaGenerica.
                            Case PortInOutMode.ZPASS2S2_IngressoGenerico, PortInOutMode.ZPASS2S2_UscitaGenerica, PortInOutMode.ZPASS2S2_AllarmeLocale
                            Case Else
                                n = PortInOutMode.ZPASS2S2_UscitaGenerica
                        End Select
                        Me.cmbSettingInOut2.SelectedValue = n
                    End If
                Case 7 'Livello sicurezza
                    n = 1
                    If Integer.TryParse(v, n) Then
                        ' A level below LevelVpn or above LevelAttivaSMS is reset to LevelVpn
                        ' before it is selected.
                        If n < Moduli.TWS4_IO.LevelVpn OrElse n > Moduli.TWS4_IO.LevelAttivaSMS Then
                            n = Moduli.TWS4_IO.LevelVpn
                        End If
                        Me.cmbSettingSicurezza.SelectedValue = n
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Uses the same index mapping and corrections as ConfigToFrm but writes to the module
    ''' directly. It neither updates the combos nor recomputes mIsReboot, so call ToCtl afterwards
    ''' to show the result.
    ''' </summary>
    Public Sub ConfigToStraton(ByVal righe As List(Of String))
        Dim ri As Integer
        Dim v As String
        Dim n As Integer
        For ri = 0 To righe.Count - 1
            v = righe(ri)
            Select Case ri
                Case 1 '        Porta seriale Audit I/O 1
                Case 2 '        Interruttore allarme
                Case 3 '        Modalita ingresso antieffrazione
                Case 4 'Selettore out 1
                    n = PortOutMode.ZPASS2S2_UscitaGenerica
                    If Integer.TryParse(v, n) Then
                        ' Invalid output modes fall back to UscitaGenerica, as in ConfigToFrm.
                        If n <> PortOutMode.ZPASS2S2_ToggleRemoto AndAlso n <> PortOutMode.ZPASS2S2_UscitaGenerica Then
                            n = PortOutMode.ZPASS2S2_UscitaGenerica
                        End If
                        Me.mTWS4_IO.SettingOutput2 = n
                    End If
                Case 6 'Selettore In/Out
                    n = PortInOutMode.ZPASS2S2_UscitaGenerica
                    If Integer.TryParse(v, n) Then
                        Select Case n
                            Case PortInOutMode.ZPASS2S2_IngressoGenerico, PortInOutMode.ZPASS2S2_UscitaGenerica, PortInOutMode.ZPASS2S2_AllarmeLocale
                            Case Else
                                n = PortInOutMode.ZPASS2S2_UscitaGenerica
                        End Select
                        Me.mTWS4_IO.SettingInOut2 = n
                    End If
                Case 7 'Livello sicurezza
                    n = 1
                    If Integer.TryParse(v, n) Then
                        ' Out-of-range levels become LevelVpn. Writing the level here leaves
                        ' mIsReboot untouched, unlike FromCtl.
                        If n < Moduli.TWS4_IO.LevelVpn OrElse n > Moduli.TWS4_IO.LevelAttivaSMS Then
                            n = Moduli.TWS4_IO.LevelVpn
                        End If
                        Me.mTWS4_IO.SettingSicurezza = n
                    End If
            End Select
        Next

    End Sub

End Class
End Namespace
