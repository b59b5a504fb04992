' Shows live readings from an S203TAD module: per-phase and average voltage, current, active,
' reactive and apparent power, cos phi, positive and negative energy, frequency, the retransmitted
' output and status LEDs. It also lets the user load starting energy counters and request a reset.
' The Aggiorna check box drives a polling loop. Checking it attaches OA_Completed and starts a
' read on OpAsincrona. Each completion displays the result and starts another read while the box
' stays checked. Unchecking cancels, and the next completion detaches the handler and re-enables
' the controls.
Imports Landador.McLog
Imports Landador.Background
Imports Landador.Controlli
Imports Landador.Controlli.TWS

Public Class ctlS203TAD_Test
    Inherits System.Windows.Forms.UserControl
    Implements IctlModuloTest

#Region " Windows Form Designer generated code "

    Private mTws As TWS
    Private mLog As Log
    ''' <summary>
    ''' Module under test. Each poll creates a fresh object from it through GetNewModulo, and the
    ''' reset handler casts it to S203TAD to set the counters.
    ''' </summary>
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Set by uscite_modificate and cleared in OA_Completed, which then calls scriviUscite in place
    ''' of the next read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Log)

        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        mTws = t
        mLog = l
        mModulo = m

    End Sub

    ''' <summary>
    ''' In design mode this returns Nothing so the designer never touches Config. At run time every
    ''' read, reset and cancel goes through the object Config supplies, not one owned by this
    ''' control.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModuloTest.OpAsincrona
        Get
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region

    Private Sub scriviUscite()

    End Sub
    Private Sub aggiornaDati( _
        ByVal m As ZNET.Moduli.Modulo)

        ' A module of another type fails here with InvalidCastException, which the Catch below
        ' logs, so nothing is displayed.
        Dim md As ZNET.Moduli.S203TAD = CType(m, ZNET.Moduli.S203TAD)
        ' Every value is shown with two decimals, e.g. 230.456 becomes "230.46".
        Dim s As String = "0.00"

        Try
            ' Leggo l'fattore di divisione per le energie
            Select Case CType(md, ZNET.Moduli.S203TAD).ENERGY_RATIO
                Case 1
                    Me.lblUdmNegEnergy.Text = "Wh"
                    Me.lblUdmPosEnergy.Text = "Wh"
                Case 1000000
                    Me.lblUdmNegEnergy.Text = "MWh"
                    Me.lblUdmPosEnergy.Text = "MWh"
                Case Else
                    Me.lblUdmNegEnergy.Text = "kWh"
                    Me.lblUdmPosEnergy.Text = "kWh"
            End Select

            Me.lblMisVa.Text = md.TensioneFaseA.ToString(s)
            Me.lblMisVb.Text = md.TensioneFaseB.ToString(s)
            Me.lblMisVc.Text = md.TensioneFaseC.ToString(s)
            Me.lblMisVm.Text = md.TensioneMedia.ToString(s)

            Me.lblMisIa.Text = md.CorrenteFaseA.ToString(s)
            Me.lblMisIb.Text = md.CorrenteFaseB.ToString(s)
            Me.lblMisIc.Text = md.CorrenteFaseC.ToString(s)
            Me.lblMisIm.Text = md.CorrenteMedia.ToString(s)

            Me.lblMisPa.Text = md.PotenzaAttivaFaseA.ToString(s)
            Me.lblMisPb.Text = md.PotenzaAttivaFaseB.ToString(s)
            Me.lblMisPc.Text = md.PotenzaAttivaFaseC.ToString(s)
            Me.lblMisPm.Text = md.PotenzaAttivaTrifase.ToString(s)

            Me.lblMisPRa.Text = md.PotenzaReattivaFaseA.ToString(s)
            Me.lblMisPRb.Text = md.PotenzaReattivaFaseB.ToString(s)
            Me.lblMisPRc.Text = md.PotenzaReattivaFaseC.ToString(s)
            Me.lblMisPRm.Text = md.PotenzaReattivaTrifase.ToString(s)

            Me.lblMisPAa.Text = md.PotenzaApparenteFaseA.ToString(s)
            Me.lblMisPAb.Text = md.PotenzaApparenteFaseB.ToString(s)
            Me.lblMisPAc.Text = md.PotenzaApparenteFaseC.ToString(s)
            Me.lblMisPAm.Text = md.PotenzaApparenteTrifase.ToString(s)

            Me.lblCosFiA.Text = md.CosFiFaseA.ToString(s)
            Me.lblCosFiB.Text = md.CosFiFaseB.ToString(s)
            Me.lblCosFiC.Text = md.CosFiFaseC.ToString(s)
            Me.lblCosFiM.Text = md.CosFiTrifase.ToString(s)

            Me.lblEnergiaPosA.Text = md.PhA_POS_ENERGY.ToString(s)
            Me.lblEnergiaPosB.Text = md.PhB_POS_ENERGY.ToString(s)
            Me.lblEnergiaPosC.Text = md.PhC_POS_ENERGY.ToString(s)
            Me.lblEnergiaPosM.Text = md.Ph3_POS_ENERGY.ToString(s)

            Me.lblEnergiaNegA.Text = md.PhA_NEG_ENERGY.ToString(s)
            Me.lblEnergiaNegB.Text = md.PhB_NEG_ENERGY.ToString(s)
            Me.lblEnergiaNegC.Text = md.PhC_NEG_ENERGY.ToString(s)
            Me.lblEnergiaNegM.Text = md.Ph3_NEG_ENERGY.ToString(s)

            Me.lblFrequenzaM.Text = md.Frequenza.ToString(s)

            Dim varDesc As String

            ' Joins two localized names looked up by ID, giving text of the form "phase -
            ' quantity".
            varDesc = Config.GetNomeFromID(Config.TabLingua.S203TAD_FaseRit, md.FaseRitrasmessa) & _
                       " - " & _
                      Config.GetNomeFromID(Config.TabLingua.S203TAD_Ritrasmessa, md.Retrasmission)


            Me.lblGrandezzaUscita.Text = varDesc

            'Stato 
            Me.ledVa.ColoreRosso = Not md.IsVAok
            Me.ledVb.ColoreRosso = Not md.IsVBok
            Me.ledVc.ColoreRosso = Not md.IsVCok

            Me.ledIa.ColoreRosso = Not md.IsIAok
            Me.ledIb.ColoreRosso = Not md.IsIBok
            Me.ledIc.ColoreRosso = Not md.IsICok

            Me.ledCommError.ColoreRosso = md.IsCommunicationError
            Me.ledFeramError.ColoreRosso = md.IsFeramError

        Catch ex As Exception
            ' Labels set before the failure keep their new text and the rest keep the old, so one
            ' poll can leave a mixed display.
            mLog.WriteError(ex.ToString)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked

        If (Me.chkAggiorna.Checked) Then

            ' Reset and counter entry stay off while polling so no reset request is started in the
            ' middle of the read loop. OA_Completed re-enables them.
            Me.btnResetEnergia.Enabled = False
            Me.gbCounterInit.Enabled = False

            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached before the first Begin call so the first completion is not
            ' missed.
            AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            ' Each read fills a new object, and OA_Completed reads it back through ModuloResult.
            Dim md As Moduli.Modulo = mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, md)
        Else
            ' Kept disabled until the pending read completes. Re-checking earlier would attach
            ' OA_Completed a second time before it is removed.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed( _
        ByVal sender As Object, _
        ByVal e As EventArgs)

        ' A completion without a result leaves the display unchanged but still decides whether the
        ' loop goes on.
        If (Not Me.OpAsincrona.ModuloResult Is Nothing) Then
            aggiornaDati(Me.OpAsincrona.ModuloResult)
        End If

        If (Me.chkAggiorna.Checked) Then
            ' A pending output change runs in place of the next read, so this completion starts no
            ' new read.
            If (mUsciteModificate) Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim md As Moduli.Modulo = mModulo.GetNewModulo
                Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, md)
            End If
        Else
            ' The loop ends here, so the handler attached when polling started is removed and the
            ' disabled controls come back.
            RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Me.btnResetEnergia.Enabled = True
            Me.gbCounterInit.Enabled = True
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking fires CheckedChanged, which cancels only if the box was checked. The explicit
    ''' Cancel also stops an operation started while the box was already clear, such as a reset.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        If (Me.OpAsincrona.IsRunning) Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub btnResetEnergia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetEnergia.Click
        With CType((mModulo), ZNET.Moduli.S203TAD)
            ' Decimal.ToUInt32 throws OverflowException for a negative value or one above
            ' UInt32.MaxValue, and nothing here catches it.
            .SetPosEnergyCounters(enuEnergySaves.EnergyPositivePhaseA) = Decimal.ToUInt32(txtEnergiaPosA.Value)
            .SetPosEnergyCounters(enuEnergySaves.EnergyPositivePhaseB) = Decimal.ToUInt32(txtEnergiaPosB.Value)
            .SetPosEnergyCounters(enuEnergySaves.EnergyPositivePhaseC) = Decimal.ToUInt32(txtEnergiaPosC.Value)
            .SetPosEnergyCounters(enuEnergySaves.EnergyNegativePhaseA) = Decimal.ToUInt32(txtEnergiaNegA.Value)
            .SetPosEnergyCounters(enuEnergySaves.EnergyNegativePhaseB) = Decimal.ToUInt32(txtEnergiaNegB.Value)
            .SetPosEnergyCounters(enuEnergySaves.EnergyNegativePhaseC) = Decimal.ToUInt32(txtEnergiaNegC.Value)
            ' The counters are only set on the module object. BeginReset then sends the request,
            ' and no Completed handler is attached at this point because the button is enabled
            ' only while polling is off.
            .ResetEnergia(True)
        End With
        Me.OpAsincrona.BeginReset(mModulo)
    End Sub

End Class
