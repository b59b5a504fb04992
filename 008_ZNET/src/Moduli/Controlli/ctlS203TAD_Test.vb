' Shows live readings from a three-phase measuring module and lets the user preset its energy
' counters. Ticking chkAggiorna subscribes OA_Completed to the shared asynchronous operation
' object and starts a data read. Each completion redraws the labels through aggiornaDati and
' starts the next read, so polling repeats until the box is unticked or an operation fails or is
' cancelled. On stop, the handler is removed and the counter controls are enabled again. The reset
' button copies the twelve counter boxes into the module's counter slots before starting a reset
' operation.
Namespace Moduli.Controlli
Public Class ctlS203TAD_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module given to the constructor supplies the energy ratios, the scale bounds and the
    ''' output type, while the measured values come from the module passed to aggiornaDati.
    ''' </summary>
    Private mS203TAD As S203TAD
    ''' <summary>
    ''' Set by uscite_modificate and used once in OA_Completed, where it makes the next polling step
    ''' call scriviUscite instead of a new read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        InitializeComponent()

        mTws = t
        mLog = l

        ' The parameter is a Modulo but the field is an S203TAD, so the constructor raises a cast
        ' error for any other module type.
        mS203TAD = m
    End Sub

    ''' <summary>
    ''' These attributes keep the property out of the designer and its serialization, and design
    ''' mode returns Nothing so the designer never reaches the shared Config object.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property


    Private Sub scriviUscite()

    End Sub

    ''' <summary>
    ''' Unit labels come from the ratios of mS203TAD, not from s, while every value is taken from s
    ''' and formatted with two decimals. An exception at any step is logged, and the labels after
    ''' that step keep their previous text.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim s As S203TAD = CType(m, S203TAD)

        Dim format As String = "0.00"
        Try
            Dim ActiveUDM, ReactiveUDM As String
            ' The ratio is compared exactly: 1 gives Wh, 1000000 gives MWh, and any other value
            ' (for example 1000) gives kWh.
            Dim r As System.Single = mS203TAD.ACTIVE_ENERGY_RATIO
            If (r = 1.0F) Then
                ActiveUDM = "Wh"
            ElseIf (r = 1000000.0F) Then
                ActiveUDM = "MWh"
            Else
                ActiveUDM = "kWh"
            End If
            lblUdmActiveNegEnergy.Text = ActiveUDM
            lblUdmActivePosEnergy.Text = ActiveUDM

            r = mS203TAD.REACTIVE_ENERGY_RATIO
            If (r = 1.0F) Then
                ReactiveUDM = "Wh"
            ElseIf (r = 1000000.0F) Then
                ReactiveUDM = "MWh"
            Else
                ReactiveUDM = "kWh"
            End If
            lblUdmReactiveNegEnergy.Text = ReactiveUDM
            lblUdmReactivePosEnergy.Text = ReactiveUDM

            lblMisVa.Text = s.TensioneFaseA.ToString(format)
            lblMisVb.Text = s.TensioneFaseB.ToString(format)
            lblMisVc.Text = s.TensioneFaseC.ToString(format)
            lblMisVm.Text = s.TensioneMedia.ToString(format)

            lblMisIa.Text = s.CorrenteFaseA.ToString(format)
            lblMisIb.Text = s.CorrenteFaseB.ToString(format)
            lblMisIc.Text = s.CorrenteFaseC.ToString(format)
            lblMisIm.Text = s.CorrenteMedia.ToString(format)

            lblMisPa.Text = s.PotenzaAttivaFaseA.ToString(format)
            lblMisPb.Text = s.PotenzaAttivaFaseB.ToString(format)
            lblMisPc.Text = s.PotenzaAttivaFaseC.ToString(format)
            lblMisPm.Text = s.PotenzaAttivaTrifase.ToString(format)

            lblMisPRa.Text = s.PotenzaReattivaFaseA.ToString(format)
            lblMisPRb.Text = s.PotenzaReattivaFaseB.ToString(format)
            lblMisPRc.Text = s.PotenzaReattivaFaseC.ToString(format)
            lblMisPRm.Text = s.PotenzaReattivaTrifase.ToString(format)

            lblMisPAa.Text = s.PotenzaApparenteFaseA.ToString(format)
            lblMisPAb.Text = s.PotenzaApparenteFaseB.ToString(format)
            lblMisPAc.Text = s.PotenzaApparenteFaseC.ToString(format)
            lblMisPAm.Text = s.PotenzaApparenteTrifase.ToString(format)

            lblCosFiA.Text = s.CosFiFaseA.ToString(format)
            lblCosFiB.Text = s.CosFiFaseB.ToString(format)
            lblCosFiC.Text = s.CosFiFaseC.ToString(format)
            lblCosFiM.Text = s.CosFiTrifase.ToString(format)

            lblEnergiaActivePosA.Text = s.ActivePositiveEnergyA.ToString(format)
            lblEnergiaActivePosB.Text = s.ActivePositiveEnergyB.ToString(format)
            lblEnergiaActivePosC.Text = s.ActivePositiveEnergyC.ToString(format)
            lblEnergiaActivePosM.Text = s.ActivePositiveEnergyTOT.ToString(format)

            lblEnergiaActiveNegA.Text = s.ActiveNegativeEnergyA.ToString(format)
            lblEnergiaActiveNegB.Text = s.ActiveNegativeEnergyB.ToString(format)
            lblEnergiaActiveNegC.Text = s.ActiveNegativeEnergyC.ToString(format)
            lblEnergiaActiveNegM.Text = s.ActiveNegativeEnergyTOT.ToString(format)

            lblEnergiaReactivePosA.Text = s.ReactivePositiveEnergyA.ToString(format)
            lblEnergiaReactivePosB.Text = s.ReactivePositiveEnergyB.ToString(format)
            lblEnergiaReactivePosC.Text = s.ReactivePositiveEnergyC.ToString(format)
            lblEnergiaReactivePosM.Text = s.ReactivePositiveEnergyTOT.ToString(format)

            lblEnergiaReactiveNegA.Text = s.ReactiveNegativeEnergyA.ToString(format)
            lblEnergiaReactiveNegB.Text = s.ReactiveNegativeEnergyB.ToString(format)
            lblEnergiaReactiveNegC.Text = s.ReactiveNegativeEnergyC.ToString(format)
            lblEnergiaReactiveNegM.Text = s.ReactiveNegativeEnergyTOT.ToString(format)


            lblFrequenzaM.Text = s.Frequenza.ToString(format)
            ' The label joins the localized names of the phase code and the quantity code, looked
            ' up by their numeric IDs.
            Dim GrandezzaRitrasmessa As String = Config.GetNomeFromID(Config.TabLingua.S203TAD_FaseRit, s.FaseRitrasmessa) + " - " + Config.GetNomeFromID(Config.TabLingua.S203TAD_Ritrasmessa, s.Retrasmission)
            lblGrandezzaUscita.Text = GrandezzaRitrasmessa
            ' Stays 0 when the quantity code or the phase code falls outside 0–3, and that 0 is
            ' what gets scaled and shown.
            Dim outputValue As Single = 0
            Select Case s.Retrasmission
                Case 0 'Tensione
                    Select Case s.FaseRitrasmessa
                        Case 0
                            outputValue = s.TensioneFaseA
                        Case 1
                            outputValue = s.TensioneFaseB
                        Case 2
                            outputValue = s.TensioneFaseC
                        Case 3
                            outputValue = s.TensioneMedia
                    End Select
                Case 1 'Corrente
                    Select Case s.FaseRitrasmessa
                        Case 0
                            outputValue = s.CorrenteFaseA
                        Case 1
                            outputValue = s.CorrenteFaseB
                        Case 2
                            outputValue = s.CorrenteFaseC
                        Case 3
                            outputValue = s.CorrenteMedia
                    End Select
                Case 2 'Potenza Attiva
                    Select Case s.FaseRitrasmessa
                        Case 0
                            outputValue = s.PotenzaAttivaFaseA
                        Case 1
                            outputValue = s.PotenzaAttivaFaseB
                        Case 2
                            outputValue = s.PotenzaAttivaFaseC
                        Case 3
                            outputValue = s.PotenzaAttivaTrifase
                    End Select
                Case 3 'Cos Phi
                    Select Case s.FaseRitrasmessa
                        Case 0
                            outputValue = s.CosFiFaseA
                        Case 1
                            outputValue = s.CosFiFaseB
                        Case 2
                            outputValue = s.CosFiFaseC
                        Case 3
                            outputValue = s.CosFiTrifase
                    End Select
            End Select
            'Valore convertito in scala del dispositivo
            If mS203TAD.OUTPUT_TYPE = 0 Then
                lblOutputValueUdm.Text = "V"
            Else
                lblOutputValueUdm.Text = "mA"
            End If
            ' The mapping is built from the input and output scale bounds, and its result is
            ' clamped to the output range on the next two lines.
            Dim trasf As New Landador.Utils.LinearTransformation(mS203TAD.StartScaleIN, mS203TAD.EndScaleIN, mS203TAD.StartScaleOUT, mS203TAD.EndScaleOUT)
            Dim valInScalaOut As Double = trasf.F(outputValue)
            ' With an output range of 4–20, a result of 22 is shown as 20 and a result of 1 as 4.
            ' If StartScaleOUT were above EndScaleOUT, the second check would win: with 20 and 4,
            ' a value of 10 becomes 20 and then 4.
            If valInScalaOut < mS203TAD.StartScaleOUT Then valInScalaOut = mS203TAD.StartScaleOUT
            If valInScalaOut > mS203TAD.EndScaleOUT Then valInScalaOut = mS203TAD.EndScaleOUT

            lblOutputValue.Text = valInScalaOut.ToString(format)

            ' A red LED marks a problem. The voltage, current and phase-order flags report a good
            ' state, so they are inverted, while the communication and Feram flags already report
            ' errors and are used directly.
            ledVa.ColoreRosso = Not (s.IsVAok)
            ledVb.ColoreRosso = Not (s.IsVBok)
            ledVc.ColoreRosso = Not (s.IsVCok)

            ledIa.ColoreRosso = Not (s.IsIAok)
            ledIb.ColoreRosso = Not (s.IsIBok)
            ledIc.ColoreRosso = Not (s.IsICok)

            ledOrderPhaseOK.ColoreRosso = Not (s.IsOrderPhaseOK)
            ledCommError.ColoreRosso = (s.IsCommunicationError)
            ledFeramError.ColoreRosso = (s.IsFeramError)

        Catch ex As Exception
            mLog.WriteError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Starting disables the reset button and the counter group so counters can't be written during
    ''' polling. The handler is attached before the first read so its completion is not missed.
    ''' Stopping disables the checkbox until OA_Completed sees the cancellation and enables it
    ''' again.
    ''' </summary>
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked = True Then
            btnResetEnergia.Enabled = False
            gbCounterInit.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' A fresh module instance is passed to the read, and the filled result comes back
            ' later as ModuloResult.
            Dim ModCorrente As Modulo = mS203TAD.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mS203TAD, ModCorrente)
        Else
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' On error or cancel, the loop ends here and every control the start step disabled is
        ' enabled again.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Setting Checked to False raises CheckedChanged again, which calls Cancel and
            ' disables the checkbox; the next line enables it again.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            btnResetEnergia.Enabled = True
            gbCounterInit.Enabled = True
            Exit Sub
        End If
        'Se l'operazione e' andata a buon fine, visualizzo il modulo aggiornato o scrivo le uscite, a seconda dell'operazione corrente
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
            CancelTest()
        End If

        ' While still checked, the chain continues: each started operation ends in another call to
        ' this method.
        If chkAggiorna.Checked Then
            'Se le uscite sono state modificate rilancio l'operazione di scrittura, infatti il prossimo è l'aggiornamento dati,
            'continuarà poi il ciclo dentro al metodo OA_Completed
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim ModCorrente As Modulo = mS203TAD.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mS203TAD, ModCorrente)
            End If
        Else
            ' Removing the handler keeps later operations, such as a reset, from restarting this
            ' loop.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            btnResetEnergia.Enabled = True
            gbCounterInit.Enabled = True
            chkAggiorna.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only records that the outputs changed; the write happens at the next completion while
    ''' polling is active.
    ''' </summary>
    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking already raises CheckedChanged, which cancels; the IsRunning check keeps an idle
    ''' control from calling Cancel directly.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    ''' <summary>
    ''' Slots 0–2 hold the positive counters for phases A–C and slots 3–5 the negative ones.
    ''' Decimal.ToUInt32 drops any fraction and throws OverflowException for negative values or
    ''' values above UInt32.MaxValue. This handler does not attach OA_Completed, so nothing here
    ''' reacts to the reset's completion.
    ''' </summary>
    Private Sub btnResetEnergia_Click(sender As Object, e As EventArgs) Handles btnResetEnergia.Click
        With mS203TAD
            .SetActiveEnergyCounters(0) = Decimal.ToUInt32(txtEnergiaActivePosA.Value)
            .SetActiveEnergyCounters(1) = Decimal.ToUInt32(txtEnergiaActivePosB.Value)
            .SetActiveEnergyCounters(2) = Decimal.ToUInt32(txtEnergiaActivePosC.Value)
            .SetActiveEnergyCounters(3) = Decimal.ToUInt32(txtEnergiaActiveNegA.Value)
            .SetActiveEnergyCounters(4) = Decimal.ToUInt32(txtEnergiaActiveNegB.Value)
            .SetActiveEnergyCounters(5) = Decimal.ToUInt32(txtEnergiaActiveNegC.Value)

            .SetReactiveEnergyCounters(0) = Decimal.ToUInt32(txtEnergiaReactivePosA.Value)
            .SetReactiveEnergyCounters(1) = Decimal.ToUInt32(txtEnergiaReactivePosB.Value)
            .SetReactiveEnergyCounters(2) = Decimal.ToUInt32(txtEnergiaReactivePosC.Value)
            .SetReactiveEnergyCounters(3) = Decimal.ToUInt32(txtEnergiaReactiveNegA.Value)
            .SetReactiveEnergyCounters(4) = Decimal.ToUInt32(txtEnergiaReactiveNegB.Value)
            .SetReactiveEnergyCounters(5) = Decimal.ToUInt32(txtEnergiaReactiveNegC.Value)
            ' The reset flag is set on the module before the asynchronous reset starts.
            .ResetEnergia(True)
            OpAsincrona.BeginReset(mS203TAD)
        End With
    End Sub

    ''' <summary>
    ''' Any of the twelve boxes triggers a recount of all six net totals. Each total is positive
    ''' minus negative, so 1500 and 200 give 1300, and it goes negative when the negative counter is
    ''' larger.
    ''' </summary>
    Private Sub txtEnergia_ValueChanged(sender As Object, e As EventArgs) Handles txtEnergiaActivePosA.ValueChanged, txtEnergiaActiveNegC.ValueChanged, txtEnergiaActiveNegB.ValueChanged, txtEnergiaActiveNegA.ValueChanged, txtEnergiaActivePosC.ValueChanged, txtEnergiaActivePosB.ValueChanged, txtEnergiaReactiveNegC.ValueChanged, txtEnergiaReactiveNegB.ValueChanged, txtEnergiaReactiveNegA.ValueChanged, txtEnergiaReactivePosC.ValueChanged, txtEnergiaReactivePosB.ValueChanged, txtEnergiaReactivePosA.ValueChanged
        lblEnergiaActiveTotA.Text = (txtEnergiaActivePosA.Value - txtEnergiaActiveNegA.Value).ToString
        lblEnergiaActiveTotB.Text = (txtEnergiaActivePosB.Value - txtEnergiaActiveNegB.Value).ToString
        lblEnergiaActiveTotC.Text = (txtEnergiaActivePosC.Value - txtEnergiaActiveNegC.Value).ToString

        lblEnergiaReactiveTotA.Text = (txtEnergiaReactivePosA.Value - txtEnergiaReactiveNegA.Value).ToString
        lblEnergiaReactiveTotB.Text = (txtEnergiaReactivePosB.Value - txtEnergiaReactiveNegB.Value).ToString
        lblEnergiaReactiveTotC.Text = (txtEnergiaReactivePosC.Value - txtEnergiaReactiveNegC.Value).ToString
    End Sub
End Class
End Namespace
