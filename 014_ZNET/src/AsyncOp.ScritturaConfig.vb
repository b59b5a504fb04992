' Copies a module configuration held in memory into the EEPROM registers of a physical module.
' WriteConfigModulo is the only public entry point. It picks a routine for the specific model from
' the module's version and type. Models without their own routine fall back to a generic copy of
' the EEPROM register block, sent over HTTP when the options say the programmer is on Ethernet and
' register by register over the serial link otherwise. moduloInterno always supplies the values
' and moduloEsterno identifies the target device. The per-model routines write in a fixed register
' order, reset the progress counters mNumOperazioni and mNum first, and call updatePercent between
' steps.
Imports Landador.Protocolli
Imports System.Threading

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

#Region " Variabili  "
#End Region

#Region " Scrittura "
    ''' <summary>
    ''' Entry point for writing a whole configuration. offset and reset are passed to every
    ''' per-model routine; the generic fallback applies them itself. Exceptions raised by the
    ''' per-model routines, such as a display mismatch, propagate unchanged to the caller.
    ''' </summary>
    Public Sub WriteConfigModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        ' Runs before dispatch on every path, including the serial fallback, so the HTTP helper
        ' exists whichever transport is used later.
        initHTTP()
        ' The selector combines version and type into one key. For example, Versione 0 with Tipo
        ' 25 gives 25 and routes to write_S311, while Versione 1 with Tipo 7 gives 255 + 7 = 262
        ' and routes to write_Z4AI_1. Adding a model means adding its combined key here.
        Select Case moduloEsterno.Versione * 255 + moduloEsterno.Tipo
            Case 37
                write_S401s(moduloEsterno, moduloInterno, offset, reset)
            Case 25
                write_S311(moduloEsterno, moduloInterno, offset, reset)
            Case 38
                write_S311D(moduloEsterno, moduloInterno, offset, reset)
            Case 26
                write_S203T(moduloEsterno, moduloInterno, offset, reset)
            Case 41
                write_S203TA(moduloEsterno, moduloInterno, offset, reset)
            Case 79
                write_S203TAD(moduloEsterno, moduloInterno, offset, reset)
            Case 16
                write_ZDIO(moduloEsterno, moduloInterno, offset, reset)
            Case 1001
                write_RTU1(moduloEsterno, moduloInterno, offset, reset)
            Case 1002
                write_RTU2(moduloEsterno, moduloInterno, offset, reset)
            Case 13
                write_Z10DOUT(moduloEsterno, moduloInterno, offset, reset)
            Case 24
                write_Z8TC(moduloEsterno, moduloInterno, offset, reset)
            Case 22
                write_Z4RTD2(moduloEsterno, moduloInterno, offset, reset)
            Case 19
                write_Z203(moduloEsterno, moduloInterno, offset, reset)
            Case 73
                write_Z204(moduloEsterno, moduloInterno, offset, reset)
            Case 80
                write_Z4DI2AI2DO(moduloEsterno, moduloInterno, offset, reset)
            Case 23
                write_ZSG(moduloEsterno, moduloInterno, offset, reset)
            Case 14
                write_Z8AI(moduloEsterno, moduloInterno, offset, reset)
            Case 32
                write_ZC24DI(moduloEsterno, moduloInterno, offset, reset)
            Case 33
                write_ZC24DO(moduloEsterno, moduloInterno, offset, reset)
            Case 34
                write_ZC16DI8DO(moduloEsterno, moduloInterno, offset, reset)
            Case 66
                write_ZDAQPID(moduloEsterno, moduloInterno, offset, reset)
            Case 71
                write_Z203_1(moduloEsterno, moduloInterno, offset, reset)
            Case 262
                write_Z4AI_1(moduloEsterno, moduloInterno, offset, reset)
            Case 270
                write_Z3AO_1(moduloEsterno, moduloInterno, offset, reset)
            Case 269
                write_Z8AI_1(moduloEsterno, moduloInterno, offset, reset)
            Case 261
                write_Z4TC_1(moduloEsterno, moduloInterno, offset, reset)
            Case Else
                ' Fallback for models without a dedicated routine. It copies the contiguous EEPROM
                ' block that starts at FirstRegEEPROM and spans NumRegEEPROM registers.
                Dim regInizioModuloEEPROM As Integer = moduloEsterno.FirstRegEEPROM
                ' The Ethernet path sends the whole block in one HTTP request. The serial path
                ' writes each register separately.
                If mTWS.Opzioni.ZprogIsEthernet Then
                    checkModulo(moduloEsterno)
                    ' The address and value arrays are parallel: slot i in both refers to register
                    ' FirstRegEEPROM + i. The results array from WriteVariable is read with the
                    ' same index.
                    Dim indirizzi(moduloEsterno.NumRegEEPROM - 1) As String
                    Dim val(moduloEsterno.NumRegEEPROM - 1) As String
                    For i As Integer = 0 To indirizzi.Length - 1
                        ' Each address is "Z" plus the device address plus the register's own PLC
                        ' address text, built with the same offset the caller passed.
                        indirizzi(i) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(regInizioModuloEEPROM + i).TipoIndirizzoToPLCINI(offset)
                    Next
                    For i As Integer = 0 To val.Length - 1
                        ' Negative register values are sent as their unsigned 16-bit equivalent.
                        ' For example, -1 becomes 65536 - 1 = 65535 and -32768 becomes 32768,
                        ' while 0 to 32767 are sent unchanged.
                        If moduloInterno.Registri(regInizioModuloEEPROM + i).Valore < 0 Then
                            val(i) = (65536 + moduloInterno.Registri(regInizioModuloEEPROM + i).Valore).ToString
                        Else
                            val(i) = moduloInterno.Registri(regInizioModuloEEPROM + i).Valore.ToString
                        End If
                    Next
                    ' Despite its name, this flag becomes True when any address reports an error,
                    ' and it blocks the success log and the reset.
                    Dim esitoOperazione As Boolean = False

                    ' Each element of ris corresponds to the address at the same index. An empty
                    ' string means that write succeeded, and any text is reported as that
                    ' address's error.
                    Dim ris() As String = mHttp.WriteVariable(indirizzi, val)
                    For i As Integer = 0 To ris.Length - 1
                        ' Errors are reported one by one through OnError and do not stop the loop,
                        ' so every failing address is reported before the method decides on
                        ' success.
                        If ris(i).Length > 0 Then
                            esitoOperazione = True
                            Me.OnError(TestiNs.TestiLoc.frmWizardModuli.ErrScritturaVarFormat(ris(i), indirizzi(i)))
                        End If
                    Next
                    ' The success log and the optional reset happen only when no address reported
                    ' an error. A partial write leaves the module without a reset.
                    If Not esitoOperazione Then
                        'ok scritto
                        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
                        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
                        If reset Then
                            resetModulo(moduloEsterno, True)
                        End If
                    End If
                Else
                    ' Serial path. The Finally clause disconnects the serial port whether the
                    ' writes succeed or throw.
                    Try
                        checkModulo(moduloEsterno)
                        ' Scans every register of the in-memory model but writes only those
                        ' flagged EEprom. The register list need not be contiguous here, unlike
                        ' the Ethernet path.
                        For i As Integer = 0 To moduloInterno.NumeroRegistri - 1
                            If moduloInterno.Registri(i).EEprom Then
                                ' The device register number is the register's own address plus
                                ' offset. With the default offset of 64, a register whose
                                ' Indirizzo is 3 is written to 67. Convert.ToInt16 throws for
                                ' values outside -32768 to 32767, which aborts the remaining
                                ' writes.
                                mSeriale.ScriviRegistro(moduloEsterno.Indirizzo, moduloInterno.Registri(i).Indirizzo + offset, Convert.ToInt16(moduloInterno.Registri(i).Valore))
                                ' Waits after each serial write before the next one is sent, so
                                ' writes are not queued back to back on the link.
                                attesaInvio()
                            End If
                        Next
                        ' Logged only after the loop finishes, so a thrown write skips this entry.
                        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
                        If reset Then
                            OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
                            resetModulo(moduloEsterno, True)
                            OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ResetEseguito)
                        End If
                    Catch ex As Exception
                        Throw ex
                    Finally
                        ' Runs on success and on failure alike, so the serial connection never
                        ' outlives this call.
                        mSeriale.Disconnetti()
                    End Try
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Writes register 5 on its own, pauses, then issues a single multi-register write with
    ''' arguments 1 and 2. Completion is logged without a reset call.
    ''' </summary>
    Private Sub write_S401s(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 2
        mNum = 0

        ' Register 5 is written first and kept apart from the later block write, with the 200 ms
        ' pause between them.
        ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 0, True, True)
        Thread.Sleep(200)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 1, 2, False, 0, True)
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
    End Sub
    ''' <summary>
    ''' Reads the device's current state into a fresh model object and refuses to write unless its
    ''' Cifre matches the configuration being sent. On a match, it writes registers 2 to 30, then
    ''' the status register, then register 31. mNumOperazioni of 31 matches the number of
    ''' updatePercent calls on the success path.
    ''' </summary>
    Private Sub write_S311(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 31
        mNum = 0
        ' The fresh object is created with the same type code, 25, that routes here from
        ' WriteConfigModulo. It receives the values read from the device without touching either
        ' argument.
        Dim s311 As Moduli.S311 = DirectCast(Config.ImpostazioniModuli.GetNewModulo(25, 0), Moduli.S311)
        ' Cifre read back from the device is compared with the configured Cifre. On a mismatch,
        ' the method throws before anything is written, so the device is left untouched.
        ' DirectCast throws if moduloInterno is not an S311.
        leggiRegistri(moduloEsterno, s311, 31, 1, True, True)
        'check cifre
        If s311.Cifre = DirectCast(moduloInterno, Moduli.S311).Cifre Then
            ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
            updatePercent()
            For i As Integer = 3 To 30
                ScriviRegistro(moduloInterno, moduloEsterno, i, False, 0, True, True)
                updatePercent()
            Next
            'strobe
            moduloInterno.Registri(moduloInterno.StatusRegister).ValoreUnsigned = &HAB
            ' Setting the status register's value changes the caller's moduloInterno object as
            ' well as the device, so the in-memory model keeps &HAB after this call.
            ScriviRegistro(moduloInterno, moduloEsterno, moduloInterno.StatusRegister, False, 0, True, True)
            updatePercent()
            'Reset periferica
            ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 0, True, True)
            updatePercent()
            OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        Else
            ' Raised only on a Cifre mismatch and propagates through WriteConfigModulo to the
            ' caller.
            Throw New Exception(TestiNs.TestiLoc.Moduli.S311_ErrDisplay)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as write_S311 with one register fewer. It reads and compares Cifre, writes 2 to
    ''' 29, sets the status register to &amp;HAB, and writes register 30. It then clears the status
    ''' register and calls Reset. mNumOperazioni of 31 matches the updatePercent calls on the
    ''' success path: 1 + 27 + 3.
    ''' </summary>
    Private Sub write_S311D(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 31
        mNum = 0
        Dim s311D As Moduli.S311D = DirectCast(Config.ImpostazioniModuli.GetNewModulo(38, 0), Moduli.S311D)
        ' The read-back and the DirectCast below require moduloInterno to be an S311D. Any other
        ' type throws before any write.
        leggiRegistri(moduloEsterno, s311D, 30, 1, True, True)

        'check cifre
        If s311D.Cifre = DirectCast(moduloInterno, Moduli.S311D).Cifre Then
            ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 0, True, True)
            updatePercent()
            For i As Integer = 3 To 29
                ScriviRegistro(moduloInterno, moduloEsterno, i, False, 0, True, True)
                updatePercent()
            Next
            'strobe
            moduloInterno.Registri(moduloInterno.StatusRegister).ValoreUnsigned = &HAB
            ' Modifies the caller's model as well as the device.
            ScriviRegistro(moduloInterno, moduloEsterno, moduloInterno.StatusRegister, False, 0, True, True)
            updatePercent()

            'Reset periferica
            ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
            updatePercent()

            'Stato 
            moduloInterno.Registri(moduloInterno.StatusRegister).ValoreUnsigned = 0
            ' The status register is written a second time, now as 0, after register 30. The
            ' caller's moduloInterno ends with status 0, not &HAB.
            ScriviRegistro(moduloInterno, moduloEsterno, moduloInterno.StatusRegister, False, 0, True, True)
            updatePercent()

            OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
            OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
            ' Reset runs unconditionally here. The reset argument received by this method does not
            ' control it.
            Me.Reset(moduloEsterno, True)
        Else
            Throw New Exception(TestiNs.TestiLoc.Moduli.S311_ErrDisplay)
        End If
    End Sub

    'ZPROGIO
    Private Sub write_Z3AO_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        ' Writes register 2, then registers 11 to 25, then 3 and 1, and finally sets register 8 to
        ' &HBAB0 and writes it, before logging and calling Reset. The 19 updatePercent calls match
        ' mNumOperazioni. Only the writes of registers 2 and 17 pass True as the fourth argument
        ' of ScriviRegistro, and every write passes 0 as the offset argument.
        mNumOperazioni = 19
        mNum = 0
        ScriviRegistro(moduloInterno, moduloEsterno, 2, True, 0, True, True)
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
        ScriviRegistro(moduloInterno, moduloEsterno, 17, True, 0, True, True)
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
        ScriviRegistro(moduloInterno, moduloEsterno, 23, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 24, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 25, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 3, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 1, False, 0, True, True)
        updatePercent()
        ' Assigning the value overwrites register 8 in the caller's moduloInterno before it is
        ' sent, so the model keeps &HBAB0 afterwards.
        moduloInterno.Registri(8).ValoreUnsigned = &HBAB0
        ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 0, True, True)
        updatePercent()

        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        ' Reset always runs after the last write, regardless of the reset argument.
        Me.Reset(moduloEsterno, True)
    End Sub
    ''' <summary>
    ''' Writes registers 3 to 14, then 24 to 32, then 2 and finally 1. The 23 updatePercent calls
    ''' match mNumOperazioni. This routine ends with the log entry only and makes no reset call.
    ''' </summary>
    Private Sub write_Z4AI_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 23
        mNum = 0
        ' Every write here passes a literal 64 as the offset argument, not the method's offset
        ' parameter, so a different caller offset does not change these writes. Only this first
        ' write passes True as the fourth argument.
        ScriviRegistro(moduloInterno, moduloEsterno, 3, True, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 4, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 5, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 6, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 8, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 9, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 12, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 14, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 24, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 25, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 26, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 27, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 28, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 29, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 31, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 32, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 2, False, 64, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 1, False, 64, True, True)
        updatePercent()
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
    End Sub


    'ZPROGIO
    Private Sub write_S203T(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        ' Writes registers 1 to 11 in ascending order and logs completion. The 11 updatePercent
        ' calls match mNumOperazioni. Only the first write passes True as the fourth argument. No
        ' reset is issued.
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
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
        updatePercent()
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)

    End Sub
    ''' <summary>
    ''' Performs the same 11-register ascending sequence as write_S203T, with identical arguments,
    ''' and issues no reset.
    ''' </summary>
    Private Sub write_S203TA(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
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
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
        updatePercent()
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
    End Sub
    ''' <summary>
    ''' Writes 42 registers, which matches mNumOperazioni: 1 to 9, 12, 13, 15 to 23, 26 to 28, 30,
    ''' 83, 84 and 101 to 114. Registers 10 and 11 are deliberately left for the end. Only the first
    ''' write passes True as the fourth argument, and no reset is issued.
    ''' </summary>
    Private Sub write_S203TAD(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 42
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
        ScriviRegistro(moduloInterno, moduloEsterno, 12, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, 0, True, True)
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
        ScriviRegistro(moduloInterno, moduloEsterno, 23, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 26, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 27, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 28, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 30, False, 0, True, True)
        updatePercent()
        ' The sequence skips from register 30 to 83 and 84, then to the contiguous run 101 to 114.
        ' Registers not in this list are never written by this routine.
        ScriviRegistro(moduloInterno, moduloEsterno, 83, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 84, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 101, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 102, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 103, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 104, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 105, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 106, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 107, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 108, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 109, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 110, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 111, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 112, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 113, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 114, False, 0, True, True)
        updatePercent()
        ' Registers 10 and 11 come after every other register, out of numeric order, so they reach
        ' the device only once the rest of the configuration is in place.
        ScriviRegistro(moduloInterno, moduloEsterno, 10, False, 0, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, 0, True, True)
        updatePercent()
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)

    End Sub
    ''' <summary>
    ''' Writes registers 3 to 7 with a zero offset argument and logs completion. The 5 updatePercent
    ''' calls match mNumOperazioni, and no reset is issued.
    ''' </summary>
    Private Sub write_ZDIO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 5
        mNum = 0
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
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)

    End Sub

    ''' <summary>
    ''' Unlike most routines here, this one forwards the caller's offset to every write. It writes
    ''' registers 0 to 2, then 3, then 1 again, then 4 to 9, for 11 writes in total, which matches
    ''' mNumOperazioni.
    ''' </summary>
    Private Sub write_RTU1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        mNumOperazioni = 11
        mNum = 0
        ScriviRegistro(moduloInterno, moduloEsterno, 0, False, offset, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 1, False, offset, True, True)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 2, False, offset, True, True)
        updatePercent()
        'strobe
        ScriviRegistro(moduloInterno, moduloEsterno, 3, False, offset, True, True)
        updatePercent()
        ' Register 1 is written a second time, after register 3, so the device receives it again
        ' after that step. Removing the repeat would change the sequence the device sees.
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
        OnLog(Landador.Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)

    End Sub


#End Region

End Class
