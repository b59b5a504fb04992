' Reads a field module's configuration registers into an in-memory module, and writes one module
' type's registers back. BeginReadConfigModulo stores the two modules and the operation kind in
' fields and starts the background operation. ReadConfigModulo picks a per-type reader from the
' module's version and type, or falls back to a generic EEPROM-block read over HTTP or serial. In
' that generic read, moduloEsterno supplies the address and register layout and moduloInterno
' receives the values. Each per-type reader calls leggiRegistri/leggiRegistro in a fixed order and
' checks cancellazione between steps, so a cancel leaves later registers unread; write_Z8NTC is
' the writing counterpart, passing the internal module first.
Imports Landador.Extensions
Imports ZNET.TestiNs
Imports Landador

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

#Region "Private fields - Thread"

#End Region

#Region "Procedure private"
    ''' <summary>
    ''' Writes the module's configuration in 28 steps: 24 two-register blocks starting at 3, 5 … 49
    ''' (covering 3–50), one eight-register block 51–58, then single registers 59, 60 and 61. The
    ''' argument order is internal module first, external second, the reverse of the read helpers
    ''' below.
    ''' </summary>
    Private Sub write_Z8NTC(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        ' The count 28 equals the number of updatePercent calls that follow, so mNum reaches
        ' mNumOperazioni exactly after the last write; adding or removing a write means changing
        ' this number too.
        mNumOperazioni = 28 : mNum = 0
        ' Only this first block passes True as the fifth argument; every later block passes False
        ' there.
        ScriviRegistri(moduloInterno, moduloEsterno, 3, 2, True, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 5, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 7, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 9, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 11, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 13, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 15, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 17, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 19, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 21, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 23, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 25, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 27, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 29, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 31, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 33, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 35, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 37, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 39, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 41, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 43, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 45, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 47, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 49, 2, False, 0, False, False)
        updatePercent()
        ' The last block is eight registers wide, covering 51 through 58, so the single-register
        ' writes resume at 59.
        ScriviRegistri(moduloInterno, moduloEsterno, 51, 8, False, 0, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 59, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 60, False, False)
        updatePercent()
        ' Only this final write passes True as its last argument; the two before it pass False.
        ScriviRegistro(moduloInterno, moduloEsterno, 61, False, True)
        updatePercent()
        ' After all writes the log records the module with the EEPROM-write text, then the
        ' progress text announces the reset.
        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiLoc.frmModuli.ResetModulo)
        ' Reset runs only after all 28 writes have been issued, and is applied to the external
        ' module with False as its option.
        Reset(moduloEsterno, False)
    End Sub
#End Region

#Region "New interface"

    ''' <summary>
    ''' Operazione "beginReadConfigModulo"
    ''' </summary>
    Public Sub BeginReadConfigModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' A request made while an operation is running is dropped without any message, and because
        ' this check precedes the assignments, the running operation's fields are not overwritten.
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ReadConfigModulo
        mModuloResult = Nothing
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        ' The operation kind and both modules are assigned before tryToStart is called; if the
        ' start fails the method returns without showing the status window, but these fields keep
        ' the new values.
        If Not tryToStart() Then Exit Sub

        ' Progress is reset to 0 and the status window is shown with an activity bar only after a
        ' successful start.
        mStato.Percent = 0
        mStato.Show(TestiLoc.frmModuli.CaricamentoConf, Landador.Background.WindowOptions.ActivityBar)
    End Sub

#End Region

#Region "Private procedures"

    ' ************************************************************************************************************************
    ' ***     R E A D
    ' ************************************************************************************************************************

    Public Sub ReadConfigModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)

        ' initHTTP runs for every module type, including those that the generic path later reads
        ' over serial.
        initHTTP()

        ' The type key is Versione times &HFF plus Tipo; for Versione 2 and Tipo 10 it is 2*255+10
        ' = 520, which is compared with the MTipo values. Keys that match none of them go to the
        ' generic EEPROM read in Case Else.
        Select Case (moduloEsterno.Versione * &HFF + moduloEsterno.Tipo)
            Case Moduli.MTipo.ZDAQPID
                read_ZDAQPID(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z16DI8DO
                read_ZC16DI8DO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZC24DO
                read_ZC24DO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZC24DI
                read_ZC24DI(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4TC1
                read_Z4TC1(moduloEsterno, moduloInterno)
            ' Z10AI is read by read_Z8AI and Z10AI1 by read_Z8AI1; these two readers cover
            ' different register ranges (11–67 and 10–60).
            Case Moduli.MTipo.Z10AI
                read_Z8AI(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z10AI1
                read_Z8AI1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4AI1
                read_Z4AI1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.S401s
                read_S401s(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.S203TAD
                read_S203TAD(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z10DOUT
                read_Z10DOUT(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZDio
                read_ZDIO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z3AO
                read_Z3AO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z3AO_1
                read_Z3AO1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4RTD2
                read_Z4RTD2(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4RTD2SI
                read_Z4RTD2SI(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z8TC
                read_Z8TC(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z203
                read_Z203(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z204
                read_Z204(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4DI2AI2DO
                read_Z4DI2AI2DO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z4DI2AI2DO_1
                read_Z4DI2AI2DO_1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z203_1
                read_Z203_1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZSG
                read_ZSG(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZDIN1
                read_ZDIN1(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZDOUT
                read_ZDOUT(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z10DIN
                read_Z10DIN(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z10DIN_HW2
                read_Z10DIN_HW2(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z5DI2DO
                read_Z5DI2DO(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.ZSG2
                read_ZSG2(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.T201DCHxxxM
                read_T201DCHxxxM(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.T201DCHxxxMU
                read_T201DCHxxxMU(moduloEsterno, moduloInterno)
            Case Moduli.MTipo.Z8NTC
                read_Z8NTC(moduloEsterno, moduloInterno)

            ' Generic path: reads NumRegEEPROM registers starting at FirstRegEEPROM and stores
            ' each value in moduloInterno at the same register index.
            Case Else

                Dim Letture() As String
                Dim regEEPROM() As Http.VariabileLetta

                Dim j As Integer

                ' i0 is the index of the first EEPROM register; both branches below write results
                ' to moduloInterno.Registri(i0 + j).
                Dim i0 = moduloEsterno.FirstRegEEPROM

                ' ZprogIsEthernet selects one batch HTTP read of all registers; otherwise the
                ' registers are read over the serial link.
                If mTWS.Opzioni.ZprogIsEthernet Then
                    checkModulo(moduloEsterno)
                    ' One request string per EEPROM register; ReDim to NumRegEEPROM - 1 gives
                    ' NumRegEEPROM entries, or an empty array when the count is zero.
                    ReDim Letture(moduloEsterno.NumRegEEPROM - 1)
                    For j = 0 To Letture.Length - 1
                        ' The request text depends on the device family: the TWS4 family uses "Z",
                        ' the address and the register's PLCINI address text. Others use
                        ' "z:address?address?unsignedShort", asking for an unsigned 16-bit value.
                        If mTWS.IsTWS4_Family Then 'ver 4.6.9  modificato per renderlo unico
                            Letture(j) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(i0 + j).TipoIndirizzoToPLCINI
                        Else
                            Letture(j) = "z:" & moduloEsterno.Indirizzo & "?" & moduloEsterno.Registri(i0 + j).TipoIndirizzoTws5 & "?unsignedShort"
                        End If
                    Next
                    ' All registers are requested in a single ReadVariable call; results are
                    ' matched to Letture by position, so regEEPROM(j) belongs to register i0 + j.
                    regEEPROM = mHttp.ReadVariable(Letture)
                    For j = 0 To regEEPROM.Length - 1
                        If regEEPROM(j).IsOK Then
                            ' Values come back as unsigned 0–65535 and are stored as signed
                            ' 16-bit: anything above 32767 has 65536 subtracted, so 65535 becomes
                            ' -1 and 40000 becomes -25536, while 32767 stays 32767.
                            If CInt(regEEPROM(j).Valore) > 32767 Then
                                moduloInterno.Registri(i0 + j).Valore = CInt(regEEPROM(j).Valore) - 65536
                            Else
                                moduloInterno.Registri(i0 + j).Valore = CInt(regEEPROM(j).Valore)
                            End If
                        Else
                            ' For a failed item the internal register takes the external module's
                            ' current value rather than keeping whatever it held, and an error
                            ' naming the failure info and request string is raised; the loop goes
                            ' on with the remaining registers.
                            moduloInterno.Registri(i0 + j).Valore = moduloEsterno.Registri(i0 + j).Valore
                            OnError(TestiLoc.frmModuli.ErrLetturaDi.FormatWith(regEEPROM(j).Info, Letture(j)))
                        End If
                    Next

                Else
                    ' In the serial branch, Finally disconnects the serial link whether the reads
                    ' succeed or throw, and the Catch passes the exception on to the caller.
                    Try
                        checkModulo(moduloEsterno)
                        Dim vals() As Short
                        ' A range longer than BloccoMax is split into two requests, and serial
                        ' addresses run one above the array index. Example: FirstRegEEPROM 5,
                        ' NumRegEEPROM 20, BloccoMax 16 reads addresses 6–21 into indexes 5–20,
                        ' then addresses 22–25 into 21–24.
                        If moduloEsterno.NumRegEEPROM > moduloEsterno.BloccoMax Then
                            ' Both requests take the register type from moduloInterno.Registri(i0
                            ' + 1), so the whole EEPROM range is read with that single type.
                            vals = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(i0 + 1).Tipo, i0 + 1, moduloEsterno.BloccoMax)
                            For j = 0 To vals.Length - 1
                                moduloInterno.Registri(i0 + j).Valore = vals(j)
                            Next
                            ' attesaInvio sits between the two serial requests, so the second
                            ' request is issued only after it returns.
                            attesaInvio()
                            vals = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(i0 + 1).Tipo, i0 + 1 + moduloEsterno.BloccoMax, moduloEsterno.NumRegEEPROM - moduloEsterno.BloccoMax)
                            For j = 0 To vals.Length - 1
                                ' Values of the second request are shifted by BloccoMax so they
                                ' land directly after the first block.
                                moduloInterno.Registri(i0 + j + moduloEsterno.BloccoMax).Valore = vals(j)
                            Next
                        Else
                            ' When the range fits, one request covers it; a count equal to
                            ' BloccoMax, such as 16 with BloccoMax 16, also takes this branch.
                            vals = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(i0 + 1).Tipo, i0 + 1, moduloEsterno.NumRegEEPROM)
                            For j = 0 To vals.Length - 1
                                moduloInterno.Registri(i0 + j).Valore = vals(j)
                            Next
                        End If
                    Catch e As Exception
                        Throw e
                    Finally
                        mSeriale.Disconnetti()
                    End Try
                End If
        End Select
    End Sub


#Region "Lettura dei moduli"


#Region "Lettura Moduli con Lettura linguistico"

    ''' <summary>
    ''' The per-type readers share one pattern: the first read passes True as the fifth argument,
    ''' the closing read True as the sixth. A cancellazione check between steps ends the read early,
    ''' leaving later registers of moduloInterno unchanged. ZDIN1 reads 7–9, then 18.
    ''' </summary>
    Private Sub read_ZDIN1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        leggiRegistri(moduloEsterno, moduloInterno, 7, 3, True, False)
        If cancellazione() Then Exit Sub
        leggiRegistro(moduloEsterno, moduloInterno, 18, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 17–20, then 22, skipping 21; read_Z10DIN_HW2 below issues exactly the same calls.
    ''' </summary>
    Private Sub read_Z10DIN(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        leggiRegistri(moduloEsterno, moduloInterno, 17, 4, True, False)
        If cancellazione() Then Exit Sub
        leggiRegistro(moduloEsterno, moduloInterno, 22, 0, False, True)
    End Sub

    ''' <summary>
    ''' Same register sequence as read_Z10DIN: 17–20, then 22.
    ''' </summary>
    Private Sub read_Z10DIN_HW2(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        leggiRegistri(moduloEsterno, moduloInterno, 17, 4, True, False)
        If cancellazione() Then Exit Sub
        leggiRegistro(moduloEsterno, moduloInterno, 22, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 2–5, then 7, skipping 6.
    ''' </summary>
    Private Sub read_ZDOUT(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        leggiRegistri(moduloEsterno, moduloInterno, 2, 4, True, False)
        If cancellazione() Then Exit Sub
        leggiRegistro(moduloEsterno, moduloInterno, 7, 0, False, True)
    End Sub

    ''' <summary>
    ''' Starts with the single register 1, then two 16-register blocks covering 2–17 and 18–33.
    ''' </summary>
    Private Sub read_ZDAQPID(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        leggiRegistro(moduloEsterno, moduloInterno, 1, 0, True, False)
        If cancellazione() Then Exit Sub
        leggiRegistri(moduloEsterno, moduloInterno, 2, 16, False, False)
        If cancellazione() Then Exit Sub
        leggiRegistri(moduloEsterno, moduloInterno, 18, 16, False, True)
    End Sub

    ''' <summary>
    ''' Reads 22–47 contiguously in five blocks of 16, 2, 1, 3 and 4 registers, then register 50; 48
    ''' and 49 are not read.
    ''' </summary>
    Private Sub read_ZC16DI8DO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 22, 16, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 38, 2, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 40, 1, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 41, 3, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 44, 4, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 50, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 7–12 and 13–16, then register 20; 17–19 are not read.
    ''' </summary>
    Private Sub read_ZC24DO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 7, 6, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 13, 4, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 20, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 21, 22–24, 25–40 and 41–42, then register 46; 43–45 are not read.
    ''' </summary>
    Private Sub read_ZC24DI(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 21, 1, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 22, 3, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 25, 16, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 41, 2, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 46, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 1–2, 3–10 and 16, then 26 through 33 one at a time. From 26 on, the cancellation check
    ''' comes only after each pair, so a cancel seen between 26 and 27 still lets 27 be read. The
    ''' final check has nothing left to skip.
    ''' </summary>
    Private Sub read_Z4TC1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 2, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 3, 8, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 16, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 26, 0, False, False)
        leggiRegistro(moduloEsterno, moduloInterno, 27, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 28, 0, False, False)
        leggiRegistro(moduloEsterno, moduloInterno, 29, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 30, 0, False, False)
        leggiRegistro(moduloEsterno, moduloInterno, 31, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 32, 0, False, False)
        leggiRegistro(moduloEsterno, moduloInterno, 33, 0, False, True)
        If cancellazione() Then Exit Sub
    End Sub

    ''' <summary>
    ''' Reads 11–12, then eight six-register blocks starting at 13, 20 … 62. Blocks start seven
    ''' apart, so the register between them (19, 26, 33 and so on) is never read; the last block,
    ''' 62–67, carries the closing flag.
    ''' </summary>
    Private Sub read_Z8AI(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 11, 2, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 13, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 20, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 27, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 34, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 41, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 48, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 55, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 62, 6, False, True)
    End Sub

    ''' <summary>
    ''' Reads 10–59 contiguously: 10–11, then eight six-register blocks starting at 12, 18 … 54, and
    ''' finally register 60.
    ''' </summary>
    Private Sub read_Z8AI1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 10, 2, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 12, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 18, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 24, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 30, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 36, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 42, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 48, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 54, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 60, 0, False, True)
    End Sub

    Private Sub read_Z4AI1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 6, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 7, 8, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 24, 9, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 33, 0, False, True)
    End Sub

    ''' <summary>
    ''' Sets mNumOperazioni to 1 and mNum to 0, the only reader here that resets the progress
    ''' counters. Its single read of 0–5 passes True as the fifth argument and False as the sixth,
    ''' so no read in this sequence passes True there.
    ''' </summary>
    Private Sub read_S401s(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        mNumOperazioni = 1 : mNum = 0
        leggiRegistri(moduloEsterno, moduloInterno, 0, 6, True, False)
    End Sub

    ''' <summary>
    ''' Reads 1–35 in three blocks, then 88–90, 107, 108–119, 120 and 121; the ranges 36–87 and
    ''' 91–106 are not read.
    ''' </summary>
    Private Sub read_S203TAD(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 15, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 16, 14, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 30, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 88, 3, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 107, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 108, 12, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 120, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 121, 0, False, True)
        If cancellazione() Then Exit Sub
    End Sub

    ''' <summary>
    ''' Reads 4, 9–12, 14–15 and finally 16.
    ''' </summary>
    Private Sub read_Z10DOUT(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistro(moduloEsterno, moduloInterno, 4, 0, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 9, 4, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 14, 2, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 16, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 1–7, then register 11.
    ''' </summary>
    Private Sub read_ZDIO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 7, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 11, 0, False, True)
    End Sub

    ''' <summary>
    ''' Registers 1–3 are read with 0 as the fourth argument, while 4, 5 and 6 each pass
    ''' Moduli.Modulo.EEPROM_OFFSET there instead.
    ''' </summary>
    Private Sub read_Z3AO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 4, Moduli.Modulo.EEPROM_OFFSET, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 5, Moduli.Modulo.EEPROM_OFFSET, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 6, Moduli.Modulo.EEPROM_OFFSET, False, True)
    End Sub

    Private Sub read_Z3AO1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        ' m is the same object as moduloInterno, cast to Z3AO_1; DirectCast throws
        ' InvalidCastException if the internal module is of another class.
        Dim m = DirectCast(moduloInterno, Moduli.Z3AO_1)

        ' These reads rely on the shorter argument lists, covering 1–3, 10–22 and 23–25.
        leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 10, 13)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 23, 3)
        If cancellazione() Then Exit Sub

        ' Register 8 of the internal module is set through ValoreUnsigned and passed to
        ' ScriviRegistro with disconnetti True. This write comes after the block reads and before
        ' register 9 is read.
        moduloInterno.Registri(8).ValoreUnsigned = &HCB00
        ScriviRegistro(moduloInterno, moduloEsterno, 8, disconnetti:=True)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 9, 0, disconnetti:=True)
        If cancellazione() Then Exit Sub

        ' The three IsVoltage flags come from the COMMAND_AUX register indexed with 8, 9 and 10;
        ' they are set only if no cancel was seen after the register 9 read.
        m.IsVoltage1 = m.Registri(Moduli.Z3AO_1.NReg.COMMAND_AUX)(08)
        m.IsVoltage2 = m.Registri(Moduli.Z3AO_1.NReg.COMMAND_AUX)(09)
        m.IsVoltage3 = m.Registri(Moduli.Z3AO_1.NReg.COMMAND_AUX)(10)
        If cancellazione() Then Exit Sub

    End Sub

    ''' <summary>
    ''' Reads 21–31, then register 32.
    ''' </summary>
    Private Sub read_Z4RTD2(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 21, 11, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 32, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 18 through 26 one at a time, then 16 and 17, and last 14, which carries the closing
    ''' flag; register 15 is not read.
    ''' </summary>
    Private Sub read_Z4RTD2SI(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistro(moduloEsterno, moduloInterno, 18, 0, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 19, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 20, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 21, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 22, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 23, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 24, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 25, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 26, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 16, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 17, 0, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 14, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 34–48, then register 49.
    ''' </summary>
    Private Sub read_Z8TC(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 34, 15, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 49, 0, False, True)
    End Sub

    ''' <summary>
    ''' A single read of 1–3 passes True for both flags, being both first and last in the sequence.
    ''' </summary>
    Private Sub read_Z203(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 3, True, True)
    End Sub

    ''' <summary>
    ''' Reads 1–11 contiguously in blocks of 5, 4 and 2 registers.
    ''' </summary>
    Private Sub read_Z204(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 5, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 6, 4, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 10, 2, False, True)
    End Sub

    ''' <summary>
    ''' Reads 27–55 in blocks of 13, 9 and 7, then register 1 last with the closing flag;
    ''' read_Z4DI2AI2DO_1 below issues identical calls.
    ''' </summary>
    Private Sub read_Z4DI2AI2DO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 27, 13, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 40, 9, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 49, 7, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 1, 0, False, True)
    End Sub

    ''' <summary>
    ''' Same register sequence as read_Z4DI2AI2DO: 27–55, then register 1.
    ''' </summary>
    Private Sub read_Z4DI2AI2DO_1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 27, 13, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 40, 9, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 49, 7, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 1, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 1–4 and 5–7, then the block 32–43; 8–31 are not read.
    ''' </summary>
    Private Sub read_Z203_1(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 4, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 5, 3, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 32, 12, False, True)
    End Sub

    ''' <summary>
    ''' Reads 1 and 3–28 in small blocks, with register 2 depending on firmware.
    ''' </summary>
    Private Sub read_ZSG(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 1, True, False)
        If cancellazione() Then Exit Sub

        ' Register 2 is read only when FirmwareVersion exceeds 1008: version 1009 reads it, while
        ' 1008 skips it and leaves the internal value unchanged.
        If moduloEsterno.FirmwareVersion > 1008 Then
            leggiRegistro(moduloEsterno, moduloInterno, 2, 0, False, False)
        End If
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 3, 2, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 5, 10, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 15, 8, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 23, 1, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 24, 1, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 25, 2, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 27, 1, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 28, 1, False, True)
    End Sub

    ''' <summary>
    ''' Reads 3–9, then register 1 last with the closing flag.
    ''' </summary>
    Private Sub read_Z5DI2DO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 3, 7, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistro(moduloEsterno, moduloInterno, 1, 0, False, True)
    End Sub

    ''' <summary>
    ''' Reads 1–43 contiguously in blocks of 10, 16, 6 and 11 registers.
    ''' </summary>
    Private Sub read_ZSG2(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)

        leggiRegistri(moduloEsterno, moduloInterno, 1, 10, True, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 11, 16, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 27, 6, False, False)
        If cancellazione() Then Exit Sub

        leggiRegistri(moduloEsterno, moduloInterno, 33, 11, False, True)
    End Sub

#End Region

#End Region

#End Region

End Class
