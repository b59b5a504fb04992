' Reads a module's configuration registers into the in-memory module and writes configuration
' registers from it back to the device, reporting progress one step at a time.
' BeginReadConfigModulo checks that nothing is running, records the request and both modules,
' starts the operation and opens a progress window; ReadConfigModulo does the reading.
' ReadConfigModulo computes a key from the external module's version and type, then reads a fixed
' layout of register runs for that key. For any other key it reads the whole EEPROM block, over
' HTTP or over the serial line. The write routines copy registers from moduloInterno to
' moduloEsterno in a fixed order, advance the shared mNumOperazioni/mNum progress counters, then
' log and reset the module.
Imports Landador.Background
Imports System.ComponentModel
Imports Landador
Imports Landador.Utility

Partial Public Class AsyncOp
    Inherits AsyncOperation

#Region "Operazioni"

    ''' <summary>
    ''' Writes ten configuration registers from moduloInterno to moduloEsterno, then writes a fixed
    ''' value to the device's status register, logs the EEPROM write and resets the module; progress
    ''' advances once per write.
    ''' </summary>
    Private Sub write_ZC24DO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, _
                             Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        ' 11 is the ten data writes plus the status write, one per updatePercent call; adding or
        ' removing a write means changing this count or the percentage will not end at the total.
        mNumOperazioni = 11
        mNum = 0

        ' Only the first write of each sequence passes True in the fourth argument and every later
        ' one passes False, so a new first step has to take that flag over.
        ScriviRegistro(moduloInterno, moduloEsterno, 7, True, 0, True, True)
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

        ' Registers 15 and 16 go out before 13 and 14, so the order is not numeric; keep it when
        ' editing.
        ScriviRegistro(moduloInterno, moduloEsterno, 15, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 16, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 14, False, 0, True, True)
        updatePercent()

        'invio Status_Register
        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = 47792
        ' The value is set on moduloEsterno's own register, found through its StatusRegister
        ' index, so this call uses moduloEsterno as both source and target and writes register 17;
        ' unlike the data writes, its last argument is False.
        ScriviRegistro(moduloEsterno, moduloEsterno, 17, False, 0, True, False)
        updatePercent()

        ' The log line joins the module label, the module's text form and the EEPROM-write
        ' message; the progress text then announces the reset.
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        ' Reset gets False here and in write_ZC16DI8DO, but True in write_ZDAQPID.
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Same pattern as write_ZC24DO with a longer layout: 27 steps are 2 leading writes, 16 in the
    ''' loop, 8 after it and the status write.
    ''' </summary>
    Private Sub write_ZC16DI8DO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, _
                                Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 27
        mNum = 0

        ScriviRegistro(moduloInterno, moduloEsterno, 38, True, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 39, False, 0, True, True)
        updatePercent()

        ' Each pass writes the pair 22+2i and 23+2i, so the loop covers registers 22 through 37 in
        ' ascending order; for example i = 3 writes 28 then 29. That is 16 writes and 16 progress
        ' steps.
        For i = 0 To 7 Step 1
            ScriviRegistro(moduloInterno, moduloEsterno, _
                           22 + i * 2, _
                           False, 0, True, True)
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, _
                           23 + i * 2, _
                           False, 0, True, True)
            updatePercent()
        Next

        ScriviRegistro(moduloInterno, moduloEsterno, 40, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 41, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 42, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 43, False, 0, True, True)
        updatePercent()

        ' As in write_ZC24DO, the last pair (46, 47) goes before 44 and 45.
        ScriviRegistro(moduloInterno, moduloEsterno, 46, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 47, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 44, False, 0, True, True)
        updatePercent()

        ScriviRegistro(moduloInterno, moduloEsterno, 45, False, 0, True, True)
        updatePercent()

        'invio Status_Register
        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = 47792
        ' Status value set on moduloEsterno and written from itself as register 48, with False as
        ' the last argument.
        ScriviRegistro(moduloEsterno, moduloEsterno, 48, False, 0, True, False)
        updatePercent()

        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Writes registers 1 through 32 in order. Every call passes False in the sixth argument, where
    ''' the other routines pass True. There is no status-register step, and the reset gets True.
    ''' </summary>
    Private Sub write_ZDAQPID(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, _
                              Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 32
        mNum = 0

        ScriviRegistro(moduloInterno, moduloEsterno, 1, True, 0, False, True)
        updatePercent()

        ' 31 loop writes plus the first one make the 32 steps set in mNumOperazioni.
        For i = 2 To 32
            ScriviRegistro(moduloInterno, moduloEsterno, _
                           i, False, 0, False, True)
            updatePercent()
        Next

        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, True)
    End Sub

#End Region

#Region "Conf"

    ''' <summary>
    ''' Starts a configuration read as a background operation; the exception is raised before any
    ''' field changes, so a read already in progress keeps its state.
    ''' </summary>
    Public Sub BeginReadConfigModulo(ByVal moduloEsterno As Moduli.Modulo, _
                                     ByVal moduloInterno As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        ' mModuloResult is cleared so that a result from an earlier operation is not seen as this
        ' one's.
        mOperazione = Operazione.ReadConfigModulo
        mModuloResult = Nothing
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        ' The operation is started first; only then is the percentage reset and the window shown
        ' with a progress bar and the loading text.
        Start()
        mStato.Percent = 0
        mStato.Show(TestiNs.TestiLoc.frmModuli.CaricamentoConf, WindowOptions.ProgressBar)
    End Sub

    ''' <summary>
    ''' Fills moduloInterno with configuration registers of the device that moduloEsterno describes.
    ''' The register runs depend on the module's version and type.
    ''' </summary>
    Public Sub ReadConfigModulo(ByVal moduloEsterno As Moduli.Modulo, _
                                ByVal moduloInterno As Moduli.Modulo)
        ' The HTTP client is set up before dispatch on every path, including the serial one.
        initHTTP()

        ' The key is Versione * 255 + Tipo; for example Versione 1 and Tipo 6 give 255 + 6 = 261 =
        ' &H105, which selects the branch reading registers 1 to 10.
        Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo
            Case &H42 'zc-24do
                ' Each leggiRegistri call reads a run (first register, count). The first call in a
                ' branch passes True in the fifth argument. After each call, cancellation is
                ' polled, and a cancel returns at once without reading the remaining runs.
                leggiRegistri(moduloEsterno, moduloInterno, 1, 16, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 17, 16, False, True)
                If cancellazione() Then Return
            Case &H22 'ZC-16DI/8DO
                ' Five runs cover registers 22 to 47 with no gaps: 22–37, 38–39, 40, 41–43 and
                ' 44–47.
                leggiRegistri(moduloEsterno, moduloInterno, 22, 16, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 38, 2, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 40, 1, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 41, 3, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 44, 4, False, True)
                If cancellazione() Then Return
            Case &H21 'ZC-6AI4AO
                leggiRegistri(moduloEsterno, moduloInterno, 7, 6, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 13, 4, False, True)
                If cancellazione() Then Return
            Case &H20 'ZC-8TC3DI
                leggiRegistri(moduloEsterno, moduloInterno, 21, 1, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 22, 3, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 25, 16, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 41, 2, False, True)
                If cancellazione() Then Return
            Case &H105
                leggiRegistri(moduloEsterno, moduloInterno, 1, 2, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 3, 8, False, True)
                If cancellazione() Then Return
            Case &HE
                ' Reads 11–12, then six-register runs starting every 7 registers (13, 20, ... 62),
                ' so registers 19, 26, 33, 40, 47, 54 and 61 are not read.
                leggiRegistri(moduloEsterno, moduloInterno, 11, 2, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 13, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 20, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 27, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 34, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 41, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 48, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 55, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 62, 6, False, True)
            Case &H10D
                ' Reads registers 10 to 59 contiguously: one run of 2, then eight runs of 6.
                leggiRegistri(moduloEsterno, moduloInterno, 10, 2, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 12, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 18, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 24, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 30, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 36, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 42, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 48, 6, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 54, 6, False, True)
                If cancellazione() Then Return
            Case &H106
                leggiRegistri(moduloEsterno, moduloInterno, 1, 6, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 7, 8, False, True)
                If cancellazione() Then Return
                ' Resumes at 24 after the run 7–14, so registers 15 to 23 are skipped.
                leggiRegistri(moduloEsterno, moduloInterno, 24, 9, False, True)
                If cancellazione() Then Return
            Case &H25
                ' Only this branch resets the progress counters itself, to a single step. Its read
                ' starts at register 0 and passes False as the last argument, where the other
                ' branches pass True.
                mNumOperazioni = 1
                mNum = 0
                leggiRegistri(moduloEsterno, moduloInterno, 0, 6, True, False)
            Case &H1A
                ' Reads registers 1 to 11 one at a time with 0 in the fourth argument, polling
                ' cancellation after each; the &H29 branch below is identical.
                leggiRegistro(moduloEsterno, moduloInterno, 1, 0, True, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 2, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 3, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 4, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 5, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 6, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 7, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 8, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 9, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 10, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 11, 0, False, True)
                If cancellazione() Then Return
            Case &H29
                leggiRegistro(moduloEsterno, moduloInterno, 1, 0, True, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 2, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 3, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 4, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 5, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 6, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 7, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 8, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 9, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 10, 0, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 11, 0, False, True)
                If cancellazione() Then Return
            Case &H4F
                ' Mixes runs and single reads: 1–29, 30, 83–84, 101, 102–113 and 114; registers
                ' 31–82 and 85–100 are skipped.
                leggiRegistri(moduloEsterno, moduloInterno, 1, 15, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 16, 14, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 30, 0, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 83, 2, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 101, 0, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 102, 12, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 114, 0, False, True)
                If cancellazione() Then Return
            Case &H3E9
                ' &H3E9 and &H3EA read the same ten registers, 0 to 9. Neither passes True in the
                ' fifth argument, unlike the other branches.
                leggiRegistri(moduloEsterno, moduloInterno, 0, 10, False, True)
            Case &H3EA
                leggiRegistri(moduloEsterno, moduloInterno, 0, 10, False, True)
            Case &H19
                leggiRegistri(moduloEsterno, moduloInterno, 2, 12, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 14, 5, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 19, 12, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 31, 1, False, True)
            Case &H26
                leggiRegistri(moduloEsterno, moduloInterno, 2, 12, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 14, 11, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 25, 5, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 30, 1, False, True)
            Case &HD
                leggiRegistro(moduloEsterno, moduloInterno, 4, 0, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 9, 4, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 14, 2, False, True)
            Case &H10
                leggiRegistri(moduloEsterno, moduloInterno, 1, 7, True, True)
            Case &HF
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)
                If cancellazione() Then Return
                ' Registers 4 to 6 are read singly with 64 in the fourth argument, where other
                ' single reads pass 0.
                leggiRegistro(moduloEsterno, moduloInterno, 4, 64, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 5, 64, False, True)
                If cancellazione() Then Return
                leggiRegistro(moduloEsterno, moduloInterno, 6, 64, False, True)
            Case &H10E
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 10, 13, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 23, 3, False, True)
                If cancellazione() Then Return
                ' After the three runs, a fixed value is stored in the internal register 8 and
                ' pushed to the device. Register 9 is read only after that write has been sent.
                moduloInterno.Registri(8).ValoreUnsigned = 51904
                ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 0, True, True)
                If cancellazione() Then Return

                leggiRegistro(moduloEsterno, moduloInterno, 9, 0, False, True)
                ' CType throws InvalidCastException if moduloInterno is not a Z3AO_1, so this key
                ' needs that subtype as the internal module.
                Dim z3ao_1 As Moduli.Z3AO_1 = CType(moduloInterno, Moduli.Z3AO_1)
                ' The three IsVoltage flags come from positions 8, 9 and 10 of register 9 as just
                ' read.
                z3ao_1.IsVoltage1 = z3ao_1.Registri(9)(8)
                z3ao_1.IsVoltage2 = z3ao_1.Registri(9)(9)
                z3ao_1.IsVoltage3 = z3ao_1.Registri(9)(10)
                If cancellazione() Then Return
            Case &H16 'zdaq2ai2di
                leggiRegistri(moduloEsterno, moduloInterno, 21, 11, True, True)
            Case &H18
                leggiRegistri(moduloEsterno, moduloInterno, 34, 15, True, True)
            Case &H13
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)
            Case &H49
                ' The &H49 and &H50 branches have no cancellation check between their runs, so a
                ' cancel is not acted on until all three reads are done.
                leggiRegistri(moduloEsterno, moduloInterno, 2, 4, True, True)
                leggiRegistri(moduloEsterno, moduloInterno, 6, 4, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 10, 2, False, True)
            Case &H50
                leggiRegistri(moduloEsterno, moduloInterno, 27, 13, True, True)
                leggiRegistri(moduloEsterno, moduloInterno, 40, 9, False, True)
                leggiRegistri(moduloEsterno, moduloInterno, 49, 7, False, True)
            Case &H47
                leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 5, 3, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 32, 12, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 30, 2, False, True)
            Case &H17
                ' Four of these five reads pass True in the fifth argument; registers 2 and 23 to
                ' 27 are skipped.
                leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 3, 2, False, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 5, 10, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 15, 8, True, True)
                If cancellazione() Then Return
                leggiRegistri(moduloEsterno, moduloInterno, 28, 1, True, True)
            Case Else
                ' Fallback for unlisted keys: reads NumRegEEPROM registers starting at the local
                ' index FirstRegEEPROM.
                Dim primoReg As Integer = moduloEsterno.FirstRegEEPROM
                ' The ZprogIsEthernet option chooses between a single HTTP variable read and a
                ' serial register read.
                If mTWS.Opzioni.ZprogIsEthernet Then
                    checkModulo(moduloEsterno)
                    ' One variable name per EEPROM register; when NumRegEEPROM is zero the array
                    ' is empty.
                    Dim variabili(moduloEsterno.NumRegEEPROM - 1) As String
                    For i As Integer = 0 To variabili.Length - 1
                        ' The name is "Z", then the module address, then the register's
                        ' TipoIndirizzoToPLCINI(0) text; for address 5 it starts "Z5".
                        variabili(i) = "Z" & CStr(moduloEsterno.Indirizzo) & moduloEsterno.Registri(primoReg + i).TipoIndirizzoToPLCINI(0)
                    Next
                    ' All names are requested in one call, and the answers are matched back to
                    ' registers by position.
                    Dim lette As Http.VariabileLetta() = mHttp.ReadVariable(variabili)
                    For i As Integer = 0 To lette.Length - 1
                        ' Codice 0 means the value was read.
                        If lette(i).Codice = 0 Then
                            ' The text is parsed as an Integer; values above 32767 are shifted
                            ' into the signed 16-bit range, so "40000" becomes 40000 − 65536 =
                            ' −25536, while "32767" stays as it is. Text that is not a number
                            ' makes Integer.Parse throw, and nothing here catches it.
                            If Integer.Parse(lette(i).Valore) > 32767 Then
                                moduloInterno.Registri(primoReg + i).Valore = CShort(Integer.Parse(lette(i).Valore) - 65536)
                            Else
                                moduloInterno.Registri(primoReg + i).Valore = CShort(Integer.Parse(lette(i).Valore))
                            End If
                        Else
                            ' On a failed read, the register keeps the external module's value. An
                            ' error naming the variable is reported, and the loop goes on with the
                            ' next one.
                            moduloInterno.Registri(primoReg + i).Valore = moduloEsterno.Registri(primoReg + i).Valore
                            OnError(TestiNs.TestiLoc.frmModuli.ErrLetturaDiFormat(lette(i).Info, variabili(i)))
                        End If
                    Next
                Else
                    ' Serial path: a single block read, or two when the register count exceeds the
                    ' module's BloccoMax.
                    Try
                        checkModulo(moduloEsterno)
                        Dim valori As Short()
                        ' With, for example, NumRegEEPROM 20 and BloccoMax 16, the first read
                        ' fetches 16 registers and the second fetches the other 4.
                        If moduloEsterno.NumRegEEPROM > moduloEsterno.BloccoMax Then
                            ' Device register primoReg + 1 + i lands in local register primoReg +
                            ' i, so the device numbering is one higher. Every read takes its
                            ' register type from the internal register primoReg + 1.
                            valori = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(primoReg + 1).Tipo, primoReg + 1, moduloEsterno.BloccoMax)
                            For i As Integer = 0 To valori.Length - 1
                                moduloInterno.Registri(primoReg + i).Valore = valori(i)
                            Next
                            ' attesaInvio runs between the two serial requests.
                            attesaInvio()
                            ' The second block starts BloccoMax registers later on the device, at
                            ' primoReg + 17 in the example, and fills local registers primoReg +
                            ' 16 to primoReg + 19.
                            valori = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(primoReg + 1).Tipo, primoReg + 1 + moduloEsterno.BloccoMax, moduloEsterno.NumRegEEPROM - moduloEsterno.BloccoMax)
                            For i As Integer = 0 To valori.Length - 1
                                moduloInterno.Registri(primoReg + i + moduloEsterno.BloccoMax).Valore = valori(i)
                            Next
                        Else
                            valori = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(primoReg + 1).Tipo, primoReg + 1, moduloEsterno.NumRegEEPROM)
                            For i As Integer = 0 To valori.Length - 1
                                moduloInterno.Registri(primoReg + i).Valore = valori(i)
                            Next
                        End If
                    Catch ex As Exception
                        ' Errors are passed to the caller; the Finally block still runs first.
                        Throw ex
                    Finally
                        ' The serial connection is closed whether the read succeeds or fails; the
                        ' Ethernet branch has no matching step.
                        mSeriale.Disconnetti()
                    End Try
                End If
        End Select
    End Sub

#End Region

End Class
