' Hosts a settings panel for a Z_TWS4_RT module: six digital I/O pins, a security mode and two
' analog inputs, each chosen from a combo box. Init must run first: it fetches the module from the
' TWS object, fills each combo with only the codes that pin accepts, then copies the module's
' current values into the combos. ToCtl and FromCtl move values between the module and the combos.
' ConfigToFrm fills the combos from a list of text lines. ConfigToStraton writes the same kind of
' list straight into the module. FromCtl also sets IsReboot when the security mode changes.
Option Strict On
Option Explicit On


Namespace Controlli
Public Class ctlZ_TWS4_RT

    ''' <summary>
    ''' Module whose settings this panel edits, taken from the TWS passed to Init; every method
    ''' except New and initInternal dereferences it, so none of them may run before Init.
    ''' </summary>
    Private mZ_TWS4_RT As Moduli.Z_TWS4_RT
    Private mTWS As TWS

#Region " Inizializzazione "

    ''' <summary>
    ''' Shows or clears a per-control error icon from the change handler; passing Me ties the
    ''' provider to this control as its container.
    ''' </summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)

    ''' <summary>
    ''' Each combo gets its own table, even where the rows match (the two analog inputs). Two combos
    ''' bound to one data source share a binding position, so choosing in one would change the
    ''' other.
    ''' </summary>
    Private mDtIO1 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtIO2 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtIO3 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtIO4 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtIO5 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtIO6 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtAnaIn1 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtAnaIn2 As New DS.TabelleDS.ID_NomeDataTable
    Private mDtSicurezza As New DS.TabelleDS.ID_NomeDataTable

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Order matters: the cast needs ModuloRTU1 to really be a Z_TWS4_RT, or CType throws
    ''' InvalidCastException. initInternal must bind the lists before ToCtl, because SelectedValue
    ''' can only match an ID that is already in a combo's data source.
    ''' </summary>
    Public Sub Init(ByVal tws As TWS)

        mTWS = tws
        mZ_TWS4_RT = CType(mTWS.ModuloRTU1, Moduli.Z_TWS4_RT)
        initInternal()
        ToCtl()
    End Sub

    ''' <summary>
    ''' Pushes module values into the combos by ID. Each assignment can raise SelectedIndexChanged,
    ''' so loading values also reaches modificato and raises TextChanged.
    ''' </summary>
    Public Sub ToCtl()

        With mZ_TWS4_RT
            cmbSettingDigIO1.SelectedValue = .SettingInputOutput1
            cmbSettingDigIO2.SelectedValue = .SettingInputOutput2
            cmbSettingDigIO3.SelectedValue = .SettingInputOutput3
            cmbSettingDigIO4.SelectedValue = .SettingInputOutput4
            cmbSettingDigIO5.SelectedValue = .SettingInputOutput5
            cmbSettingDigIO6.SelectedValue = .SettingInputOutput6
            cmbSettingSicurezza.SelectedValue = .SettingSicurezza
            cmbSettingAnaInput1.SelectedValue = .SettingAnaIn1
            cmbSettingAnaInput2.SelectedValue = .SettingAnaIn2
        End With

    End Sub

    ''' <summary>
    ''' Reads each combo's selected ID back into the module. Under VB conversion rules, a combo with
    ''' no selection gives a Nothing SelectedValue, which CType turns into 0.
    ''' </summary>
    Public Sub FromCtl()

        With mZ_TWS4_RT
            .SettingInputOutput1 = CType(cmbSettingDigIO1.SelectedValue, Integer)
            .SettingInputOutput2 = CType(cmbSettingDigIO2.SelectedValue, Integer)
            .SettingInputOutput3 = CType(cmbSettingDigIO3.SelectedValue, Integer)
            .SettingInputOutput4 = CType(cmbSettingDigIO4.SelectedValue, Integer)
            .SettingInputOutput5 = CType(cmbSettingDigIO5.SelectedValue, Integer)
            .SettingInputOutput6 = CType(cmbSettingDigIO6.SelectedValue, Integer)
            ' The old security value must be compared before it is overwritten two lines below.
            ' Swapping these steps would make IsReboot always False. Example: module holds
            ' ServizioVPN and the user picks ConnessioneInternet, so mIsReboot becomes True.
            Dim newSecurity As Integer = CType(cmbSettingSicurezza.SelectedValue, Integer)
            mIsReboot = mZ_TWS4_RT.SettingSicurezza <> newSecurity
            .SettingSicurezza = CType(cmbSettingSicurezza.SelectedValue, Integer)
            .SettingAnaIn1 = CType(cmbSettingAnaInput1.SelectedValue, Integer)
            .SettingAnaIn2 = CType(cmbSettingAnaInput2.SelectedValue, Integer)

        End With

    End Sub


    ''' <summary>
    ''' Shared change handler for all nine combos. It updates the error provider for senders of the
    ''' validating text box type, then raises this control's TextChanged so a host form hears about
    ''' any edit through one event.
    ''' </summary>
    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
            cmbSettingDigIO1.SelectedIndexChanged,
            cmbSettingDigIO2.SelectedIndexChanged,
            cmbSettingDigIO3.SelectedIndexChanged,
            cmbSettingDigIO4.SelectedIndexChanged,
            cmbSettingDigIO5.SelectedIndexChanged,
            cmbSettingDigIO6.SelectedIndexChanged,
            cmbSettingSicurezza.SelectedIndexChanged,
            cmbSettingAnaInput1.SelectedIndexChanged,
            cmbSettingAnaInput2.SelectedIndexChanged

        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim rtb As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If rtb.IsValid Then
                mEP.SetError(rtb, String.Empty)
            Else
                mEP.SetError(rtb, rtb.GetErrorMessage)
            End If
        End If

        ' Forwards the change as TextChanged with the original EventArgs rather than a dedicated
        ' event.
        OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Returns True with no checks, since every combo is limited to codes from its own list.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Set only by FromCtl, when the security code differs from the value the module held before.
    ''' The public setter lets a caller reset it, for example after acting on it.
    ''' </summary>
    Private mIsReboot As Boolean = False
    Public Property IsReboot() As Boolean
        Get
            Return mIsReboot
        End Get
        Set(ByVal value As Boolean)
            mIsReboot = value
        End Set
    End Property


#End Region

#Region " Gestione al Load "

    ''' <summary>
    ''' Load does nothing; all setup happens in Init, which the host must call itself.
    ''' </summary>
    Private Sub ctlZ_TWS4_RT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

#Region " Inizializzazione interna "

    ''' <summary>
    ''' Rebuilds every combo's list of allowed codes, with localized labels. Clear comes first so a
    ''' second Init does not append duplicate rows. The lists differ per pin: only pin 1 offers
    ''' DisabilitazioneConnessioneRemota, pin 2 ConnessioneRemotaAttiva, pin 3 AllarmeLocale and pin
    ''' 4 ToggleRemoto; pins 5 and 6 offer only generic input and output.
    ''' </summary>
    Private Sub initInternal()

        mDtIO1.Clear()
        mDtIO1.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.DisabilitazioneConnessioneRemota, TestiNs.TestiLoc.Z_TWS4_RT.DisabilitazioneConnessioneRemota)
        mDtIO1.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO1.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO1, mDtIO1)

        mDtIO2.Clear()
        mDtIO2.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.ConnessioneRemotaAttiva, TestiNs.TestiLoc.Z_TWS4_RT.ConnessioneRemotaAttiva)
        mDtIO2.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO2.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO2, mDtIO2)

        mDtIO3.Clear()
        mDtIO3.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO3.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        mDtIO3.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.AllarmeLocale, TestiNs.TestiLoc.Z_TWS4_RT.AllarmeLocale)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO3, mDtIO3)

        mDtIO4.Clear()
        mDtIO4.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO4.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        mDtIO4.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.ToggleRemoto, TestiNs.TestiLoc.Z_TWS4_RT.ToggleRemoto)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO4, mDtIO4)

        mDtIO5.Clear()
        mDtIO5.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO5.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO5, mDtIO5)

        mDtIO6.Clear()
        mDtIO6.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, TestiNs.TestiLoc.Z_TWS4_RT.IngressoGenerico)
        mDtIO6.AddID_NomeRow(Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, TestiNs.TestiLoc.Z_TWS4_RT.UscitaGenerica)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingDigIO6, mDtIO6)

        ' Security list holds three codes; ConfigToFrm and ConfigToStraton range-check against
        ' ConnessioneVPN and ConnessioneInternet, which assumes this list spans that numeric
        ' range.
        mDtSicurezza.Clear()
        mDtSicurezza.AddID_NomeRow(Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneVPN, TestiNs.TestiLoc.Z_TWS4_RT.ConnessioneVPN)
        mDtSicurezza.AddID_NomeRow(Moduli.Z_TWS4_RT.SicurezzaCode.ServizioVPN, TestiNs.TestiLoc.Z_TWS4_RT.ServizioVPN)
        mDtSicurezza.AddID_NomeRow(Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneInternet, TestiNs.TestiLoc.Z_TWS4_RT.ConnessioneInternet)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingSicurezza, mDtSicurezza)

        mDtAnaIn1.Clear()
        mDtAnaIn1.AddID_NomeRow(Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV, TestiNs.TestiLoc.Z_TWS4_RT.Tensione_mV)
        mDtAnaIn1.AddID_NomeRow(Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA, TestiNs.TestiLoc.Z_TWS4_RT.Corrente_uA)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingAnaInput1, mDtAnaIn1)

        mDtAnaIn2.Clear()
        mDtAnaIn2.AddID_NomeRow(Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV, TestiNs.TestiLoc.Z_TWS4_RT.Tensione_mV)
        mDtAnaIn2.AddID_NomeRow(Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA, TestiNs.TestiLoc.Z_TWS4_RT.Corrente_uA)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingAnaInput2, mDtAnaIn2)


    End Sub

#End Region

    Public Sub ConfigToFrm(ByVal righe As List(Of String))
        For indexLine As Integer = 0 To righe.Count - 1
            Dim riga As String = righe(indexLine)
            Select Case indexLine
                Case 1
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            ' Empty Case body: an allowed code passes through unchanged; only the
                            ' Case Else branch replaces the value.
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.DisabilitazioneConnessioneRemota
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO1.SelectedValue = value
                    End If
                Case 2
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.ConnessioneRemotaAttiva
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO2.SelectedValue = value
                    End If
                Case 3
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.AllarmeLocale
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO3.SelectedValue = value
                    End If
                Case 4
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.ToggleRemoto
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO4.SelectedValue = value
                    End If
                Case 5
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO5.SelectedValue = value
                    End If
                Case 6
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico, _
                                 Moduli.Z_TWS4_RT.StatoIOCode.UscitaGenerica
                            Case Else
                                value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End Select
                        cmbSettingDigIO6.SelectedValue = value
                    End If
                Case 9
                    ' The initial 1 has no effect: TryParse overwrites value either way, and value
                    ' is only used when parsing succeeds.
                    Dim value As Integer = 1
                    If Integer.TryParse(riga, value) Then
                        ' Inclusive range check on the numeric codes: anything below
                        ' ConnessioneVPN or above ConnessioneInternet falls back to
                        ' ConnessioneVPN.
                        If value < Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneVPN OrElse value > Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneInternet Then
                            value = Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneVPN
                        End If
                        cmbSettingSicurezza.SelectedValue = value
                    End If
                Case 10
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        ' Only the two analog codes pass; any other parsed number falls back to
                        ' Tensione_mV before it is selected.
                        Select Case value
                            Case Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA, _
                                Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                            Case Else
                                value = Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                        End Select
                        cmbSettingAnaInput1.SelectedValue = value
                    End If
                Case 11
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        Select Case value
                            Case Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA, _
                                Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                            Case Else
                                value = Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                        End Select
                        cmbSettingAnaInput2.SelectedValue = value
                    End If
                Case Else

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Uses the same line positions as ConfigToFrm but writes parsed values straight into the
    ''' module, leaving the combos alone. A caller must call ToCtl afterwards if the panel should
    ''' show them. Unlike ConfigToFrm, it does not set IsReboot even when the security value
    ''' changes.
    ''' </summary>
    Public Sub ConfigToStraton(ByVal righe As List(Of String))

        For indexLine As Integer = 0 To righe.Count - 1
            Dim riga As String = righe(indexLine)
            Select Case indexLine
                Case 1
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        ' Digital pins here keep only the literal 1 or IngressoGenerico; any other
                        ' parsed number, including codes ConfigToFrm would keep such as
                        ' UscitaGenerica, is replaced with IngressoGenerico.
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput1 = value
                    End If
                Case 2
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput2 = value
                    End If
                Case 3
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput3 = value
                    End If
                Case 4
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput4 = value
                    End If
                Case 5
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput5 = value
                    End If
                Case 6
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> 1 AndAlso value <> Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico Then
                            value = Moduli.Z_TWS4_RT.StatoIOCode.IngressoGenerico
                        End If
                        mZ_TWS4_RT.SettingInputOutput6 = value
                    End If
                Case 9
                    ' As in ConfigToFrm, out-of-range security codes fall back to ConnessioneVPN,
                    ' and unparseable lines leave SettingSicurezza untouched.
                    Dim value As Integer = 1
                    If Integer.TryParse(riga, value) Then
                        If value < Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneVPN OrElse value > Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneInternet Then
                            value = Moduli.Z_TWS4_RT.SicurezzaCode.ConnessioneVPN
                        End If
                        mZ_TWS4_RT.SettingSicurezza = value
                    End If
                Case 10
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        ' Analog input keeps Tensione_mV or Corrente_uA; every other parsed number
                        ' becomes Tensione_mV, so the module never receives a code outside the
                        ' analog list.
                        If value <> Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV AndAlso value <> Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA Then
                            value = Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                        End If
                        mZ_TWS4_RT.SettingAnaIn1 = value
                    End If
                Case 11
                    Dim value As Integer = 0
                    If Integer.TryParse(riga, value) Then
                        If value <> Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV AndAlso value <> Moduli.Z_TWS4_RT.AnaInputCode.Corrente_uA Then
                            value = Moduli.Z_TWS4_RT.AnaInputCode.Tensione_mV
                        End If
                        mZ_TWS4_RT.SettingAnaIn2 = value
                    End If
                Case Else

            End Select
        Next


    End Sub

End Class
End Namespace
