' Hosts the settings panel for one Z_PASS2S_IO module. Init takes the module from the TWS object,
' binds each combo to a fixed table of allowed IDs, then copies the module's values into the
' combos. FromCtl writes the combo choices back to the module and records whether the security
' setting changed. ConfigToFrm and ConfigToStraton read the same positional list of text lines;
' the first fills the combos and the second writes straight into the module.
Namespace Controlli
Public Class ctlZ_PASS2S_2
#Region "Membri"
    ''' <summary>
    ''' Stays Nothing until Init runs, so ToCtl, FromCtl and ConfigToStraton all depend on Init
    ''' having been called first.
    ''' </summary>
    Private mZ_PASS2S_2 As Moduli.Z_PASS2S_IO
    Private mTWS As TWS
    ''' <summary>
    ''' Created with this control as its container; only modificato sets or clears its error marks.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Each combo gets its own table of ID and localized-name rows, filled once by initInternal.
    ''' The combos are driven by SelectedValue, which means by ID, never by position.
    ''' </summary>
    Private mDtInput1 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtOutput1 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtInput2 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtOutput2 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtInOut1 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtInOut2 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtSicurezza As New DS.TabelleDS.ID_NomeDataTable
    ''' <summary>
    ''' Recomputed on every FromCtl call, so a later call with an unchanged security value resets it
    ''' to False.
    ''' </summary>
    Private mIsReboot As Boolean = False
#End Region

#Region "Costruttori"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Init"
    ''' <summary>
    ''' The order matters: the module must be in place and the combo tables bound before ToCtl
    ''' assigns any SelectedValue.
    ''' </summary>
    Public Sub Init(tws As TWS)
        Me.mTWS = tws
        ' CType throws InvalidCastException if ModuloRTU1 holds an incompatible type.
        mZ_PASS2S_2 = CType(mTWS.ModuloRTU1, Moduli.Z_PASS2S_IO)

        ' Has to run before ToCtl, because SelectedValue only selects an ID that already exists in
        ' the bound table.
        initInternal()

        ToCtl()
    End Sub
    ''' <summary>
    ''' Tutte le proprietà di visualizzazione
    ''' </summary>
    ''' <remarks>Specifiche del progetto</remarks>
    Sub ToCtl()
        ' The Input1 and Output1 combos are never set here; each of their tables holds only one
        ' fixed entry.
        With mZ_PASS2S_2
            cmbSettingInput2.SelectedValue = .SettingInput2
            cmbSettingOutput2.SelectedValue = .SettingOutput2
            cmbSettingInOut1.SelectedValue = .SettingInOut1
            cmbSettingInOut2.SelectedValue = .SettingInOut2
            cmbSettingSicurezza.SelectedValue = .SettingSicurezza
        End With
    End Sub
#End Region
#Region "Update"
    ''' <summary>
    ''' Tutte le proprietà dai campi del form
    ''' </summary>
    ''' <remarks>Specifiche del progetto</remarks>
    Public Sub FromCtl()
        With mZ_PASS2S_2
            ' If a combo has no selection, SelectedValue is Nothing and CType turns it into 0.
            .SettingInput2 = CType(cmbSettingInput2.SelectedValue, Integer)
            .SettingOutput2 = CType(cmbSettingOutput2.SelectedValue, Integer)
            .SettingInOut1 = CType(cmbSettingInOut1.SelectedValue, Integer)
            .SettingInOut2 = CType(cmbSettingInOut2.SelectedValue, Integer)
            Dim newSettingSicurezza As Integer = CType(cmbSettingSicurezza.SelectedValue, Integer)
            ' The old value is compared before it is overwritten. For example, a module value of 1
            ' and a combo choice of 3 give True; choosing 1 again gives False.
            mIsReboot = (.SettingSicurezza <> newSettingSicurezza)
            .SettingSicurezza = CType(cmbSettingSicurezza.SelectedValue, Integer)
        End With
    End Sub

#End Region

#Region "Controlli"

    ''' <summary>
    ''' Every combo selection change ends up here, and all of them are reported the same way through
    ''' TextChanged.
    ''' </summary>
    Private Sub modificato(sender As Object, e As EventArgs) Handles cmbSettingInput1.SelectedIndexChanged,
                                                       cmbSettingOutput1.SelectedIndexChanged,
                                                       cmbSettingInput2.SelectedIndexChanged,
                                                       cmbSettingInOut2.SelectedIndexChanged,
                                                       cmbSettingOutput2.SelectedIndexChanged,
                                                       cmbSettingInOut1.SelectedIndexChanged,
                                                       cmbSettingSicurezza.SelectedIndexChanged

        ' Error marks apply only when the sender is a RegExTextBox2; any other sender skips
        ' straight to raising the event.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim ctl As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)

            If ctl.IsValid Then
                mEP.SetError(ctl, String.Empty)
            Else
                mEP.SetError(ctl, ctl.GetErrorMessage)
            End If
        End If
        ' Raises this control's own TextChanged event, so a containing form can react to an edit
        ' made in any combo.
        OnTextChanged(e)
    End Sub


    ''' <summary>
    ''' Returns True unconditionally; no field is checked.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Etichetta che indica la necessità di effettuare un reboot prima di inviare la configurazione
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>frmModificaConfigurazione</remarks>
    Public Property IsReboot() As Boolean
        Get
            Return mIsReboot
        End Get
        Set(ByVal Value As Boolean)
            mIsReboot = Value
        End Set
    End Property
#End Region
 
    Private Sub ctlZ_PASS2S_2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Builds the lookup tables and binds them. The IDs set here define the only values the combos
    ''' can show, and they match the ranges enforced by the import methods: inputs 0/1, outputs
    ''' 10/11, combined channels 0/10, security 1 to 4.
    ''' </summary>
    Private Sub initInternal()
        ' ingressi
        mDtInput1.AddID_NomeRow(2, TestiNs.TestiLoc.frmModuli.ZPASS2S2_DisabilitazioneConnessioneRemota)
        ' Input1 and Output1 each get a single fixed entry, ID 2 and ID 12 respectively.
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingInput1, mDtInput1)
        ' uscite sempre abilitate
        mDtOutput1.AddID_NomeRow(12, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ConnessioneRemotaAttiva)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingOutput1, mDtOutput1)

        ' ingressi
        mDtInput2.AddID_NomeRow(0, TestiNs.TestiLoc.frmModuli.ZPASS2S2_IngressoGenerico)
        mDtInput2.AddID_NomeRow(1, TestiNs.TestiLoc.frmModuli.ZPASS2S2_AllarmeLocale)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingInput2, mDtInput2)
        ' uscite
        mDtOutput2.AddID_NomeRow(10, TestiNs.TestiLoc.frmModuli.ZPASS2S2_UscitaGenerica)
        mDtOutput2.AddID_NomeRow(11, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ToggleRemoto)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingOutput2, mDtOutput2)

        ' ingresso ed uscita
        mDtInOut1.AddID_NomeRow(0, TestiNs.TestiLoc.frmModuli.ZPASS2S2_IngressoGenerico)
        mDtInOut1.AddID_NomeRow(10, TestiNs.TestiLoc.frmModuli.ZPASS2S2_UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingInOut1, mDtInOut1)
        ' ingresso ed uscita
        mDtInOut2.AddID_NomeRow(0, TestiNs.TestiLoc.frmModuli.ZPASS2S2_IngressoGenerico)
        mDtInOut2.AddID_NomeRow(10, TestiNs.TestiLoc.frmModuli.ZPASS2S2_UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingInOut2, mDtInOut2)


        ' Security IDs 1 to 4; FromCtl compares this setting to decide the value of IsReboot.
        mDtSicurezza.AddID_NomeRow(1, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ConnessioneVPN)
        mDtSicurezza.AddID_NomeRow(2, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ServizioVPN)
        mDtSicurezza.AddID_NomeRow(3, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ConnessioneInternet)
        mDtSicurezza.AddID_NomeRow(4, TestiNs.TestiLoc.frmModuli.ZPASS2S2_ServizioSMS)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbSettingSicurezza, mDtSicurezza)

    End Sub

#Region "Import/Export"
    ''' <summary>
    ''' Maps each line to a setting by its index in the list. Only the combos change here, and the
    ''' module is updated only when FromCtl is called later.
    ''' </summary>
    Public Sub ConfigToFrm(righe As List(Of String))
        ' An empty list gives 0 To -1, so the loop never runs; a short list simply leaves the
        ' later settings untouched.
        Dim TotalCount = righe.Count - 1
        Dim i As Integer
        Dim riga As String
        For i = 0 To TotalCount
            riga = righe(i)
            Dim num As Integer
            ' Index 0 and any index above 7 match no case and are ignored, the same as the
            ' explicit skips at 1 and 2.
            Select Case i
                Case 1
                    Continue For
                Case 2
                    Continue For

                Case 3 'settingInput2
                    num = 0
                    ' TryParse overwrites the preset num in every case. If parsing fails, the
                    ' combo keeps its current selection.
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        If num <> 0 AndAlso num <> 1 Then
                            num = 0
                        End If
                        cmbSettingInput2.SelectedValue = num
                    End If
                    Continue For
                Case 4 'settingOutput2
                    num = 10
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        If num <> 11 AndAlso num <> 10 Then
                            num = 10
                        End If
                        cmbSettingOutput2.SelectedValue = num
                    End If
                    Continue For


                Case 5 'settingInOut1
                    num = 0
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        Select Case num
                            Case 0, 10 'ok
                            Case Else
                                num = 0
                        End Select
                        cmbSettingInOut1.SelectedValue = num
                    End If
                    Continue For
                Case 6 'settingInOut2
                    ' The fallback here is 10, whereas InOut1 falls back to 0.
                    num = 10
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        Select Case num
                            Case 0, 10 'ok
                            Case Else
                                num = 10
                        End Select
                        cmbSettingInOut2.SelectedValue = num
                    End If
                    Continue For

                Case 7 'SettingSicurezza
                    num = 1
                    If Int32.TryParse(riga, num) Then
                        If num < 1 OrElse num > 4 Then
                            num = 1
                        End If
                        cmbSettingSicurezza.SelectedValue = num
                    End If
                    Continue For
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Uses the same line positions and fallbacks as ConfigToFrm, but writes into the module
    ''' instead of the combos. The combos show these values only after ToCtl is called.
    ''' </summary>
    Public Sub ConfigToStraton(righe As List(Of String))
        Dim TotalCount = righe.Count - 1
        Dim i As Integer
        Dim riga As String
        For i = 0 To TotalCount
            riga = righe(i)
            Dim num As Integer
            Select Case i
                Case 1
                    Continue For
                Case 2
                    Continue For

                Case 3 'settingInput2
                    num = 0
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        If num <> 0 AndAlso num <> 1 Then
                            num = 0
                        End If
                        ' Assigned directly to the module with no combo involved, so the panel
                        ' stays stale until it is refreshed.
                        mZ_PASS2S_2.SettingInput2 = num
                    End If
                    Continue For
                Case 4 'settingOutput2
                    num = 10
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        If num <> 11 AndAlso num <> 10 Then
                            num = 10
                        End If
                        mZ_PASS2S_2.SettingOutput2 = num
                    End If
                    Continue For


                Case 5 'settingInOut1
                    num = 0
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        Select Case num
                            Case 0, 10 'ok
                            Case Else
                                num = 0
                        End Select
                        mZ_PASS2S_2.SettingInOut1 = num
                    End If
                    Continue For
                Case 6 'settingInOut2
                    num = 10
                    If Int32.TryParse(riga, num) Then
                        ' controllo 2 valori ammessi
                        Select Case num
                            Case 0, 10 'ok
                            Case Else
                                num = 10
                        End Select
                        mZ_PASS2S_2.SettingInOut2 = num
                    End If
                    Continue For

                Case 7 'SettingSicurezza
                    num = 1
                    If Int32.TryParse(riga, num) Then
                        If num < 1 OrElse num > 4 Then
                            num = 1
                        End If
                        ' Changing security here does not touch mIsReboot, because only FromCtl
                        ' computes it.
                        mZ_PASS2S_2.SettingSicurezza = num
                    End If
                    Continue For
            End Select
        Next
    End Sub
#End Region
End Class
End Namespace
