' Writes a fixed, model-specific sequence of register indices from one Modulo to another through
' ScriviRegistro, then logs a line ending in the EEPROM-write text. Each write_ routine first sets
' mNumOperazioni to its expected step count and zeroes mNum, and calls updatePercent after most
' writes, so the progress state is shared across all of them and rebuilt on each call. Every
' routine except write_RTU2 passes True as the fourth argument of its first write and False on the
' rest. Some routines also stage values directly in moduloEsterno's registers and write them with
' moduloEsterno as the first argument. Some finish with OnProgress plus Reset on moduloEsterno.
Imports Landador.Testi
Imports ZNET.Moduli
Imports ZNET.TestiNs

Partial Public Class AsyncOp
	Inherits Landador.Background.AsyncOperation

#Region "Fields"

#End Region

	''' <summary>
	''' Sends registers 0 to 9 in the order 0, 1, 2, 3, 1, 4, 5, 6, 7, 8, 9. It forwards the
	''' caller's offset (64 by default) as the fifth argument of every write, where the other
	''' routines pass 0. It is also the only routine whose first write passes False as the fourth
	''' argument. There is no reset step and no status-register staging.
	''' </summary>
	Private Sub write_RTU2(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 10
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 0, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 3, False, offset, True, True)
		updatePercent()

		' Register 1 goes out a second time at this point, between registers 3 and 4, so the
		' sequence is not a plain ascending run.
		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, offset, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, offset, True, True)
		updatePercent()

		' The log line is the module label text, the module's ToString, a colon, and the
		' EEPROM-write text. Every routine below builds the same line.
		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Writes registers 4, 11, 12, 14, 15, 10 and 9 in that order, with register 4 marked True as
	''' the first write. mNumOperazioni = 7 matches the seven updatePercent calls. This is the only
	''' routine that calls attesaInvio between writes.
	''' </summary>
	Private Sub write_Z10DOUT(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 7
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 4, True, 0, True, True)
		updatePercent()
		' attesaInvio follows each write except the last one (register 9), which goes straight to
		' updatePercent and then the log.
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
		updatePercent()
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, 0, True, True)
		updatePercent()
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, 0, True, True)
		updatePercent()
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 15, False, 0, True, True)
		updatePercent()
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 0, True, True)
		updatePercent()
		attesaInvio()

		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Writes fifteen registers: 36 as the first (True) write, then 37 through 48 ascending, then
	''' 34 and 35 last. The fifteen updatePercent calls match mNumOperazioni = 15.
	''' </summary>
	Private Sub write_Z8TC(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 15
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 36, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 44, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 45, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 46, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 47, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 48, False, 0, True, True)
		updatePercent()

		' Registers 34 and 35 are sent after the 36–48 block, not before it, even though their
		' indices are lower.
		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Writes 23 as the first (True) write, then 24 through 31 ascending, then 21 and 22 at the
	''' end. That gives eleven writes, each followed by updatePercent, matching mNumOperazioni = 11.
	''' </summary>
	Private Sub write_Z4RTD2(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 11
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 23, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 26, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 27, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' The shortest sequence here: register 3 as the first (True) write, then 1 and 2, with three
	''' progress steps.
	''' </summary>
	Private Sub write_Z203(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 3
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Twenty progress steps. Register 3 goes first (True), then 5–7, then 32–43 ascending, then 30
	''' and 31. It closes with 1 and 2, the same closing pair used by write_Z203.
	''' </summary>
	Private Sub write_Z203_1(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 20
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 33, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 36, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 1, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Ten progress steps. Register 3 goes first (True), then 4 and 6 through 11 ascending.
	''' Register 5 is held back until after 11, and register 2 closes the sequence.
	''' </summary>
	Private Sub write_Z204(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 10
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 3, True, 0, True, True)	' 0x03
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
		updatePercent()

		' Register 5 is sent out of numeric order, after the 6–11 run and just before register 2.
		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Twenty-nine progress steps, all counted by updatePercent. It is the one routine that mixes
	''' writes sourced from moduloInterno with writes sourced from moduloEsterno after staging fixed
	''' values. Register 27 is the first (True) write.
	''' </summary>
	Private Sub write_Z4DI2AI2DO(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 29
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 27, True, 0, True, True)
		updatePercent()

		' From 28 on, writes alternate between the 28–33 run and the 34–39 run (28, 34, 29, 35, …
		' 33, 39). Then 44 is slipped in ahead of 40–43.
		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 36, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 33, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 44, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 40, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, 0, True, True)
		updatePercent()

		' Registers 45 to 48 follow in plain ascending order, ending the run that began at 27.
		ScriviRegistro(moduloInterno, moduloEsterno, 45, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 46, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 47, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 48, False, 0, True, True)
		updatePercent()

		' The fixed value of 100 must be set before 51 and 54 are written below, so these two
		' lines have to stay ahead of those writes, which take moduloEsterno as their source.
		moduloEsterno.Registri(51).Valore = 100
		moduloEsterno.Registri(54).Valore = 100

		ScriviRegistro(moduloEsterno, moduloEsterno, 51, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloEsterno, moduloEsterno, 54, False, 0, True, True)
		updatePercent()

		' After the two staged writes, the remaining registers 52, 53, 49, 50 and 55 go out in
		' this order with moduloInterno as the first argument again.
		ScriviRegistro(moduloInterno, moduloEsterno, 52, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 53, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 49, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 50, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 55, False, 0, True, True)
		updatePercent()


		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Stages a constant into register 29 of moduloInterno and writes it first (True). It then
	''' writes 5 through 22 ascending, then 3 and 4, and ends with a reset of moduloEsterno. Here
	''' the progress count of 21 includes the reset step.
	''' </summary>
	Private Sub write_ZSG(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 21
		mNum = 0

		' CType on a reference type throws InvalidCastException when moduloInterno is not a ZSG.
		' The constant is stored in the caller's moduloInterno object, so it is still there after
		' this routine returns.
		CType(moduloInterno, ZSG).Registri(29).ValoreUnsigned = 64203
		' No updatePercent follows this write. The 21 counted steps are the twenty writes below
		' plus the reset step.
		ScriviRegistro(moduloInterno, moduloEsterno, 29, True, 0, True, True)

		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 13, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 15, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 16, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 17, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 18, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 19, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 20, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, 0, True, True)
		updatePercent()

		' Registers 3 and 4 are sent only after the whole 5–22 run.
		ScriviRegistro(moduloInterno, moduloEsterno, 3, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, 0, True, True)
		updatePercent()

		' The reset-module text is reported through OnProgress before Reset runs. The
		' updatePercent that follows counts the reset as a step of its own.
		OnProgress(TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, True)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Fifty-one progress steps: fifty writes plus one for the reset. Registers 11 and 12 go first,
	''' with 11 marked True. After that the writes follow a regular block pattern with gaps.
	''' </summary>
	Private Sub write_Z8AI(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 51
		mNum = 0


		ScriviRegistro(moduloInterno, moduloEsterno, 11, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 12, False, 0, True, True)
		updatePercent()

		' From 13 on, registers are written in eight runs of six: 13–18, 20–25, 27–32, 34–39,
		' 41–46, 48–53, 55–60 and 62–67. The index right after each run (19, 26, 33, 40, 47, 54,
		' 61) is never sent.
		ScriviRegistro(moduloInterno, moduloEsterno, 13, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 14, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 15, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 16, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 17, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 18, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 20, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 21, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 23, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 25, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 27, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 28, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 29, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 32, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 34, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 35, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 36, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 37, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 38, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 39, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 43, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 44, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 45, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 46, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 48, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 49, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 50, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 51, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 52, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 53, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 55, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 56, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 57, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 58, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 59, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 60, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 62, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 63, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 64, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 65, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 66, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 67, False, 0, True, True)
		updatePercent()


		' As in write_ZSG, the reset is announced through OnProgress and counted as its own
		' progress step.
		OnProgress(TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, True)
		updatePercent()

		' Here the log is written after the reset, whereas write_Z8AI_1, write_Z4TC_1 and
		' write_ZC24DI log first and reset last.
		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
	End Sub

	''' <summary>
	''' Writes 10 (True) and 11, then five registers for each of eight six-register blocks in a
	''' loop. It then stages a status value in moduloEsterno, writes index 1 from it, logs, and
	''' resets. The reset step here carries no updatePercent.
	''' </summary>
	Private Sub write_Z8AI_1(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 43
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 10, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
		updatePercent()

		' ch is a Byte, but 6 * ch is computed as Integer, so indices reach 59 without Byte
		' arithmetic. Each pass writes offsets 0, 1, 2, 3 and 5 of the block starting at 12 + 6 *
		' ch and skips offset 4. For example, ch = 2 writes 24, 25, 26, 27 and 29 and skips 28,
		' and ch = 7 writes 54, 55, 56, 57 and 59.
		For ch As Byte = 0 To 7
			ScriviRegistro(moduloInterno, moduloEsterno, 12 + 6 * ch, False, 0, True, True)
			updatePercent()

			ScriviRegistro(moduloInterno, moduloEsterno, 13 + 6 * ch, False, 0, True, True)
			updatePercent()

			ScriviRegistro(moduloInterno, moduloEsterno, 14 + 6 * ch, False, 0, True, True)
			updatePercent()

			ScriviRegistro(moduloInterno, moduloEsterno, 15 + 6 * ch, False, 0, True, True)
			updatePercent()

			ScriviRegistro(moduloInterno, moduloEsterno, 17 + 6 * ch, False, 0, True, True)
			updatePercent()
		Next

		' Clearing the whole value first leaves bit 12 as the only set bit, whatever the register
		' held before.
		moduloEsterno.Registri(moduloEsterno.StatusRegister).Valore = 0
		moduloEsterno.Registri(moduloEsterno.StatusRegister)(12) = True ' Imposto il bit RST nello status register

		' Both module arguments are moduloEsterno here, as in the staged writes of
		' write_Z4DI2AI2DO. No updatePercent follows this write.
		ScriviRegistro(moduloEsterno, moduloEsterno, 1, False, 0, True, True)

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)

		' The reset runs after the log line, and Reset is called with True as its second argument.
		OnProgress(TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, True)
	End Sub

	''' <summary>
	''' Writes registers 1 (True) through 10 in ascending order, each with a progress step. It then
	''' stages a status value with only bit 7 set in moduloEsterno, writes index 11 from
	''' moduloEsterno, logs, and resets.
	''' </summary>
	Private Sub write_Z4TC_1(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 11
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 1, True, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 3, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 4, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 6, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 9, False, 0, True, True)
		updatePercent()

		ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 0, True, True)
		updatePercent()

		' As in write_Z8AI_1, the value is cleared before the single bit is set. Here it is bit 7
		' rather than bit 12, so only bit 7 ends up set.
		moduloEsterno.Registri(moduloEsterno.StatusRegister).Valore = 0
		moduloEsterno.Registri(moduloEsterno.StatusRegister)(7) = True	' Imposto il bit RST nello status register

		' This write is sourced from moduloEsterno and is not followed by updatePercent.
		ScriviRegistro(moduloEsterno, moduloEsterno, 11, False, 0, True, True)

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)

		OnProgress(TestiLoc.frmModuli.ResetModulo)
		Reset(moduloEsterno, True)
	End Sub

	''' <summary>
	''' Twenty-three progress steps, matching the twenty-three updatePercent calls. Registers 21
	''' (True) to 24 go first, then 25–40 in pairs from a loop, then 41 and 42. A staged status
	''' value is then written as index 43 from moduloEsterno.
	''' </summary>
	Private Sub write_ZC24DI(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, Optional ByVal offset As Integer = 64, Optional ByVal resetta As Boolean = True)
		mNumOperazioni = 23
		mNum = 0

		ScriviRegistro(moduloInterno, moduloEsterno, 21, True, 0, True, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 22, False, 0, True, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 23, False, 0, True, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 24, False, 0, True, True)
		updatePercent()
		' Each pass sends one adjacent pair, 25 + 2 * ch and 26 + 2 * ch. For example, ch = 3
		' gives 31 and 32, and ch = 7 gives 39 and 40, so the loop covers 25 through 40 without
		' gaps.
		For ch As Byte = 0 To 7
			ScriviRegistro(moduloInterno, moduloEsterno, 25 + ch * 2, False, 0, True, True)
			updatePercent()

			ScriviRegistro(moduloInterno, moduloEsterno, 26 + ch * 2, False, 0, True, True)
			updatePercent()
		Next

		ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
		updatePercent()
		ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
		updatePercent()

		' The whole status register is replaced with a fixed unsigned value, not built up bit by
		' bit as in write_Z8AI_1 and write_Z4TC_1.
		moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = 47792	' Imposto il bit RST nello status register
		' This is the only write in the file whose last argument is False. Unlike the staged
		' writes in write_Z8AI_1 and write_Z4TC_1, it is counted with updatePercent.
		ScriviRegistro(moduloEsterno, moduloEsterno, 43, False, 0, True, False)
		updatePercent()

		OnLog(TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)

		OnProgress(TestiLoc.frmModuli.ResetModulo)
		' Reset is called with False here, where write_ZSG, write_Z8AI, write_Z8AI_1 and
		' write_Z4TC_1 pass True.
		Reset(moduloEsterno, False)
	End Sub

End Class
