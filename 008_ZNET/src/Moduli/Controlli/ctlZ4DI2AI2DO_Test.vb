' Runs a live test panel for a Z4DI2AI2DO module. It repeatedly reads the module and shows its
' inputs, analog values, fault LEDs, totals and counters, and lets the user set two outputs and
' send preset totals and counters. Checking chkAggiorna subscribes OA_Completed and starts one
' asynchronous read. Each completion updates the view and then starts either a write, when
' mUsciteModificate is set, or another read, so reads and writes alternate along a single chain.
' Unchecking cancels the operation, and the chain ends at the next completion, which re-enables
' the controls.
Imports Landador.Utils
Imports Landador.Utils.Converter
Imports ZNET.TestiNs
Imports ZNET.ModuliNs.Manager

Namespace Moduli.Controlli
Public Class ctlZ4DI2AI2DO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Z4DI2AI2DO
    ''' <summary>
    ''' Set by output checkbox changes and send buttons. It makes the next completion write instead
    ''' of read, and while it is set aggiornaDati leaves the output checkboxes alone.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    ''' <summary>
    ''' Buttons in gbCounterInit starting from btnSend0. Position i matches ValToWrite(i) and the
    ''' last digit of the button name.
    ''' </summary>
    Private mBtnSend As List(Of Button)

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        mTws = t
        mLog = l
        mModulo = CType(m, Z4DI2AI2DO)
        mBtnSend = ControlUtils.GetControlList(Of Button)(gbCounterInit, Me.btnSend0)
        ' Clears the write flags for every send slot and for slot 8, which uscite_modificate uses
        ' for the outputs, so nothing is pending when the panel opens.
        For i = 0 To mBtnSend.Count - 1
            AddHandler mBtnSend(i).Click, AddressOf btnSend_Click
            mModulo.ValToWrite(i) = False
        Next
        mModulo.ValToWrite(8) = False
    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer it returns Nothing, so design time never reaches the shared Config
            ' operations.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    ''' <summary>
    ''' Copies the two checkbox states into bits 0 and 1 of the OUTPUTS register before starting the
    ''' asynchronous write. The result comes back through OA_Completed. An exception is only logged,
    ''' which leaves the chain without a pending operation.
    ''' </summary>
    Private Sub scriviUscite()
        Try
            mModulo.Registri(Z4DI2AI2DO.NReg.OUTPUTS)(0) = chkUscita1.Checked
            mModulo.Registri(Z4DI2AI2DO.NReg.OUTPUTS)(1) = chkUscita2.Checked
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Every exception is logged, so a bad result cannot stop OA_Completed from continuing the
    ''' polling chain.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim modtem As Z4DI2AI2DO = CType(m, Z4DI2AI2DO)

        Try
            ledOutputFail.ColoreRosso = modtem.OutputFail
            ledAIN1underflow.ColoreRosso = modtem.AIN1underflow
            ledAIN1overflow.ColoreRosso = modtem.AIN1overflow
            ledAIN2underflow.ColoreRosso = modtem.AIN2underflow
            ledAIN2overflow.ColoreRosso = modtem.AIN2overflow

            lblAIN1.Text = modtem.Ain1.ToString
            lblAIN2.Text = modtem.Ain2.ToString
            lblAIN1Ing.Text = modtem.Ain1Eng.ToString
            lblAIN2Ing.Text = modtem.Ain2Eng.ToString

            ' Bits 0 to 3 of Inputs drive the four input LEDs, one bit per LED.
            Led1.ColoreRosso = GetBit(modtem.Inputs, 0)
            Led2.ColoreRosso = GetBit(modtem.Inputs, 1)
            Led3.ColoreRosso = GetBit(modtem.Inputs, 2)
            Led4.ColoreRosso = GetBit(modtem.Inputs, 3)

            lblTotalizzatore1.Text = modtem.Total(0).ToString
            lblTotalizzatore2.Text = modtem.Total(1).ToString
            lblTotalizzatore3.Text = modtem.Total(2).ToString
            lblTotalizzatore4.Text = modtem.Total(3).ToString

            lblContatore1.Text = modtem.Counter(0).ToString
            lblContatore2.Text = modtem.Counter(1).ToString
            lblContatore3.Text = modtem.Counter(2).ToString
            lblContatore4.Text = modtem.Counter(3).ToString

            'CORREZIONE BUG #3008
            If mUsciteModificate = False Then
                ' Runs only when no user change is waiting to be written, so a pending output
                ' choice is not replaced by the older value just read.
                chkUscita1.Checked = GetBit(modtem.Outputs, 0)
                chkUscita2.Checked = GetBit(modtem.Outputs, 1)
            End If

        Catch ex As Exception
            mLog.WriteError(ex.ToString())
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' The send buttons are usable only while the test is running, because their values are
        ' written by the running chain.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        For i = 0 To mBtnSend.Count - 1
            mBtnSend(i).Enabled = chkAggiorna.Checked
        Next

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest

            ' The handler is added each time the test starts and removed when an error or cancel
            ' ends it, or when the chain finishes.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m2 As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m2)
        Else
            ' in caso di checkbox = false l'unico modo per uscire è che sia già stato fatto un giro completo del codice
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' After an error or cancel, it unsubscribes and resets the checkbox, and starts nothing
        ' new.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            ' Cambio la vista solo se l'aggiornamento è andato a buon fine
            If OpAsincrona.ModuloResult IsNot Nothing Then
                ' When ModuloResult is null after a read, as opposed to an output write, the test
                ' is cancelled.
                aggiornaDati(OpAsincrona.ModuloResult)
            Else
                ' Controllo del Ciclo di Controlli Iterativi

                If OpAsincrona.OperazioneCorrente = AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    'C'è stata la scrittura delle uscite 
                Else
                    'C'è stata l'aggiornamento dei dati
                    CancelTest()
                End If

            End If

            If Me.chkAggiorna.Checked Then
                'Ricorsione
                If mUsciteModificate Then
                    ' The flag is cleared before the write starts, so changes made during that
                    ' write schedule one more write.
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim m2 As Modulo = mModulo.GetNewModulo()
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m2)
                End If

            Else
                ' The box was unchecked while the operation ran. Unsubscribing ends the chain and
                ' gives control back to the user.
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                gbCounterInit.Enabled = True
                chkAggiorna.Enabled = True
            End If

        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs) Handles chkUscita1.CheckedChanged, chkUscita2.CheckedChanged
        ' A change to either output checkbox marks slot 8 and requests a write on the next
        ' completion.
        mModulo.ValToWrite(8) = True
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises chkAggiorna_CheckedChanged, which also cancels. The IsRunning check
        ' covers the case where the box was already unchecked.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

        ' 4294967295 is UInt32.MaxValue, which caps the inputs that btnSend_Click converts with
        ' Decimal.ToUInt32.
        txtTotalizzatore1.Maximum = 4294967295L
        txtTotalizzatore2.Maximum = 4294967295L
        txtTotalizzatore3.Maximum = 4294967295L
        txtTotalizzatore4.Maximum = 4294967295L
        txtContatore1.Maximum = 4294967295L
        txtContatore2.Maximum = 4294967295L
        txtContatore3.Maximum = 4294967295L
        txtContatore4.Maximum = 4294967295L

    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim name As String = CType(sender, Control).Name
        ' The index comes from the last character of the name. For example, btnSend5 gives 5,
        ' which stores txtContatore2 into Counter(1) and sets ValToWrite(5). Only single-digit
        ' suffixes 0 to 7 match a case.
        Dim index As Integer = CInt(name.Substring(name.Length - 1))
        With mModulo
            Select Case index
                Case 0
                    .Total(0) = Decimal.ToUInt32(txtTotalizzatore1.Value)
                Case 1
                    .Total(1) = Decimal.ToUInt32(txtTotalizzatore2.Value)
                Case 2
                    .Total(2) = Decimal.ToUInt32(txtTotalizzatore3.Value)
                Case 3
                    .Total(3) = Decimal.ToUInt32(txtTotalizzatore4.Value)
                Case 4
                    .Counter(0) = Decimal.ToUInt32(txtContatore1.Value)
                Case 5
                    .Counter(1) = Decimal.ToUInt32(txtContatore2.Value)
                Case 6
                    .Counter(2) = Decimal.ToUInt32(txtContatore3.Value)
                Case 7
                    .Counter(3) = Decimal.ToUInt32(txtContatore4.Value)
            End Select
            .ValToWrite(index) = True
        End With
        ' Asks the running chain to issue a write next, in the same way as an output change.
        mUsciteModificate = True
    End Sub

End Class
End Namespace
