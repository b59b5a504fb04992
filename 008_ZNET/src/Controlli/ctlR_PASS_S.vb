' Provides a Windows Forms control for editing the settings of the module object obtained from the
' TWS passed to Init: two digital inputs, two digital outputs, a security level and two analog
' inputs, each chosen from a combo box of fixed ID/name pairs. Init must run first: it stores the
' module, fills every combo's data table in initInternal, then pushes the module's current values
' into the combos with ToCtl. FromCtl copies the combo selections back to the module and records
' in IsReboot whether the security level changed. ConfigToFrm and ConfigToStraton read the same
' values from a list of text lines, one into the combos and one straight into the module.
Option Explicit On

Imports System.Collections.Generic
Imports Dratefen.CfgRes
Imports ZNET.DS

Namespace Controlli
Public Class ctlR_PASS_S
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


#End Region

    ''' <summary>
    ''' Module object whose Setting* properties ToCtl reads and FromCtl and ConfigToStraton write;
    ''' it stays Nothing until Init runs.
    ''' </summary>
    Private mR_PASS_S As Moduli.R_PASS_S
    Private mTWS As TWS
    ''' <summary>
    ''' Error provider bound to this control, used by the change handler to flag invalid text boxes.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' Each ID_Nome table backs one combo: the ID column is the value stored in the module and the
    ''' name column is the localized text shown to the user.
    ''' </summary>
    Private mDtInput1 As New TabelleDS.ID_NomeDataTable
    Private mDtInput2 As New TabelleDS.ID_NomeDataTable

    Private mDtOutput1 As New TabelleDS.ID_NomeDataTable
    Private mDtOutput2 As New TabelleDS.ID_NomeDataTable

    Private mDtAnaIn1 As New TabelleDS.ID_NomeDataTable
    Private mDtAnaIn2 As New TabelleDS.ID_NomeDataTable

    ''' <summary>
    ''' Security level choices, IDs 1 to 4.
    ''' </summary>
    Private mDtSicurezza As New TabelleDS.ID_NomeDataTable


    ''' <summary>
    ''' The order matters: the combos need their data sources from initInternal before ToCtl can
    ''' select a value by ID.
    ''' </summary>
    Public Sub Init(ByVal tws As TWS)
        mTWS = tws
        mR_PASS_S = mTWS.ModuloRTU1
        initInternal()
        ToCtl()
    End Sub

    ''' <summary>
    ''' Selects each combo by value, so every module setting must equal one of the IDs loaded in
    ''' initInternal for that combo.
    ''' </summary>
    Public Sub ToCtl()
        With mR_PASS_S
            cmbSettingInput1.SelectedValue = .SettingInput1
            cmbSettingOutput1.SelectedValue = .SettingOutput1

            cmbSettingInput2.SelectedValue = .SettingInput2
            cmbSettingOutput2.SelectedValue = .SettingOutput2

            cmbSettingSicurezza.SelectedValue = .SettingSicurezza

            cmbSettingAnaInput1.SelectedValue = .SettingAnaIn1
            cmbSettingAnaInput2.SelectedValue = .SettingAnaIn2
        End With
    End Sub

    ''' <summary>
    ''' SelectedValue is an Object, so each assignment depends on implicit conversion to the module
    ''' property's type.
    ''' </summary>
    Public Sub FromCtl()
        With mR_PASS_S
            .SettingInput1 = cmbSettingInput1.SelectedValue
            .SettingOutput1 = cmbSettingOutput1.SelectedValue

            .SettingInput2 = cmbSettingInput2.SelectedValue
            .SettingOutput2 = cmbSettingOutput2.SelectedValue

            ' The new security level is read before the module is updated so it can be compared
            ' with the old value; a change, for example from 1 to 3, sets mIsReboot to True, while
            ' saving an unchanged level sets it back to False.
            Dim sett As Integer = cmbSettingSicurezza.SelectedValue
            mIsReboot = (.SettingSicurezza <> sett)
            .SettingSicurezza = cmbSettingSicurezza.SelectedValue

            .SettingAnaIn1 = cmbSettingAnaInput1.SelectedValue
            .SettingAnaIn2 = cmbSettingAnaInput2.SelectedValue

        End With
    End Sub

    ''' <summary>
    ''' Shared handler for all seven combos; any selection change raises this control's TextChanged
    ''' event, so a host that listens to TextChanged sees every edit.
    ''' </summary>
    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSettingInput1.SelectedIndexChanged, cmbSettingOutput1.SelectedIndexChanged, cmbSettingInput2.SelectedIndexChanged, cmbSettingOutput2.SelectedIndexChanged, cmbSettingSicurezza.SelectedIndexChanged, cmbSettingAnaInput1.SelectedIndexChanged, cmbSettingAnaInput2.SelectedIndexChanged
        ' The error provider step runs only when the sender is a RegExTextBox2; for the combos
        ' wired here only the event is raised.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = sender
            If txt.IsValid Then
                mEP.SetError(txt, "")
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        Me.OnTextChanged(e)
    End Sub

    Public ReadOnly Property IsOK() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Set only by FromCtl from the security level comparison, or from outside through the
    ''' property.
    ''' </summary>
    Private mIsReboot As Boolean = False
    Public Property IsReboot() As Boolean
        Get
            Return mIsReboot
        End Get
        Set(ByVal Value As Boolean)
            mIsReboot = Value
        End Set
    End Property

    Private Sub ctlR_PASS_S_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Loads the fixed choices and binds each table to its combo through SetDataSourceCombo. Input
    ''' 1 offers IDs 0 and 2, input 2 offers 0 and 1, output 1 offers 10 and 12, output 2 offers 10
    ''' and 11, and each analog input offers 0 and 1.
    ''' </summary>
    Private Sub initInternal()
        ''INGRESSI DIGITALI
        mDtInput1.AddID_NomeRow(0, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_IngressoGenerico)
        mDtInput1.AddID_NomeRow(2, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_DisabilitazioneConnessioneRemota)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingInput1, mDtInput1)

        ''INGRESSI DIGITALI2
        mDtInput2.AddID_NomeRow(0, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_IngressoGenerico)
        mDtInput2.AddID_NomeRow(1, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_AllarmeLocale)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingInput2, mDtInput2)

        ''USCITE DIGITALI
        mDtOutput1.AddID_NomeRow(10, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_UscitaGenerica)
        mDtOutput1.AddID_NomeRow(12, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ConnessioneRemotaAttiva)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingOutput1, mDtOutput1)

        mDtOutput2.AddID_NomeRow(10, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_UscitaGenerica)
        mDtOutput2.AddID_NomeRow(11, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ToggleRemoto)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingOutput2, mDtOutput2)

        ''LIVELLI DI SICUREZZA
        mDtSicurezza.AddID_NomeRow(1, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ConnessioneVPN)
        mDtSicurezza.AddID_NomeRow(2, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ServizioVPN)
        mDtSicurezza.AddID_NomeRow(3, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ConnessioneInternet)
        mDtSicurezza.AddID_NomeRow(4, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_ServizioSMS)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingSicurezza, mDtSicurezza)

        ''INGRESSI ANALOGICI
        mDtAnaIn1.Clear()
        mDtAnaIn1.AddID_NomeRow(0, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_Tensione_mV)
        mDtAnaIn1.AddID_NomeRow(1, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_Corrente_uA)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingAnaInput1, mDtAnaIn1)

        ''INGRESSI ANALOGICI 2
        mDtAnaIn2.Clear()
        mDtAnaIn2.AddID_NomeRow(0, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_Tensione_mV)
        mDtAnaIn2.AddID_NomeRow(1, ZNET.TestiNs.TestiLoc.frmModuli.R_PASS_S_Corrente_uA)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbSettingAnaInput2, mDtAnaIn2)
    End Sub

    ''' <summary>
    ''' Reads settings by line position, index 0 being the first line: 1 and 3 are the digital
    ''' inputs, 2 and 4 the digital outputs, 9 the security level, 10 and 11 the analog inputs. All
    ''' other lines, including index 0 and 5 to 8, are ignored. A list that stops early leaves the
    ''' later combos as they were.
    ''' </summary>
    Public Sub ConfigToFrm(ByVal righe As List(Of String))
        Dim len As Integer = righe.Count - 1

        For i As Integer = 0 To len
            Dim riga As String = righe(i)
            Select Case i
                Case 1
                    Dim val As Integer = 0
                    ' A line that is not an integer is skipped and the combo keeps its selection.
                    ' A number outside the allowed IDs is replaced by the first choice instead,
                    ' for example "1" becomes 0 here.
                    If Int32.TryParse(riga, val) Then
                        Select Case val
                            Case 0
                            Case 2
                            Case Else
                                val = 0
                        End Select

                        Me.cmbSettingInput1.SelectedValue = val
                    End If
                Case 2
                    Dim val As Integer = 10
                    If Int32.TryParse(riga, val) Then
                        ' For example "11" is not a valid output 1 ID, so it becomes 10.
                        If val <> 12 AndAlso val <> 10 Then
                            val = 10
                        End If
                        Me.cmbSettingOutput1.SelectedValue = val
                    End If

                Case 3
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        Select Case val
                            Case 0
                            Case 1
                            Case Else
                                val = 0
                        End Select

                        Me.cmbSettingInput2.SelectedValue = val
                    End If
                Case 4
                    Dim val As Integer = 10
                    If Int32.TryParse(riga, val) Then
                        If val <> 11 AndAlso val <> 10 Then
                            val = 10
                        End If
                        Me.cmbSettingOutput2.SelectedValue = val
                    End If
                Case 9
                    Dim val As Integer = 1
                    If Int32.TryParse(riga, val) Then
                        ' Any level outside 1 to 4, for example "7" or "0", falls back to 1.
                        If val < 1 OrElse val > 4 Then
                            val = 1
                        End If
                        Me.cmbSettingSicurezza.SelectedValue = val
                    End If
                Case 10
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        If val <> 0 AndAlso val <> 1 Then
                            val = 0
                        End If
                        Me.cmbSettingAnaInput1.SelectedValue = val
                    End If
                Case 11
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        If val <> 0 AndAlso val <> 1 Then
                            val = 0
                        End If
                        Me.cmbSettingAnaInput2.SelectedValue = val
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Same line positions and fallback rules as ConfigToFrm, but the values are written directly
    ''' into the module. The combos are not updated until ToCtl is called, and IsReboot is not
    ''' changed even when the security level differs.
    ''' </summary>
    Public Sub ConfigToStraton(ByVal righe As List(Of String))
        Dim len As Integer = righe.Count - 1

        For i As Integer = 0 To len
            Dim riga As String = righe(i)
            Select Case i
                Case 1
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        Select Case val
                            Case 0
                            Case 2
                            Case Else
                                val = 0
                        End Select

                        Me.mR_PASS_S.SettingInput1 = val
                    End If
                Case 2
                    Dim val As Integer = 10
                    If Int32.TryParse(riga, val) Then
                        If val <> 12 AndAlso val <> 10 Then
                            val = 10
                        End If
                        Me.mR_PASS_S.SettingOutput1 = val
                    End If

                Case 3
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        Select Case val
                            Case 0
                            Case 1
                            Case Else
                                val = 0
                        End Select

                        Me.mR_PASS_S.SettingInput2 = val
                    End If
                Case 4
                    Dim val As Integer = 10
                    If Int32.TryParse(riga, val) Then
                        If val <> 11 AndAlso val <> 10 Then
                            val = 10
                        End If
                        Me.mR_PASS_S.SettingOutput2 = val
                    End If
                Case 9
                    ' As in ConfigToFrm, "5" becomes 1 and a non-numeric line leaves
                    ' SettingSicurezza as it was.
                    Dim val As Integer = 1
                    If Int32.TryParse(riga, val) Then
                        If val < 1 OrElse val > 4 Then
                            val = 1
                        End If
                        Me.mR_PASS_S.SettingSicurezza = val
                    End If
                Case 10
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        If val <> 0 AndAlso val <> 1 Then
                            val = 0
                        End If
                        Me.mR_PASS_S.SettingAnaIn1 = val
                    End If
                Case 11
                    Dim val As Integer = 0
                    If Int32.TryParse(riga, val) Then
                        If val <> 0 AndAlso val <> 1 Then
                            val = 0
                        End If
                        Me.mR_PASS_S.SettingAnaIn2 = val
                    End If
            End Select
        Next
    End Sub
End Class
End Namespace
