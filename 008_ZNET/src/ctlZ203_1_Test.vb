' A user control that reads a Z203_1 module through the shared asynchronous operation object and
' shows its electrical readings and error flags. Checking chkAggiorna starts a chain of reads.
' Each Completed event fills the labels from the result and then starts the next read while the
' box stays checked. Unchecking cancels the chain, and the handler is removed on the last
' completion. The counter-load button works only while polling is off, and it writes only when no
' operation is running.
Imports Landador
Imports Landador.Utility
Imports Landador.Background
Imports System.ComponentModel
Imports Landador.Utils
Imports ZNET.TestiNs

Public Class ctlZ203_1_Test
    Implements IctlModuloTest

    'ATTENZIONE ATTENZIONE ATTENZIONE SE UN CONTROLLO è DISABILITATO (.Enabled = False) non è raggiungibile

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo

    ''' <summary>
    ''' Set by uscite_modificate. On the next completion it makes the control call scriviUscite
    ''' instead of starting another read, and the flag is cleared at that point.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLedArray As List(Of Led)

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        Me.Led0.ColoreRosso = True
        ' Holds the LEDs of the gbIngressi group. ctl_Enter lights them by index against
        ' UscitaRitrasmessa.
        mLedArray = ControlUtils.GetControlList(Of ZNET.Led)(Me.gbIngressi, Me.Led0)

    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer so that design-time hosting never touches the shared
            ' configuration.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()

    End Sub



    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim ms As Moduli.Z203_1

        ' The cast sits outside the Try, so a module of another type raises an error to the caller
        ' instead of being logged.
        ms = CType(m, Moduli.Z203_1)

        Dim StringaDecimaliFloat As String
        Try
            ' Float readings show two decimals, so 230.456 becomes "230.46". Integer readings and
            ' energy use the default format.
            StringaDecimaliFloat = "0.00"
            lblVrmsFloat.Text = ms.VRMS_FLOAT.ToString(StringaDecimaliFloat)
            lblIrmsFloat.Text = ms.IRMS_FLOAT.ToString(StringaDecimaliFloat)
            lblWattFloat.Text = ms.WATT_FLOAT.ToString(StringaDecimaliFloat)
            lblVarFloat.Text = ms.VARRMS_FLOAT.ToString(StringaDecimaliFloat)
            lblFreqFloat.Text = ms.FREQ_FLOAT.ToString(StringaDecimaliFloat)
            lblCosfFloat.Text = ms.COSF_FLOAT.ToString(StringaDecimaliFloat)

            lblEnergy.Text = ms.ENERGY.ToString

            lblVrmsInt.Text = ms.VRMS_INT.ToString
            lblIrmsInt.Text = ms.IRMS_INT.ToString
            lblWattInt.Text = ms.WATT_INT.ToString
            lblVarInt.Text = ms.VAR_INT.ToString
            lblFreqInt.Text = ms.FREQUENCY_INT.ToString
            lblCosfInt.Text = ms.COSF_INT.ToString

            ledSensoreGuasto.ColoreRosso = ms.ComError
            ledZeroCrossError.ColoreRosso = ms.ZeroCrossError

        Catch ex As Exception
            ' A failure is logged, and labels not yet reached keep their previous text.
            mLog.WriteError(ex.Message)
        End Try
    End Sub


    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        btnCaricaContatore.Enabled = Not chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is attached before the first read, so that read's completion is already
            ' caught.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim newmm As Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newmm)
        Else
            ' The box stays disabled until OA_Completed handles the cancelled completion and
            ' removes the handler. Checking it again earlier would attach a second handler and
            ' double every refresh.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A completion can carry no module, for example after a cancel, and then the display is
        ' left as it was.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else 'CHIEDE L'AGGIORNAMENTO DEI DATI DELLO SCAMBIO MODULO
                'qui parte la lettura "plan-plan",cioè quella durante la quale
                'non viene fatta pressione sui led della sezione uscite
                Dim newmm As Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newmm)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub
    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking the box already cancels through CheckedChanged. The extra test cancels only if an
    ''' operation is still running afterwards.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning = True Then OpAsincrona.Cancel()

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

        Dim tmpmodz22_2 As Moduli.Z203_1 = CType(mModulo, ZNET.Moduli.Z203_1)
        For i As Integer = 0 To mLedArray.Count - 1
            ' Reads as ColoreRosso = (UscitaRitrasmessa = i), so a value of 2 lights only the
            ' third LED and turns off all the others.
            mLedArray(i).ColoreRosso = tmpmodz22_2.UscitaRitrasmessa = i
        Next

    End Sub

    Private Sub btnCaricaContatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaricaContatore.Click
        caricaContatore()
    End Sub

    Private Sub caricaContatore()
        ' A click while a read or write is in progress does nothing.
        If Not OpAsincrona.IsRunning Then
            Dim newmod = mModulo.GetNewModulo
            ' The value is set on a fresh module from GetNewModulo, and register 29 of that module
            ' is then written.
            newmod.Registri.Item(29).ValoreUnsigned = 47818US 'Set reset a 47818 per caricare contatore
            OpAsincrona.BeginScriviRegistro(newmod, mModulo, 29, True, 0) 'Z203_1.ZSTAT
        End If
    End Sub
End Class
