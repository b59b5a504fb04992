' Writes a module configuration from an in-memory copy (moduloInterno) to the physical module
' described by moduloEsterno. WriteConfigModulo picks a writer from the key Versione * 255 + Tipo.
' Known models get a hand-ordered sequence of single-register or block writes. Any other model has
' all its EEPROM registers sent, in one HTTP call on an Ethernet link or one register at a time on
' the serial link. Each model writer sets mNumOperazioni to the number of updatePercent calls it
' makes and zeroes mNum first, so progress is measured against that sequence alone; most sequences
' end with a log line and a module Reset.
Imports System.Threading
Imports Renci.SshNet.Common
Imports C1.C1Zip
Imports Landador
Imports Landador.Extensions

Partial Public Class AsyncOp
	Inherits Landador.Background.AsyncOperation

#Region "Campi"
#End Region

#Region "Metodi di scrittura configurazione modulo"

	''' <summary>
	''' Entry point for writing a configuration. moduloEsterno supplies the module address, type and
	''' register addresses. moduloInterno supplies the values to store, except where a writer
	''' overrides them. Exceptions from the model writers are not caught here and reach the caller.
	''' </summary>
	Public Sub WriteConfigModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)

		' Only the generic Case Else branch uses ofs; it is added to each register's address to
		' reach the EEPROM copy of that register.
		Dim ofs = Moduli.Modulo.EEPROM_OFFSET

		' The HTTP client is initialised for every module type and link, before the dispatch,
		' including the serial branch that never uses it.
		initHTTP()

		' The case key combines version and type. For example, Versione 1 and Tipo 10 give 1 * 255
		' + 10 = 265, while Versione 0 leaves Tipo alone as the key, so a model's enum value must
		' be built the same way to be matched.
		Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo
			Case Moduli.MTipo.Z4TC1
				write_Z4TC_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z4AI1
				write_Z4AI_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z10DOUT
				write_Z10DOUT(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z10AI
				' Z10AI and Z10AI1 are handled by the Z8AI writers; the routing depends only on
				' the case value, not on the method name.
				write_Z8AI(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z10AI1
				write_Z8AI_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z3AO_1
				write_Z3AO_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZDio
				write_ZDIO(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z203
				write_Z203(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z4RTD2
				write_Z4RTD2(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z4RTD2SI
				write_Z4RTD2SI(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZSG
				write_ZSG(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z8TC
				write_Z8TC(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.S401s
				write_S401s(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZC24DI
				write_ZC24DI(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZC24DO
				write_ZC24DO(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z16DI8DO
				write_ZC16DI8DO(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZDAQPID
				write_ZDAQPID(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z203_1
				write_Z203_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z204
				write_Z204(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.S203TAD
				write_S203TAD(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z4DI2AI2DO
				write_Z4DI2AI2DO(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z4DI2AI2DO_1
				write_Z4DI2AI2DO_1(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z5DI2DO
				write_Z5DI2DO(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.ZSG2
				write_ZSG2(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.T201DCHxxxM
				write_T201DCHxxxM(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.T201DCHxxxMU
				write_T201DCHxxxMU(moduloEsterno, moduloInterno)
			Case Moduli.MTipo.Z8NTC
				write_Z8NTC(moduloEsterno, moduloInterno)
			Case Else
				' Both branches below rely on firstReg: the Ethernet path reads NumRegEEPROM
				' consecutive entries of Registri starting at this index in both modules, so both
				' register lists must be at least firstReg + NumRegEEPROM long.
				Dim firstReg = moduloEsterno.FirstRegEEPROM

				' The Ethernet path sends every EEPROM register in a single WriteVariable call and
				' resets only if no variable failed; the serial path writes register by register
				' and always disconnects afterwards.
				If mTWS.Opzioni.ZprogIsEthernet Then
					'-------------------------------------------------
					' Scrittura Macro Modulo dell'intera eeprom
					'-------------------------------------------------

					checkModulo(moduloEsterno, False)

					' Two parallel arrays of NumRegEEPROM entries: index j in nomiCoppie names the
					' variable whose text value sits at index j in valoriCoppie.
					Dim nomiCoppie(moduloEsterno.NumRegEEPROM - 1) As String
					Dim valoriCoppie(moduloEsterno.NumRegEEPROM - 1) As String

					For j = 0 To nomiCoppie.Length - 1
						If mTWS.IsTWS4_Family Then
							' TWS4-family naming: "Z" followed by the module address and the
							' register's PLC INI address text, which is computed with the EEPROM
							' offset.
							nomiCoppie(j) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(firstReg + j).TipoIndirizzoToPLCINI(ofs)
						Else
							' Other controllers use a "z:address?register?unsignedShort" form, so
							' each value is declared as an unsigned 16-bit quantity.
							nomiCoppie(j) = "z:" & moduloEsterno.Indirizzo & "?" & moduloEsterno.Registri(firstReg + j).TipoIndirizzoTws5(ofs) & "?unsignedShort"
						End If
					Next
					For j = 0 To valoriCoppie.Length - 1
						' Because the target is unsignedShort, a negative signed value is mapped
						' to its 16-bit two's-complement equivalent: -1 becomes 65535 and -32768
						' becomes 32768, while non-negative values are sent unchanged.
						If moduloInterno.Registri(firstReg + j).Valore < 0 Then
							valoriCoppie(j) = (65536 + moduloInterno.Registri(firstReg + j).Valore).ToString()
						Else
							valoriCoppie(j) = moduloInterno.Registri(firstReg + j).Valore.ToString()
						End If
					Next

					Dim errati = False
					' errori is read by index alongside nomiCoppie: an empty string at j means
					' variable j was written, and any text is the error reported for that
					' variable.
					Dim errori = mHttp.WriteVariable(nomiCoppie, valoriCoppie)
					' Every failed entry is reported, not just the first one, and a single failure
					' is enough to skip the reset below.
					For j = 0 To errori.Length - 1
						If errori(j).Length > 0 Then
							errati = True
							OnError(TestiNs.TestiLoc.frmWizardModuli.ErrScritturaVar.FormatWith(errori(j), nomiCoppie(j)))
						End If
					Next

					'-------------------------------------------------
					' Scrittura standard Reset Modulo seriale
					'-------------------------------------------------
					If Not errati Then
						'Scrivo tutti i registri, incluso il reset reg anche se settato a 0, perchè fa implicitamente resetModulo
						OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
						OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
						' The True argument marks this reset as going over the Ethernet path; the
						' serial branch passes False for the same step.
						resetModulo(moduloEsterno, True)
						OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ResetEseguito)
					End If

				Else  'seriale
					'-------------------------------------------------
					' Scrittura Macro Modulo dell'intera eeprom
					'-------------------------------------------------
					Try
						checkModulo(moduloEsterno, False)
						' Unlike the Ethernet path, this loop walks every register of
						' moduloInterno and filters on the EEprom flag, so it does not depend on
						' firstReg or NumRegEEPROM.
						For j = 0 To moduloInterno.NumeroRegistri - 1
							If moduloInterno.Registri(j).EEprom Then
								' The value is written to the register's address plus ofs.
								' Convert.ToInt16 throws OverflowException for values outside
								' -32768 to 32767, for example 40000, and that exception ends the
								' loop with later registers unwritten.
								mSeriale.ScriviRegistro(moduloEsterno.Indirizzo, moduloInterno.Registri(j).Indirizzo + ofs, Convert.ToInt16(moduloInterno.Registri(j).Valore))
								' attesaInvio is called after every register write, so each write
								' waits on it before the next one is sent.
								attesaInvio()
							End If
						Next

						'-------------------------------------------------
						' Scrittura standard Reset Modulo seriale
						'-------------------------------------------------
						'Scrivo tutti i registri, incluso il reset reg anche se settato a 0, perchè fa implicitamente resetModulo
						OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
						OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
						resetModulo(moduloEsterno, False)
						OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ResetEseguito)

					Catch ex As Exception
						' The exception is passed on to the caller; the Finally block still runs
						' first, so the serial port is released on both success and failure.
						Throw ex
					Finally
						' Disconnects after the reset or after any failure, so the serial link is
						' never left open by this branch.
						mSeriale.Disconnetti()
					End Try
				End If

		End Select
	End Sub

	''' <summary>
	''' S401s writes register 5 alone, waits, then writes a block starting at register 1. It logs
	''' the EEPROM write but never calls Reset or resetModulo, and mNumOperazioni is 2 to match its
	''' two progress steps.
	''' </summary>
	Private Sub write_S401s(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 2
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, False)
		' Fixed 200 ms pause after register 5 is written and before the configuration block that
		' follows.
		Thread.Sleep(200)
		'------------------------------------------------------
		' Nuovi parametri di configurazione
		'------------------------------------------------------
		updatePercent()

		' Block write through ScriviRegistri with start 1 and 2 as its range arguments; it is the
		' only block write here, and its last two flags are both True.
		ScriviRegistri(moduloInterno, moduloEsterno, 1, 2, False, 0, True, True)
		updatePercent()
		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)

	End Sub

	''' <summary>
	''' Z3AO_1 writes 18 configuration registers in a fixed order and then a save command to
	''' register 8, 19 writes in all, matching mNumOperazioni. Register 2 goes first with the True
	''' flag, and registers 3 and 1 go just before the command.
	''' </summary>
	Private Sub write_Z3AO_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 19
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 2, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 13, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 15, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 16, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 17, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 18, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 19, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 20, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 23, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 3, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, False)
		updatePercent()
		' This overwrites moduloInterno's register 8 with the save command, so after the call the
		' caller's copy holds CMD_SAVE_EEPROM instead of whatever value it had before.
		moduloInterno.Registri(8).ValoreUnsigned = Moduli.Z3AO_1.CMD_SAVE_EEPROM
		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		' The module is reset only after the save command has been written, so the reset comes
		' after the EEPROM save request.
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z4AI_1 uses the seven-argument ScriviRegistro overload, passing EEPROM_OFFSET explicitly and
	''' True as the last flag on every call. It writes registers 3 to 14 and 24 to 32, then 2 and 1,
	''' which makes 23 writes, equal to mNumOperazioni.
	''' </summary>
	Private Sub write_Z4AI_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 23
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 13, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 26, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 27, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, Moduli.Modulo.EEPROM_OFFSET, False, True)
		updatePercent()
		' Register 1 is written last and is the only call with True as the sixth argument.
		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, Moduli.Modulo.EEPROM_OFFSET, True, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' S203TAD mixes block writes through ScriviRegistri with single writes, for 10 progress steps.
	''' The first two blocks pass True as their fifth argument, and the other blocks pass False.
	''' </summary>
	Private Sub write_S203TAD(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 10
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistri(moduloInterno, moduloEsterno, 1, 9, True, 0, False, True)
		updatePercent()
		ScriviRegistri(moduloInterno, moduloEsterno, 12, 4, True, 0, False, True)
		updatePercent()
		ScriviRegistri(moduloInterno, moduloEsterno, 16, 14, False, 0, False, True)
		updatePercent()
		ScriviRegistri(moduloInterno, moduloEsterno, 30, 6, False, 0, False, True)
		updatePercent()
		ScriviRegistri(moduloInterno, moduloEsterno, 88, 3, False, 0, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 107, False, False)
		updatePercent()
		ScriviRegistri(moduloInterno, moduloEsterno, 108, 12, False, 0, False, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 121, False, False)
		updatePercent()
		' Registers 10 and 11 close the sequence, and 11 is the one written with True as the last
		' argument, before the log and Reset.
		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, True)
		updatePercent()


		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' ZDIO writes registers 3 to 7 in order, 5 writes for 5 progress steps, with the first write
	''' flagged True, then logs and resets the module.
	''' </summary>
	Private Sub write_ZDIO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 5
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, False)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z10DOUT writes 7 registers in the order 4, 11, 12, 14, 15, 10, 9 and calls attesaInvio
	''' between consecutive writes. Register 9 is last, with True as its final argument, and is
	''' followed by the log and Reset.
	''' </summary>
	Private Sub write_Z10DOUT(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 7
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 4, True, False)
		updatePercent()
		' Each attesaInvio here sits between two writes, so every register except the last waits
		' on it before the next one is sent.
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, False)
		updatePercent()
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, False)
		updatePercent()
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, False)
		updatePercent()
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 15, False, False)
		updatePercent()
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, False)
		updatePercent()
		attesaInvio()
		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z8TC writes registers 36 to 48 first, then 34 and 35, 15 writes for mNumOperazioni = 15,
	''' before logging and resetting.
	''' </summary>
	Private Sub write_Z8TC(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 15
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 36, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 44, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 45, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 46, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 47, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 48, False, False)
		updatePercent()
		' Registers 34 and 35 are left until after the 36 to 48 block; 35 is last and is the only
		' one passing True as the final argument.
		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z4RTD2 writes registers 23 to 31 and then 21 and 22, 11 writes for 11 progress steps. No
	''' call passes True as the last argument, unlike most other writers, and the module is then
	''' reset.
	''' </summary>
	Private Sub write_Z4RTD2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 11
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 23, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 26, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 27, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, False)
		updatePercent()
		' Registers 21 and 22 come after the 23 to 31 block.
		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z4RTD2SI writes registers 18 to 26 and then 16 and 17. Instead of calling Reset it writes a
	''' save-and-reboot command to register 27, giving 12 writes for mNumOperazioni = 12.
	''' </summary>
	Private Sub write_Z4RTD2SI(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 12
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 18, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 19, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 20, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 23, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 26, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 16, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 17, False, False)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		' Like the Z3AO_1 save command, this replaces moduloInterno's register 27 value with
		' CMD_SAVE_REBOOT before it is sent, and the caller's copy keeps the command value
		' afterwards.
		moduloInterno.Registri(27).ValoreUnsigned = Moduli.Z4RTD2SI.CMD_SAVE_REBOOT
		ScriviRegistro(moduloInterno, moduloEsterno, 27, False, True)
		updatePercent()
		' The reset progress text is shown after the reboot command, but no Reset call follows for
		' this model.
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
	End Sub

	''' <summary>
	''' Z203 writes register 3 first, with the True flag, then 1 and 2, 3 writes for 3 progress
	''' steps, then logs and resets.
	''' </summary>
	Private Sub write_Z203(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 3
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, False)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z203_1 writes 3, 5, 6, 7, then 32 to 43, and finally 1 and 2, 18 writes for mNumOperazioni =
	''' 18. Register 2 is last, with True as the final argument, before the log and Reset.
	''' </summary>
	Private Sub write_Z203_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 18
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 33, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 36, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z204 writes 3, 4 and 6 to 11, then 5 and finally 2 with True as the last argument, 10 writes
	''' for 10 progress steps, before the log and Reset.
	''' </summary>
	Private Sub write_Z204(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 10
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, False)
		updatePercent()
		' Register 5 is held back until after registers 6 to 11 rather than written in numeric
		' order.
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub

	''' <summary>
	''' Z4DI2AI2DO writes 29 registers in a fixed order, matching mNumOperazioni = 29. It ends with
	''' register 55, which is written with True as the last argument, and then resets.
	''' </summary>
	Private Sub write_Z4DI2AI2DO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
		mNumOperazioni = 29
		mNum = 0

		' Scrivo i registri nella sequenza corretta
		ScriviRegistro(moduloInterno, moduloEsterno, 27, True, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, False)
		updatePercent()
		' From here the order alternates between the two runs, 27 to 33 and 34 to 39 (27, 28, 34,
		' 29, 35 and so on), instead of running through the numbers in order.
		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 36, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 33, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, False)
		updatePercent()
		' Register 44 is written before 40 to 43, and 45 to 48 follow after them.
		ScriviRegistro(moduloInterno, moduloEsterno, 44, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 45, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 46, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 47, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 48, False, False)
		updatePercent()
		' These lines change moduloEsterno, not moduloInterno, and set registers 51 and 54 to 100
		' just before those two are written, with moduloEsterno as their source so that 100 is sent.
		moduloEsterno.Registri(51).Valore = 100
		moduloEsterno.Registri(54).Valore = 100
		ScriviRegistro(moduloEsterno, moduloEsterno, 51, False, False)
		updatePercent()
		ScriviRegistro(moduloEsterno, moduloEsterno, 54, False, False)
		updatePercent()
		' After the two forced registers, 52 and 53 are again taken from moduloInterno, followed
		' by 49 and 50.
		ScriviRegistro(moduloInterno, moduloEsterno, 52, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 53, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 49, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 50, False, False)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 55, False, True)
		updatePercent()

		OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
		OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, False)
	End Sub
#End Region

End Class
