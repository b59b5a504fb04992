' Provides a test panel for a three-output analog module. The user starts a polling loop that
' reads the module asynchronously, shows each output as a percentage plus its voltage or current,
' and can send edited percentages back. Control runs through the asynchronous operation: checking
' the toggle subscribes OA_Completed and starts a read. Each completion either redisplays and
' reads again or, after Write was clicked, writes the three outputs. Unchecking cancels, and the
' next completion unsubscribes. mUsciteModificate is the flag shared by the Write button, the
' completion handler and the display routine.
Imports Landador.Extensions
Imports ZNET.Controlli
Imports Landador.Utils
Imports ZNET.TestiNs
Namespace Moduli.Controlli

Public Class ctlZ3AO_1_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Set by the Write button. While True, readings are not displayed, so the user's edited
    ''' spinner values stay put, and the next completion writes instead of reading.
    ''' </summary>
    Private mUsciteModificate As Boolean = False


    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        Me.InitializeComponent()
        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m
    End Sub


    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode no operation is returned, so the designer never reaches Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Reads the spinner percentages, stores each as hundredths in registers 4 to 6, then starts an
    ''' asynchronous write; OA_Completed runs when it finishes. Example: 12.34 % becomes 1234. The
    ''' spinner ranges set in ctl_Enter keep the results within Int16.
    ''' </summary>
    Private Sub scriviUscite()
        Try
            Dim nup As Control = Output1
            For i As Integer = 0 To 2
                Dim iValue As Int16
                iValue = CShort(CType(nup, NumericUpDown).Value * CDec(100))
                mModulo.Registri(4 + i).Valore = iValue
                ' Walks the tab order, so Output2 and Output3 must follow Output1 in it.
                nup = Me.GetNextControl(nup, True)
            Next
            Me.OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.Scrivi(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads values from the freshly read module m, but takes the voltage or current configuration
    ''' and endpoints from mModulo. Each register holds hundredths of a percent and is converted
    ''' with a LinearTransformation from 0–100 to that output's configured endpoints.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As ZNET.Moduli.Modulo)
        If Not mUsciteModificate Then
            Dim modulo As ZNET.Moduli.Z3AO_1
            modulo = CType(mModulo, ZNET.Moduli.Z3AO_1)
            Try
                Dim dValore As Decimal
                Dim lt As LinearTransformation

                ' Decimal division keeps the fraction: 5000 gives 50.00.
                dValore = m.Registri(4).Valore / CDec(100)
                Output1.SetValue(dValore)
                If modulo.IsVoltage1 Then
                    lt = New LinearTransformation(0, 100, modulo.V_000_Out1, modulo.V_100_Out1)
                    lblValore1.Text = lt.F(dValore).ToString("0.000") & " V"
                Else
                    lt = New LinearTransformation(0, 100, modulo.A_000_Out1, modulo.A_100_Out1)
                    lblValore1.Text = lt.F(dValore).ToString("0.000") & " mA"
                End If
                dValore = m.Registri(5).Valore / CDec(100)
                Output2.SetValue(dValore)
                If modulo.IsVoltage2 Then
                    lt = New LinearTransformation(0, 100, modulo.V_000_Out2, modulo.V_100_Out2)
                    lblValore2.Text = lt.F(dValore).ToString("0.000") & " V"
                Else
                    lt = New LinearTransformation(0, 100, modulo.A_000_Out2, modulo.A_100_Out2)
                    lblValore2.Text = lt.F(dValore).ToString("0.000") & " mA"
                End If
                dValore = m.Registri(6).Valore / CDec(100)
                Output3.SetValue(dValore)
                If modulo.IsVoltage3 Then
                    lt = New LinearTransformation(0, 100, modulo.V_000_Out3, modulo.V_100_Out3)
                    lblValore3.Text = lt.F(dValore).ToString("0.000") & " V"
                Else
                    lt = New LinearTransformation(0, 100, modulo.A_000_Out3, modulo.A_100_Out3)
                    lblValore3.Text = lt.F(dValore).ToString("0.000") & " mA"
                End If
            Catch ex As Exception
                mLog.Scrivi(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' While stopping, the toggle stays disabled until OA_Completed sees it unchecked, removes the
    ''' handler and re-enables it, so a new test cannot start before the cancelled one ends.
    ''' </summary>
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        btnWrite.Enabled = chkAggiorna.Checked
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' Added once per start and removed once per stop; keeping this balanced prevents
            ' duplicate completion calls.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim nuovoModulo As ZNET.Moduli.Modulo
            nuovoModulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nuovoModulo)
        Else
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    ''' <summary>
    ''' One step of the polling loop: every completion schedules the next operation while the toggle
    ''' is checked, so the loop runs until it is unchecked.
    ''' </summary>
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If Me.OpAsincrona.ModuloResult IsNot Nothing AndAlso Not mUsciteModificate Then
            aggiornaDati(Me.OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                ' Cleared before writing, so the write's own completion resumes reading.
                mUsciteModificate = False
                Me.scriviUscite()
            Else
                Dim modulo As ZNET.Moduli.Modulo
                modulo = mModulo.GetNewModulo()
                ' Each read fills a new module object, which arrives in OA_Completed as
                ' ModuloResult.
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, modulo)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs) Handles btnWrite.Click
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking takes the same stop path as the user; the explicit Cancel also covers an
        ' operation still running.
        chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    ''' <summary>
    ''' Runs each time the control is entered. Voltage outputs allow −100 to +100 % and current
    ''' outputs 0 to +100 %, and the labels show the configured endpoints in V or mA.
    ''' </summary>
    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        Dim modulo As ZNET.Moduli.Z3AO_1
        modulo = CType(mModulo, ZNET.Moduli.Z3AO_1)
        If modulo.IsVoltage1 Then
            Me.Output1.Minimum = -100
            Me.Output1.Maximum = +100
            Me.lblTipoUscita1.Text = modulo.V_000_Out1 & " - " & modulo.V_100_Out1 & " V"
        Else
            Me.Output1.Minimum = 0
            Me.Output1.Maximum = +100
            Me.lblTipoUscita1.Text = modulo.A_000_Out1 & " - " & modulo.A_100_Out1 & " mA"
        End If
        If modulo.IsVoltage2 Then
            Me.Output2.Minimum = -100
            Me.Output2.Maximum = +100
            Me.lblTipoUscita2.Text = modulo.V_000_Out2 & " - " & modulo.V_100_Out2 & " V"
        Else
            Me.Output2.Minimum = 0
            Me.Output2.Maximum = +100
            Me.lblTipoUscita2.Text = modulo.A_000_Out2 & " - " & modulo.A_100_Out2 & " mA"
        End If
        If modulo.IsVoltage3 Then
            Me.Output3.Minimum = -100
            Me.Output3.Maximum = +100
            Me.lblTipoUscita3.Text = modulo.V_000_Out3 & " - " & modulo.V_100_Out3 & " V"
        Else
            Me.Output3.Minimum = 0
            Me.Output3.Maximum = +100
            Me.lblTipoUscita3.Text = modulo.A_000_Out3 & " - " & modulo.A_100_Out3 & " mA"
        End If
    End Sub
End Class
End Namespace
