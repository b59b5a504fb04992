' A Windows Forms test panel for a Z8NTC module that repeatedly reads the module through a shared
' asynchronous operation and shows, per channel, the floating-point and integer measures, a unit
' label and lower/upper ADC limit LEDs. Ticking chkAggiorna attaches OA_Completed and starts a
' read. Each completion updates the display and starts the next read into a new module from
' GetNewModulo. The loop runs until the box is cleared, the operation errors or is cancelled, or
' CancelTest is called.
Namespace Moduli.Controlli
Public Class ctlZ8NTC_Test
    Implements IctlModuloTest

#Region "Miei"

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Z8NTC
    Private mUsciteModificate As Boolean = False

    ''' <summary>
    ''' Filled by name prefix from gbIngressi. aggiornaDati indexes all of them with the length of
    ''' mLblValoreFP, so each needs at least that many controls.
    ''' </summary>
    Private mLblUdm As Label()
    Private mLblValoreFP As Label()
    Private mLblValoreInt As Label()
    Private mLedErrLowerLim As ZNET.Controlli.Led()
    Private mLedErrUpperLim As ZNET.Controlli.Led()

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        'leggo l'elenco degli oggetti da gestire in array
        mLblUdm = Landador.Utils.ControlUtils.GetControlArray(gbIngressi, "lblUdm")
        mLblValoreFP = Landador.Utils.ControlUtils.GetControlArray(gbIngressi, "lblValoreFP")
        mLblValoreInt = Landador.Utils.ControlUtils.GetControlArray(gbIngressi, "lblValoreInt")

        mLedErrLowerLim = Landador.Utils.ControlUtils.GetControlArray(gbIngressi, "ledErrLowerLimCh")
        mLedErrUpperLim = Landador.Utils.ControlUtils.GetControlArray(gbIngressi, "ledErrUpperLimCh")
    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            Else
                ' Outside the designer this is the operation object from Config, so OA_Completed
                ' must be detached when the loop ends.
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property
    Private Sub scriviUscite()
    End Sub

#Region "Update Dati"
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim index As Integer

        Dim moduloNtc As Z8NTC = CType(m, Z8NTC)
        ' The units come from mModulo, the stored module, not from the module just read.
        modificaUdm(mModulo)

        Try
            For index = 0 To mLblValoreFP.Length - 1
                ' For example, a reading of 23.456 shows as "23.46".
                mLblValoreFP(index).Text = moduloNtc.FloatingPointChannelMeasure(index).ToString("0.00")
                mLblValoreInt(index).Text = moduloNtc.IntegerChannelMeasure(index).ToString("0")
                mLedErrLowerLim(index).ColoreRosso = moduloNtc.AdcUnderLowerLimit(index)
                mLedErrUpperLim(index).ColoreRosso = moduloNtc.AdcOverUpperLimit(index)
            Next
        Catch ex As Exception
            ' An exception stops the remaining channels from updating for this cycle and is only
            ' logged.
            mLog.WriteError(ex.Message)
        End Try

    End Sub
#End Region

#End Region

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            AddHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            Dim m As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)

        Else
            ' The box stays disabled until OA_Completed handles the cancelled operation and
            ' re-enables it, so a new read cannot start while one is still pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            ' Clearing Checked re-enters chkAggiorna_CheckedChanged, which disables the box, so it
            ' is re-enabled right after.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Return
        End If

        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
            CancelTest()
        End If

        If chkAggiorna.Checked Then
            ' A pending output change is handled instead of starting the next read, and its flag
            ' is reset first so it runs once.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim m As Modulo = mModulo.GetNewModulo()
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub
    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
    End Sub


    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False

        ' Cancel is only issued while an operation is running.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub


    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub
    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Refreshes the unit labels each time the control is entered, before any test starts.
        modificaUdm(mModulo)
    End Sub
    Private Sub modificaUdm(ByVal m As Z8NTC)
        Dim Udm As String
        For index As Integer = 0 To 7
            ' All eight labels get the same unit. For example, MeasureType 2 gives °C everywhere,
            ' and any unlisted value falls back to Ohm.
            Select Case m.MeasureType
                Case 0
                    Udm = "Ohm"
                Case 1
                    Udm = "K"
                Case 2
                    Udm = "°C"
                Case 3
                    Udm = "F"
                Case Else
                    Udm = "Ohm"
            End Select
            mLblUdm(index).Text = Udm
        Next
    End Sub

End Class
End Namespace
