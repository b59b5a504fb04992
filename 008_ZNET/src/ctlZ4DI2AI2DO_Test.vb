' Test panel for one module that shows four input bits, two analog readings with their range
' flags, and four total and counter values, and that lets the user switch two outputs and preset
' the counters. Checking chkAggiorna starts a loop on one shared asynchronous operation: each
' completion refreshes the display and then either writes pending output changes or starts the
' next read. Unchecking cancels, and the completion handler then detaches itself and re-enables
' the controls. mUsciteModificate carries pending output edits from the checkboxes into that loop.
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports ZNET.ModuliTest
Imports ZNET.Moduli
Imports ZNET.TestiNs

Public Class ctlZ4DI2AI2DO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Set by the output checkboxes' change handler. While True, the display refresh leaves the
    ''' checkboxes alone, and the next completion writes outputs instead of reading.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windown Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <System.ComponentModel.Browsable(False)> _
  <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' In the designer no operation is returned, so the control can be hosted without runtime
      ' configuration.
      If Me.DesignMode Then Return Nothing

      Return Config.OperazioniAsincrone
    End Get
  End Property

    Private Sub scriviUscite()
        Try
            'DO
            mModulo.Registri(7).Bit(0) = chkUscita1.Checked
            mModulo.Registri(7).Bit(1) = chkUscita2.Checked
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.ToString)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        ' The conversion requires the result to be a Z4DI2AI2DO; it sits before the Try, so a
        ' failure there is not logged here.
        Dim modu As ZNET.Moduli.Z4DI2AI2DO = m
        Try
            'AI
            ledOutputFail.ColoreRosso = modu.OutputFail
            ledAIN1underflow.ColoreRosso = modu.AIN1underflow
            ledAIN1overflow.ColoreRosso = modu.AIN1overflow
            ledAIN2underflow.ColoreRosso = modu.AIN2underflow
            ledAIN2overflow.ColoreRosso = modu.AIN2overflow
            lblAIN1.Text = modu.Ain1.ToString
            lblAIN2.Text = modu.Ain2.ToString
            lblAIN1Ing.Text = modu.Ain1Eng.ToString
            lblAIN2Ing.Text = modu.Ain2Eng.ToString
            'DI
            Led1.ColoreRosso = Landador.Utils.Converter.GetBit(modu.Inputs, 0)
            Led2.ColoreRosso = Landador.Utils.Converter.GetBit(modu.Inputs, 1)
            Led3.ColoreRosso = Landador.Utils.Converter.GetBit(modu.Inputs, 2)
            Led4.ColoreRosso = Landador.Utils.Converter.GetBit(modu.Inputs, 3)
            'ContatoreTotalizzatore
            lblTotalizzatore1.Text = modu.Total(0).ToString
            lblTotalizzatore2.Text = modu.Total(1).ToString
            lblTotalizzatore3.Text = modu.Total(2).ToString
            lblTotalizzatore4.Text = modu.Total(3).ToString
            lblContatore1.Text = modu.Counter(0).ToString
            lblContatore2.Text = modu.Counter(1).ToString
            lblContatore3.Text = modu.Counter(2).ToString
            lblContatore4.Text = modu.Counter(3).ToString

            'DO
            If Not mUsciteModificate Then
                'DO
                chkUscita1.Checked = Landador.Utils.Converter.GetBit(modu.Outputs, 0)
                chkUscita2.Checked = Landador.Utils.Converter.GetBit(modu.Outputs, 1)
            End If
        Catch ex As Exception
            mLog.WriteError(ex.ToString)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            btnResetEnergia.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is attached before the first read so that its completion starts the
            ' chain of following operations.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' A fresh instance receives the read, and OA_Completed gets it back through
            ' ModuloResult.
            Dim NewModu As ZNET.Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, NewModu)
        Else
            ' The box stays disabled until OA_Completed runs with it unchecked, so a new test
            ' cannot start while the cancelled operation is still finishing.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
        ' Presetting counters is allowed only when the reset button is, which means not while
        ' polling.
        gbCounterInit.Enabled = btnResetEnergia.Enabled
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        If chkAggiorna.Checked Then
            ' A pending write takes precedence over the next read. Its own completion re-enters
            ' this handler with the flag cleared, and reading then resumes.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim NewModu As ZNET.Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, NewModu)
            End If
        Else
            ' Detaching here keeps a later start from adding a second handler.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            btnResetEnergia.Enabled = True
            gbCounterInit.Enabled = True
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUscita2.CheckedChanged, chkUscita1.CheckedChanged
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements ModuliTest.IctlModuloTest.CancelTest
        ' Unchecking runs the CheckedChanged handler. The explicit cancel below also covers an
        ' operation still running when the box was already unchecked.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
    End Sub

    Private Sub btnResetEnergia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetEnergia.Click
        ' The four totals and four counters are preset from the input fields on the shared module
        ' before the asynchronous reset sends it.
        Dim d As ZNET.Moduli.Z4DI2AI2DO = mModulo
        d.Total(0) = txtTotalizzatore1.Value
        d.Total(1) = txtTotalizzatore2.Value
        d.Total(2) = txtTotalizzatore3.Value
        d.Total(3) = txtTotalizzatore4.Value

        d.Counter(0) = txtContatore1.Value
        d.Counter(1) = txtContatore2.Value
        d.Counter(2) = txtContatore3.Value
        d.Counter(3) = txtContatore4.Value

        d.ResetEnergia(True)
        d = Nothing
        OpAsincrona.BeginReset(mModulo)
    End Sub
End Class
