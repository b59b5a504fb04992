' Lets the user edit the Z_PASS2S_RT settings object that TWS exposes as ModuloRTU1, through nine
' combo boxes: six digital I/O modes, one security mode and two analog input modes. Init keeps the
' object, fills every combo with its allowed ID/name pairs, then copies the stored values into the
' combos with ToCtl. FromCtl writes the selections back and notes in IsReboot whether the security
' mode changed. ConfigToFrm and ConfigToStraton read the same positional line list, one into the
' combos and the other straight into the object, and both replace codes outside each list with a
' default.
Imports Landador.Utils
Imports ZNET.ZB
Imports ZNET.TestiNs
Imports Landador.Utility
Imports ZNET.Moduli
Namespace Controlli
Public Class ctlZ_PASS2S_RT
    ''' <summary>
    ''' The settings object that ToCtl, FromCtl and ConfigToStraton read or write; it is set only in
    ''' Init, so those methods need Init to have run first.
    ''' </summary>
    Private mZ_PASS2S_RT As Z_PASS2S_RT
    Private mTWS As TWS
    ''' <summary>
    ''' Bound to this control; modificato uses it to show or clear a validation message next to the
    ''' control that changed.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' Each combo gets its own table because the digital channels offer different extra codes; the
    ''' tables stay as fields since they remain the combos' data sources.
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

    ''' <summary>
    ''' Set by FromCtl to whether the security selection differs from the value stored before that
    ''' call; callers read or reset it through IsReboot.
    ''' </summary>
    Private mIsReboot As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Order matters: the object must be known and the combos must hold their ID lists before ToCtl
    ''' selects items by value.
    ''' </summary>
    Public Sub Init(ByVal tws As ZNET.TWS)
        mTWS = tws
        mZ_PASS2S_RT = mTWS.ModuloRTU1
        initInternal()
        ToCtl()

    End Sub

    ''' <summary>
    ''' Selects by ID, so each stored code must be one of the IDs initInternal put in that combo's
    ''' table; every assignment also raises SelectedIndexChanged and so this control's TextChanged.
    ''' </summary>
    Public Sub ToCtl()
        With mZ_PASS2S_RT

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
    ''' The object's properties are Integer, so each SelectedValue is converted implicitly from the
    ''' bound ID.
    ''' </summary>
    Public Sub FromCtl()
        Dim lSicurezza As Integer
        With mZ_PASS2S_RT

            .SettingInputOutput1 = cmbSettingDigIO1.SelectedValue
            .SettingInputOutput2 = cmbSettingDigIO2.SelectedValue
            .SettingInputOutput3 = cmbSettingDigIO3.SelectedValue
            .SettingInputOutput4 = cmbSettingDigIO4.SelectedValue
            .SettingInputOutput5 = cmbSettingDigIO5.SelectedValue
            .SettingInputOutput6 = cmbSettingDigIO6.SelectedValue

            ' Read into a local so the old stored value is still there for the comparison on the
            ' next line.
            lSicurezza = cmbSettingSicurezza.SelectedValue
            ' Must run before SettingSicurezza is overwritten; for example stored 2 and chosen 4
            ' gives True, while stored 3 and chosen 3 gives False, so the flag reflects only the
            ' latest call.
            mIsReboot = .SettingSicurezza <> lSicurezza

            .SettingSicurezza = cmbSettingSicurezza.SelectedValue

            .SettingAnaIn1 = cmbSettingAnaInput1.SelectedValue
            .SettingAnaIn2 = cmbSettingAnaInput2.SelectedValue

        End With
    End Sub

    ''' <summary>
    ''' Shared handler for all nine combos; it also fires for changes made in code, such as those
    ''' from ToCtl and ConfigToFrm.
    ''' </summary>
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles cmbSettingSicurezza.SelectedIndexChanged, _
                                        cmbSettingDigIO1.SelectedIndexChanged, _
                                        cmbSettingDigIO2.SelectedIndexChanged, _
                                        cmbSettingDigIO3.SelectedIndexChanged, _
                                        cmbSettingDigIO4.SelectedIndexChanged, _
                                        cmbSettingDigIO5.SelectedIndexChanged, _
                                        cmbSettingDigIO6.SelectedIndexChanged, _
                                        cmbSettingAnaInput1.SelectedIndexChanged, _
                                        cmbSettingAnaInput2.SelectedIndexChanged

        ' Only a RegExTextBox2 sender gets error feedback: an empty message clears the icon and an
        ' invalid entry shows the box's own message.
        If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
            Dim lrtxb As Landador.Controlli.RegExTextBox2 = sender
            If lrtxb.IsValid Then
                mEP.SetError(lrtxb, String.Empty)
            Else
                mEP.SetError(lrtxb, lrtxb.GetErrorMessage)
            End If
        End If

        ' Raising this control's TextChanged for any change lets the hosting form detect that the
        ' user edited something.
        Me.OnTextChanged(e)
    End Sub

    Public ReadOnly Property IsOK() As Boolean
        Get
            Return True
        End Get

    End Property

    ''' <summary>
    ''' Writable so the caller can clear the flag once it has acted on it.
    ''' </summary>
    Public Property IsReboot() As Boolean
        Get
            Return mIsReboot
        End Get
        Set(ByVal value As Boolean)
            mIsReboot = value
        End Set

    End Property

#Region "Private"
    Private Sub ctlZ_PASS2S_RT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clear comes first so a repeated call does not add duplicate rows; row order sets display
    ''' order, not the stored code.
    ''' </summary>
    Private Sub initInternal()
        mDtIO1.Clear()
        ' Code 2 appears only in the first channel's list, just as 12, 1 and 11 appear only in
        ' channels two, three and four; the config readers allow exactly these sets.
        mDtIO1.AddID_NomeRow(2, TestiLoc.Z_PASS2S_RT.DisabilitazioneConnessioneRemota)
        mDtIO1.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO1.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO1, mDtIO1)

        mDtIO2.Clear()
        mDtIO2.AddID_NomeRow(12, TestiLoc.Z_PASS2S_RT.ConnessioneRemotaAttiva)
        mDtIO2.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO2.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO2, mDtIO2)

        mDtIO3.Clear()
        mDtIO3.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO3.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        mDtIO3.AddID_NomeRow(1, TestiLoc.Z_PASS2S_RT.AllarmeLocale)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO3, mDtIO3)

        mDtIO4.Clear()
        mDtIO4.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO4.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        mDtIO4.AddID_NomeRow(11, TestiLoc.Z_PASS2S_RT.ToggleRemoto)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO4, mDtIO4)

        ' Channels five and six offer only the two generic codes 0 and 10.
        mDtIO5.Clear()
        mDtIO5.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO5.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO5, mDtIO5)

        mDtIO6.Clear()
        mDtIO6.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.IngressoGenerico)
        mDtIO6.AddID_NomeRow(10, TestiLoc.Z_PASS2S_RT.UscitaGenerica)
        ControlUtils.SetDataSourceCombo(cmbSettingDigIO6, mDtIO6)

        ' Security codes run 1 to 4 with no 0, which is why the config readers fall back to 1 for
        ' this setting.
        mDtSicurezza.Clear()
        mDtSicurezza.AddID_NomeRow(1, TestiLoc.Z_PASS2S_RT.ConnessioneVPN)
        mDtSicurezza.AddID_NomeRow(2, TestiLoc.Z_PASS2S_RT.ServizioVPN)

        mDtSicurezza.AddID_NomeRow(3, TestiLoc.Z_PASS2S_RT.ConnessioneInternet)
        mDtSicurezza.AddID_NomeRow(4, TestiLoc.Z_PASS2S_RT.ServizioSMS)
        ControlUtils.SetDataSourceCombo(cmbSettingSicurezza, mDtSicurezza)

        ' Both analog inputs offer the same two codes, 0 and 1.
        mDtAnaIn1.Clear()
        mDtAnaIn1.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.Tensione_mV)
        mDtAnaIn1.AddID_NomeRow(1, TestiLoc.Z_PASS2S_RT.Corrente_uA)
        ControlUtils.SetDataSourceCombo(cmbSettingAnaInput1, mDtAnaIn1)

        mDtAnaIn2.Clear()
        mDtAnaIn2.AddID_NomeRow(0, TestiLoc.Z_PASS2S_RT.Tensione_mV)
        mDtAnaIn2.AddID_NomeRow(1, TestiLoc.Z_PASS2S_RT.Corrente_uA)
        ControlUtils.SetDataSourceCombo(cmbSettingAnaInput2, mDtAnaIn2)

    End Sub

    Public Sub ConfigToFrm(ByVal righe As List(Of String))
        'From New Configuration file to Control UI
        Dim iRiga As Integer
        Dim lRiga As String
        Dim lValue As Integer
        ' A list shorter than twelve lines simply leaves the missing settings untouched.
        For iRiga = 0 To righe.Count - 1
            lRiga = righe(iRiga)
            lValue = 0
            Select Case iRiga
                Case 1
                    lValue = 0
                    ' A line that does not parse as an integer sets nothing, so the combo keeps
                    ' its current selection; for example "abc" changes nothing.
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            ' The empty Case keeps listed codes as they are; any other code, such
                            ' as "7", becomes 0, which is in every digital list.
                            Case 0, 10, 2
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO1.SelectedValue = lValue
                    End If
                Case 2
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 12
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO2.SelectedValue = lValue
                    End If
                Case 3
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 1
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO3.SelectedValue = lValue
                    End If
                Case 4
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 11
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO4.SelectedValue = lValue
                    End If
                Case 5
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO5.SelectedValue = lValue
                    End If
                Case 6
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10
                            Case Else
                                lValue = 0
                        End Select
                        cmbSettingDigIO6.SelectedValue = lValue
                    End If
                Case 9
                    lValue = 1
                    If Integer.TryParse(lRiga, lValue) Then
                        ' For example "7" or "0" both become 1, and "3" is kept.
                        If lValue < 1 OrElse lValue > 4 Then lValue = 1
                        cmbSettingSicurezza.SelectedValue = lValue
                    End If
                Case 10
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        ' Only 0 and 1 pass; "5" becomes 0.
                        If lValue <> 0 AndAlso lValue <> 1 Then
                            lValue = 0
                        End If
                        cmbSettingAnaInput1.SelectedValue = lValue
                    End If
                Case 11
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        If lValue <> 0 AndAlso lValue <> 1 Then
                            lValue = 0
                        End If
                        cmbSettingAnaInput2.SelectedValue = lValue
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Same line layout and limits as ConfigToFrm, but values go straight into the settings object;
    ''' the combos do not show them until ToCtl runs, and IsReboot is not changed.
    ''' </summary>
    Public Sub ConfigToStraton(ByVal righe As List(Of String))
        'From  Configuration file to Control configuration
        Dim iRiga As Integer
        Dim lRiga As String
        Dim lValue As Integer
        For iRiga = 0 To righe.Count - 1
            lRiga = righe(iRiga)
            lValue = 0
            Select Case iRiga
                Case 1
                    lValue = 0
                    ' On a parse failure the object's property keeps its previous value.
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            ' Same allowed set as the first channel in ConfigToFrm, listed in
                            ' another order.
                            Case 0, 2, 10
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput1 = lValue
                    End If
                Case 2
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 12
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput2 = lValue
                    End If
                Case 3
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 1
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput3 = lValue
                    End If
                Case 4
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10, 11
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput4 = lValue
                    End If
                Case 5
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput5 = lValue
                    End If
                Case 6
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        Select Case lValue
                            Case 0, 10
                            Case Else
                                lValue = 0
                        End Select
                        mZ_PASS2S_RT.SettingInputOutput6 = lValue
                    End If
                Case 9
                    lValue = 1
                    If Integer.TryParse(lRiga, lValue) Then
                        ' For example "9" becomes 1 before it is stored.
                        If lValue < 1 OrElse lValue > 4 Then lValue = 1
                        mZ_PASS2S_RT.SettingSicurezza = lValue
                    End If
                Case 10
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        ' Any code other than 0 or 1 is stored as 0.
                        If lValue <> 0 AndAlso lValue <> 1 Then
                            lValue = 0
                        End If
                        mZ_PASS2S_RT.SettingAnaIn1 = lValue
                    End If
                Case 11
                    lValue = 0
                    If Integer.TryParse(lRiga, lValue) Then
                        If lValue <> 0 AndAlso lValue <> 1 Then
                            lValue = 0
                        End If
                        mZ_PASS2S_RT.SettingAnaIn2 = lValue
                    End If
            End Select
        Next


    End Sub

#End Region


End Class
End Namespace
