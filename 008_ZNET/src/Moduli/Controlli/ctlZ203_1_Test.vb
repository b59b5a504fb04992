' Test panel for a Z203_1 module that polls its readings through the shared asynchronous operation
' and shows them as labels and LEDs. Checking chkAggiorna subscribes OA_Completed and starts a
' read. Each completion either shows the result and queues the next read, or, on error or cancel,
' unsubscribes and re-enables the checkbox. The retransmitted output is mapped from the module's
' measurement scale onto its analog output scale. The energy counter is loaded only while no
' operation is running.
Imports ZNET.Moduli.MODBUS_RTU
Imports System.ComponentModel
Imports ZNET.Risorse

Namespace Moduli.Controlli
Public Class ctlZ203_1_Test
	Implements IctlModuloTest

	'Controllo per mostrare i dati e fare le operazioni elementari del tastierino
	Private mTws As TWS
	Private mLog As Landador.McLog.Log
	Private mModulo As Modulo
	''' <summary>
	''' Set by uscite_modificate; the next completion clears it and calls scriviUscite instead of
	''' queuing another read.
	''' </summary>
	Private mUsciteModificate As Boolean = False

	Private mLedArray As List(Of ZNET.Controlli.Led)

	Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		Me.mTws = t
		Me.mLog = l
		Me.mModulo = m
		Led0.ColoreRosso = True
		' LEDs gathered from gbIngressi starting at Led0; updateUI lights the one whose index
		' equals UscitaRitrasmessa.
		mLedArray = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbIngressi, Led0)
	End Sub

	Public ReadOnly Property OpAsincrona() As AsyncOp
		Get
			' Returns Nothing in the designer, so the designer never reaches the runtime
			' configuration.
			Return If(DesignMode, Nothing, Config.OperazioniAsincrone)
		End Get
	End Property

	Private Sub scriviUscite()
	End Sub

	Private Sub aggiornaDati(ByVal m As Modulo)
		Dim mz203 As Z203_1 = CType(m, Z203_1)
		Dim fmt As String
		Dim uscita As Single

		Try
			fmt = "0.00"
			lblVrmsFloat.Text = mz203.VRMS_FLOAT.ToString(fmt)
			lblIrmsFloat.Text = mz203.IRMS_FLOAT.ToString(fmt)
			lblWattFloat.Text = mz203.WATT_FLOAT.ToString(fmt)
			lblVarFloat.Text = mz203.VARRMS_FLOAT.ToString(fmt)
			lblFreqFloat.Text = mz203.FREQ_FLOAT.ToString(fmt)
			lblCosfFloat.Text = mz203.COSF_FLOAT.ToString(fmt)
			lblEnergy.Text = mz203.ENERGY.ToString

			lblVrmsInt.Text = mz203.VRMS_INT.ToString
			lblIrmsInt.Text = mz203.IRMS_INT.ToString
			lblWattInt.Text = mz203.WATT_INT.ToString
			lblVarInt.Text = mz203.VAR_INT.ToString
			lblFreqInt.Text = mz203.FREQUENCY_INT.ToString
			lblCosfInt.Text = mz203.COSF_INT.ToString

			ledSensoreGuasto.ColoreRosso = mz203.ComError
			ledZeroCrossError.ColoreRosso = mz203.ZeroCrossError

			' If no case matches, uscita stays 0 and is then clamped to StartScale.
			Select Case mz203.UscitaRitrasmessa
				Case (Z203_1.uscite.Vrms)
					uscita = mz203.VRMS_FLOAT
				Case (Z203_1.uscite.Irms)
					uscita = mz203.IRMS_FLOAT
				Case (Z203_1.uscite.WATT)
					uscita = mz203.WATT_FLOAT
				Case (Z203_1.uscite.VARrms)
					uscita = mz203.VARRMS_FLOAT
				Case (Z203_1.uscite.freq)
					uscita = mz203.FREQ_FLOAT
				Case (Z203_1.uscite.cosf)
					uscita = mz203.COSF_FLOAT
			End Select

			' Uses the scale settings of mModulo, not of m. Example: StartScale 0, EndScale 250,
			' StartScaleAO 4, EndScaleAO 20, value 125 gives 0.5 and then 12.00.
			With CType(mModulo, Z203_1)
				If uscita < .StartScale Then
					uscita = .StartScale
				End If
				If uscita > .EndScale Then
					uscita = .EndScale
				End If

				uscita = (uscita - .StartScale) / (.EndScale - .StartScale)
				uscita = .StartScaleAO + uscita * (.EndScaleAO - .StartScaleAO)
				lblUscita.Text = uscita.ToString(fmt)
			End With
		Catch ex As Exception
			' A failure is logged, and labels already set keep their new text.
			mLog.WriteError(ex.Message)
		End Try
	End Sub

	Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
		ps.AutoIncrement = chkAggiorna.Checked
		ps.Visible = chkAggiorna.Checked
		btnCaricaContatore.Enabled = Not chkAggiorna.Checked

		'utilizzo la pulsantiera Windows per gestire l'aggiornamento
		If chkAggiorna.Checked Then
			chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
			' The handler is added on every start; OA_Completed removes it on error or cancel, or
			' once the box is unchecked.
			AddHandler OpAsincrona.Completed, AddressOf OA_Completed
			OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo())
		Else
			'disabilito il pulsante 
			chkAggiorna.Enabled = False
			chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
			OpAsincrona.Cancel()
		End If
	End Sub

	Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
		If OpAsincrona.ErrorOrCancel Then
			RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
			chkAggiorna.Checked = False
			chkAggiorna.Enabled = True
		Else
			If OpAsincrona.ModuloResult IsNot Nothing Then
				aggiornaDati(OpAsincrona.ModuloResult)
			Else
				' An empty result from anything other than an output write ends the test.
				If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
					CancelTest()
				End If
			End If
			' Unchecking during a read stops the loop only here, at the next completion.
			If chkAggiorna.Checked Then
				If mUsciteModificate Then
					mUsciteModificate = False
					scriviUscite()
				Else
					OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo())
				End If
			Else
				RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
				chkAggiorna.Enabled = True
			End If
		End If
	End Sub

	Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
		mUsciteModificate = True
	End Sub

	Public Sub CancelTest() Implements IctlModuloTest.CancelTest
		' Unchecking raises CheckedChanged, which also requests cancellation.
		chkAggiorna.Checked = False
		If OpAsincrona.IsRunning Then
			OpAsincrona.Cancel()
		End If
	End Sub

	Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		chkAggiorna.Image = AppRes.Z_Online
		chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
		txtEnergyAux.Maximum = Int32.MaxValue
		updateUI()
	End Sub

	Private Sub ctl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
		updateUI()
	End Sub

	Private Sub updateUI()
		Dim mz203 = CType(mModulo, Z203_1)
		For i = 0 To mLedArray.Count - 1
			mLedArray(i).ColoreRosso = (mz203.UscitaRitrasmessa = i)
		Next
		' OutType 0 means a voltage output; any other value means current.
		If mz203.OutType = 0 Then
			lblUscitaUdm.Text = "V"
		Else
			lblUscitaUdm.Text = "mA"
		End If
	End Sub

	Private Sub btnCaricaContatore_Click(sender As Object, e As EventArgs) Handles btnCaricaContatore.Click
		caricaContatore()
	End Sub

	Private Sub caricaContatore()
		If Not OpAsincrona.IsRunning Then
			Dim mz As Z203_1 = CType(mModulo.GetNewModulo, Z203_1)
			' The counter value and command are set on a fresh module copy, not on mModulo.
			mz.EnergyAux = Decimal.ToUInt32(txtEnergyAux.Value)
			mz.Registri(Z203_1.NReg.COMMAND).ValoreUnsigned = 47818
			' Writes two registers starting at 30, then register 29 only if no error or cancel is
			' flagged at that point.
			OpAsincrona.BeginScriviRegistri(mz, mModulo, 30, 2, True)
			If Not OpAsincrona.ErrorOrCancel Then
				OpAsincrona.BeginScriviRegistro(mz, mModulo, 29, False)
			End If
		End If
	End Sub

End Class
End Namespace
