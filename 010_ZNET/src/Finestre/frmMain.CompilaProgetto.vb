' Handles the compile-project menu command for the main form. It saves the project first, then
' branches on the PLC family. The Straton path closes any Straton editor window that shows the
' current project, then runs a fixed sequence of steps on the Straton parameters object. The other
' path closes Codesys for the project file, regenerates the project, and may restart Codesys. Two
' enums give fixed integer values to controls and tree-view icons.
#Region " Imports "

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

Imports Landador.Utility.UT
Imports ZNET.WorkerManager
Imports ZNET.CustomExtensions
Imports ZNET.Windows.Forms
Imports ZNET.TestiNs
Imports Landador.Extensions
Imports Landador.Utility
Imports ObnoRen
Imports Renci.SshNet

#End Region

Namespace Finestre

	Partial Public Class frmMain
		Inherits System.Windows.Forms.Form
		Implements IAggiornaModuli

#Region " Membri "
#End Region

		''' <summary>
		''' Controllo se Straton è aperto sull'app corrente e, se sì, lo chiudo.
		''' </summary>
		''' <param name="nome">Nome processo STRATON</param>
		''' <returns>True se Straton è chiuso o non aperto sull'app, False altrimenti</returns>
		Private Function terminaStraton(nome As String, arguments As String) As Boolean

			' If the process lookup throws, this stays unassigned, which is why the catch returns
			' False before it is read.
			Dim processes As Process()

			Try
				processes = Process.GetProcessesByName(nome)

			Catch ex As Exception
				MainLog.WriteError(ex.Message)
				Return False

			End Try

			' With no matching processes or an empty project name, there is nothing to close, so
			' execution falls through to Return True.
			If processes.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments) Then
				'Straton ha 1 solo processo
				Dim titoloFinestra As String
				' The project name may arrive quoted, so quotes are removed before it is compared
				' with the window title.
				Dim nomeApp As String = arguments.Replace("""", "")

				For Each proc As Process In processes
					titoloFinestra = proc.MainWindowTitle

					' Splitting with a limit of 2 keeps later hyphens in the name, e.g. "STRATON
					' Automation Tool - PROG-A" yields "PROG-A". A Straton title without a hyphen
					' becomes empty.
					If titoloFinestra.Contains("STRATON") Then
						'Esempio titolo: STRATON Automation Tool - PROGETTO000001
						Dim temp As String() = titoloFinestra.Split(New Char() {"-"c}, 2)
						If temp.Count > 1 Then
							titoloFinestra = temp(1).ToString().Trim()
						Else
							titoloFinestra = ""
						End If

					End If

					' Only the first window showing the project is handled, because both outcomes
					' return from inside the loop.
					If titoloFinestra = nomeApp Then
						Try
							' Errors while activating or closing are only logged; the wait below
							' still decides the result.
							AppActivate(proc.Id)
							proc.CloseMainWindow()

						Catch ex As Exception
							MainLog.WriteError(ex.Message)

						End Try

						'circa 4 secondi
						For i = 0 To 400
							' The loop runs for i from 0 to 400, so it polls 401 times with 10 ms
							' sleeps, about 4 seconds in total.
							If proc.HasExited Then
								Return True
							End If
							Thread.Sleep(10)
						Next

						' A process still running after the wait counts as not closed.
						Return False

					End If
				Next
			End If

			Return True

		End Function

		''' <summary>
		''' Non effettua il controllo del ritorno di salvaProgetto().
		''' </summary>
		Private Sub miOnlineCompilaProgetto_Click(sender As Object, e As EventArgs) Handles miOnlineCompilaProgetto.Click

			salvaProgetto(mFileProgetto)

			If PlcTWS.IsTWS4_Family Then
				' -------------------------------------------------------------------
				' TWS 4
				' -------------------------------------------------------------------
				compilaProgettoStraton()

			Else
				' -------------------------------------------------------------------
				' TWS 5
				' -------------------------------------------------------------------
				compilaProgettoTws5()

			End If

		End Sub

		''' <summary>
		''' Compilazione progetto straton
		''' </summary>
		Private Sub compilaProgettoStraton()

			' -------------------------------------------------------------------
			' Straton
			' -------------------------------------------------------------------
			If terminaStraton("W6Main", PlcTWS.NomeProgetto) Then
				MainLog.WriteInfo(TestiLoc.frmMain.StratonProjectClosed)

			Else
				MainLog.WriteError(TestiLoc.frmMain.StratonProjectNotClosed)
				' On failure the form takes focus back and compilation is abandoned.
				Me.Activate()
				Exit Sub

			End If

			Try

				' Steps run only after the variables check passes; each DoEvents lets the UI
				' process messages between long steps.
				If PlcTWS.IsVariablesOK() Then
					With PlcTWS.ParametriStraton
						.CopyEmptyProject()
						Application.DoEvents()

						.PreCompilationSettings()
						Application.DoEvents()

						.ExportStratonXml()
						Application.DoEvents()

						' A failed conversion stops here, before the backup and delete below.
						If Not .Znet2Xml() Then
							Exit Sub
						End If

						.BackupProject()
						Application.DoEvents()

						.DeleteProject()
						Application.DoEvents()

						'reimposto il progetto
						.CopyEmptyProject()
						' After the backup and delete, the project is rebuilt from the empty
						' template and its settings are reapplied before updating and building.
						Application.DoEvents()

						.PreCompilationSettings()
						Application.DoEvents()

						.UpdateStraton()
						Application.DoEvents()

						.UpdateAddress()
						Application.DoEvents()

						.BuildStraton()
						Application.DoEvents()

						.PostCompilationSettings()
						Application.DoEvents()

					End With
				End If

			Catch ex As Exception
				MainLog.WriteException(ex.ToString)

			End Try

		End Sub

		''' <summary>
		''' Compilazione progetto tws5
		''' </summary>
		Private Sub compilaProgettoTws5()

			' Compilation proceeds only when this call returns False.
			If Not chiudiControlloCorrente() Then
				Try
					Dim nomeFile = Path.GetFileName(PlcTWS.ParametriTws5.FileProgettoCodesys)
					' The result is kept so Codesys is relaunched later only when it is True.
					Dim avviaCodesys = terminaApplicazione("Codesys", nomeFile)
					Me.Show()

					If PlcTWS.IsVariablesOK() Then
						With PlcTWS.ParametriTws5
							.CopyEmptyProject()

							.Znet2JMobile()

							' The asynchronous transfer is started before Codesys is relaunched.
							Config.OperazioniAsincrone.BeginToCodesys()

							If avviaCodesys Then
								avviaApplicazione("Codesys", Config.PathCodesys, nomeFile, PlcTWS.CartellaProgetto)

							End If
						End With
					End If

				Catch ex As Exception
					MainLog.WriteException(ex.ToString)

				End Try
			End If

		End Sub

		Friend Enum ElencoControlli As Integer
			Variables = 0
			TWS = 1
			VariabiliPLC = 2
			Telecontrollo = 3
			LogDati = 4
			ComandiSMS = 5
			StatiSMS = 6
			Allarmi = 7
			VariabiliCalcolate = 8
			VariabiliS7 = 9
		End Enum

		''' <summary>
		''' Values 0 to 26 are image positions. Later members alias them, so FileIniStraton and
		''' FileINI5 both resolve to 0.
		''' </summary>
		Private Enum ListaIconeTV As Integer
			INI = 0
			Cartella = 1
			Hardware = 2
			OPCServer = 3
			AllarmeLogo = 4
			AllarmiEventi = 5
			CPU = 6
			Automazione = 7
			Telecontrollo = 8
			ComandiSMS = 9
			StatiSMS = 10
			IO = 11
			LogDati = 12
			VariabiliIO = 13
			Variabili = 14
			VariabiliPLC = 15
			VariabiliTrend = 16
			VarsINI = 17
			uRTU_DownloadDati = 18
			uRTU_ModemON = 19
			uRTU_ModemOFF = 20
			DR_Canali = 21
			DR_CanaliCalcolati = 22
			DR_RiepilogoAllarmi = 23
			DR_UdM = 24
			DR_Passa = 25
			VariabiliS7 = 26
			' Nodes of the trees built in AggiornaTV, on the images above.
			ConfHW = Hardware
			Moduli = IO
			Serie = Cartella
			FileIniStraton = INI
			FileINI5 = INI
			FileOPC = OPCServer
			Telecontr1 = Telecontrollo
			Telecontr2 = ComandiSMS
			Telecontr3 = StatiSMS
			Telecontr4 = AllarmeLogo
			VarLog = LogDati
		End Enum
	End Class

End Namespace
