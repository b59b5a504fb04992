' Copies configuration registers from moduloInterno to moduloEsterno, with one private method for
' each module type, and then reports and resets the target module. Each method first sets
' mNumOperazioni to the number of steps it expects and zeroes mNum. It then calls updatePercent
' after the register writes, so these two fields are shared progress state that each run must set
' before its first write. Single indices go through ScriviRegistro and blocks starting at an index
' go through ScriviRegistri, with the source module first and the target second. Several methods
' end by putting a command constant or flag into a status register and sending it. All but
' write_Z5DI2DO then log the EEPROM write, report the reset step with OnProgress and call Reset on
' moduloEsterno.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Landador
Imports Landador.Utility
Imports ZNET.Utility

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

    ''' <summary>
    ''' Sends 29 single registers to moduloEsterno in a fixed order that does not follow index
    ''' order. Two of them (51 and 54) come from moduloEsterno itself with a fixed value, and the
    ''' sequence ends with register 55.
    ''' </summary>
    Private Sub write_Z4DI2AI2DO_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' mNumOperazioni is the step total that updatePercent works against, and mNum is zeroed so
        ' progress starts over for this run. Here 29 equals the 29 writes below, and each write is
        ' followed by one updatePercent call.
        mNumOperazioni = 29
        ' The first write (27) passes True as its fourth argument and the last write (55) passes
        ' True as its fifth. Every write between them passes False, False.
        mNum = 0

        'LO = 101
        ScriviRegistro(moduloInterno, moduloEsterno, 27, True, False)
        updatePercent()
        'MODE
        ScriviRegistro(moduloInterno, moduloEsterno, 28, False, False)
        updatePercent()
        'AO0_VALUE
        ScriviRegistro(moduloInterno, moduloEsterno, 34, False, False)
        updatePercent()

        ' After 28 and 34, the writes alternate between the 29–33 run and the 35–39 run, pairing
        ' 29 with 35, 30 with 36 and so on up to 33 with 39. They then send 44 before 40 to 43.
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

        'MODE
        ScriviRegistro(moduloInterno, moduloEsterno, 45, False, False)
        updatePercent()
        'AO0_MAX_CUR
        ScriviRegistro(moduloInterno, moduloEsterno, 46, False, False)
        updatePercent()

        'MODE
        ScriviRegistro(moduloInterno, moduloEsterno, 47, False, False)
        updatePercent()
        'AO1_MAX_CUR
        ScriviRegistro(moduloInterno, moduloEsterno, 48, False, False)
        updatePercent()

        'AO0_CUR_OFFSET
        moduloEsterno.Registri(51).Valore = 100
        'AO0_OFF_ADJ_VALUE
        moduloEsterno.Registri(54).Valore = 100
        ' The target is its own source for these two, so the fixed 100 is what is sent.
        ScriviRegistro(moduloEsterno, moduloEsterno, 51, False, False)
        updatePercent()
        ScriviRegistro(moduloEsterno, moduloEsterno, 54, False, False)
        updatePercent()

        'AO1_CUR_OFFSET
        ScriviRegistro(moduloInterno, moduloEsterno, 52, False, False)
        ' 52 and 53 are copied from moduloInterno, so they carry the internal values, while 51 and
        ' 54 carry the fixed 100. Setting those two also leaves 100 in moduloEsterno's own
        ' register objects.
        updatePercent()

        'AO1_OFF_ADJ_VALUE
        ScriviRegistro(moduloInterno, moduloEsterno, 53, False, False)
        updatePercent()

        'RAW_VA
        ScriviRegistro(moduloInterno, moduloEsterno, 49, False, False)
        updatePercent()

        'AO0_OFF_ADJ_VALUE
        ScriviRegistro(moduloInterno, moduloEsterno, 50, False, False)
        updatePercent()

        'Modify
        ScriviRegistro(moduloInterno, moduloEsterno, 55, False, True)
        ' Register 55 goes last, after every other value has been sent, and it is the only write
        ' here with True in the fifth position.
        updatePercent()

        ' The log, progress message and reset run only after all writes above have returned. The
        ' False passed to Reset matches most methods here, while write_Z8AI_1 and write_Z4TC_1 use
        ' Reset's default.
        OnLog(Testi.TestiComuni.Modulo + moduloEsterno.ToString + ": " + TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Sends one block starting at register 3 from moduloInterno. It then places
    ''' Z5DI2DO.STORE_CONFIG in moduloEsterno's status register and writes index 2 with
    ''' moduloEsterno as its own source.
    ''' </summary>
    Private Sub write_Z5DI2DO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' 2 counts the block write and the command write.
        mNumOperazioni = 2
        mNum = 0

        ' Both trailing flags are True for this block, unlike the blocks in write_ZSG2 and the
        ' T201 methods.
        ScriviRegistri(moduloInterno, moduloEsterno, 3, 7, True, 0, True, True)
        updatePercent()
        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.Z5DI2DO.STORE_CONFIG
        ' The value sent is whatever moduloEsterno holds at index 2, so the command set just above
        ' reaches the device only if StatusRegister is 2 for this type.
        ScriviRegistro(moduloEsterno, moduloEsterno, 2, False, 0, True, False)

        ' No OnProgress or Reset follows the log in this method.
        OnLog(Testi.TestiComuni.Modulo + moduloEsterno.ToString + ": " + TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
    End Sub

    ''' <summary>
    ''' Copies registers 5 to 22 and then 3 and 4 from moduloInterno, adds register 2 on firmware
    ''' above 1008, and then logs and resets without sending a command register.
    ''' </summary>
    Private Sub write_ZSG(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' The count uses the same firmware test as the optional write of register 2: version 1008
        ' gives 20 steps and version 1009 gives 21. IIf returns Object, so the result is converted
        ' when it is assigned.
        mNumOperazioni = IIf(moduloEsterno.FirmwareVersion > 1008, 21, 20)
        mNum = 0
        'Config REG
        ScriviRegistro(moduloInterno, moduloEsterno, 5, True, False)
        updatePercent()
        'Slope X0
        ScriviRegistro(moduloInterno, moduloEsterno, 6, False, False)
        updatePercent()
        'Slope X1
        ScriviRegistro(moduloInterno, moduloEsterno, 7, False, False)
        updatePercent()
        'Slope X2
        ScriviRegistro(moduloInterno, moduloEsterno, 8, False, False)
        updatePercent()
        'Slope X3
        ScriviRegistro(moduloInterno, moduloEsterno, 9, False, False)
        updatePercent()
        'Constant Offess
        ScriviRegistro(moduloInterno, moduloEsterno, 10, False, False)
        updatePercent()
        ' Register 2 is written only for firmware above 1008, and it is placed between 10 and 11
        ' rather than first. Registers 3 and 4 are likewise sent last, after 22. Keep this test
        ' and the count above on the same threshold.
        If moduloEsterno.FirmwareVersion > 1008 Then
            'Pass Temperture
            ScriviRegistro(moduloInterno, moduloEsterno, 2, False, False)
            updatePercent()
        End If
        'Cal Slope Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, False)
        updatePercent()
        'Cal Offest Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 12, False, False)
        updatePercent()
        'C1
        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, False)
        updatePercent()
        'C2
        ScriviRegistro(moduloInterno, moduloEsterno, 14, False, False)
        updatePercent()
        'Pressure Group Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 15, False, False)
        updatePercent()
        'Pressure Mux Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 16, False, False)
        updatePercent()
        'Pressure Conv Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 17, False, False)
        updatePercent()
        'Pressure Reset Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 18, False, False)
        updatePercent()
        'Pressure Conversion Time Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 19, False, False)
        updatePercent()
        'Temperature Group Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 20, False, False)
        updatePercent()
        'Temperature Mux Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 21, False, False)
        updatePercent()
        'Temperature Conv Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False)
        updatePercent()
        'Temp Reset Reg
        ScriviRegistro(moduloInterno, moduloEsterno, 3, False, False)
        updatePercent()
        'Temp Conver Time
        ScriviRegistro(moduloInterno, moduloEsterno, 4, False, False)
        updatePercent()

        ' Logging and the reset come only after the last register, 4, has been written.
        OnLog(Testi.TestiComuni.Modulo + moduloEsterno.ToString + ": " + TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Scrive i registri del modulo interno nel formato del ModuloInterno 1.0.5 (o meno)
    ''' </summary>
    ''' <param name="moduloEsterno"></param>
    ''' <param name="moduloInterno"></param>
    ''' <remarks></remarks>
    Private Sub write_Z8AI(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' Writes indices 11 to 67 one at a time, 50 writes in all. It skips 19, 26, 33, 40, 47, 54
        ' and 61, which is every seventh index starting at 19.
        mNumOperazioni = 51
        mNum = 0
        ' Only this first write passes True as the fourth argument; all the later ones pass False,
        ' False.
        ScriviRegistro(moduloInterno, moduloEsterno, 11, True, False) 'CONFIG
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 12, False, False) 'ADCREGX0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, False) 'ADCREGX1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 14, False, False) 'ADCREGY0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 15, False, False) 'ADCREGY2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 16, False, False) 'MULTIPLIER_X0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 17, False, False) 'MULTIPLIER_Y0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 18, False, False) 'MULTIPLIER_X1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 20, False, False) 'MULTIPLIER_X2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 21, False, False) 'MULTIPLIER_Y2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False) 'MULTIPLIER_X3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 23, False, False) 'MULTIPLIER_Y3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 24, False, False) 'MULTIPLIER_X4
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 25, False, False) 'MULTIPLIER_Y4
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 27, False, False) 'CRXSLOPE0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 28, False, False) 'CRXOFFSET0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 29, False, False) 'CRYSLOPE0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 30, False, False) 'CRYOFFSET0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 31, False, False) 'CRXSLOPE1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 32, False, False) 'CRXOFFSET1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 34, False, False) 'CRYSLOPE1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 35, False, False) 'CRYOFFSET1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 36, False, False) 'CRXSLOPE2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 37, False, False) 'CRXOFFSET2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 38, False, False) 'CRYSLOPE2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 39, False, False) 'CRYOFFSET2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False) 'CRXSLOPE3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False) 'CRXOFFSET3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 43, False, False) 'CRYSLOPE3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 44, False, False) 'CRYOFFSET3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 45, False, False) 'CRXSLOPE4
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 46, False, False) 'CRXOFFSET4
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 48, False, False) 'CRYSLOPE4
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 49, False, False) 'CRYOFFSET4
        updatePercent()
        ' From 50 on, the run moves from the slope and offset pairs to per-channel settings, still
        ' leaving out 54 and 61.
        ScriviRegistro(moduloInterno, moduloEsterno, 50, False, False) 'DO_MODE_CH0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 51, False, False) 'DO_MODE_CH1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 52, False, False) 'DO_MODE_CH2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 53, False, False) 'DO_MODE_CH3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 55, False, False) 'DO_PFAIL_CH0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 56, False, False) 'DO_PFAIL_CH1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 57, False, False) 'DO_PFAIL_CH2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 58, False, False) 'DO_PFAIL_CH3
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 59, False, False) 'DAC_OFFSET0
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 60, False, False) 'DAC_OFFSET1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 62, False, False) 'DAC_OFF_ON_DELAY_TIME
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 63, False, False) 'DO_OFF_DELAY_TIME
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 64, False, False) 'DO_OFF_ON_DELAY_TIME
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 65, False, False) 'DO_PWM_PERIOD
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 66, False, False) 'DO_PWM_DEADTIME
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 67, False, False) 'TRIGGER_CONDITION
        updatePercent()

        ' No command register is set here; the method goes straight from the last write (67) to
        ' the log and reset.
        OnLog(Testi.TestiComuni.Modulo + moduloEsterno.ToString + ": " + TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)

    End Sub

    ''' <summary>
    ''' Scrive i registri del modulo interno nel nuovo formato del modulo interno
    ''' </summary>
    ''' <param name="moduloEsterno"></param>
    ''' <param name="moduloInterno"></param>
    ''' <remarks></remarks>
    Private Sub write_Z8AI_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' Writes 10 and 11, then five registers for each of eight channels. It finally builds a
        ' flag value in the status register, sends it, and resets the module. ScriviRegistro's
        ' optional arguments keep their defaults throughout.
        mNumOperazioni = 43
        mNum = 0
        ScriviRegistro(moduloInterno, moduloEsterno, 10) 'Config reg
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 11) 'Pressure Channel 0
        updatePercent()

        ' Each channel owns six consecutive indices starting at 12 + 6 * ch. Offsets 0, 1, 2, 3
        ' and 5 are written and offset 4 (16 + 6 * ch) is skipped. For ch = 0 this is 12, 13, 14,
        ' 15 and 17; for ch = 7 it is 54, 55, 56, 57 and 59.
        For ch = 0 To 7
            ScriviRegistro(moduloInterno, moduloEsterno, 12 + 6 * ch) 'X0
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 13 + 6 * ch) 'Y0
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 14 + 6 * ch) 'X1
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 15 + 6 * ch) 'Y1
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 17 + 6 * ch) 'CRSLOPE
            updatePercent()

        Next


        ' The status register is zeroed before position 12 is set, so nothing left in it from
        ' earlier reads or writes goes out with that flag.
        moduloEsterno.Registri(moduloEsterno.StatusRegister).Valore = 0
        moduloEsterno.Registri(moduloEsterno.StatusRegister)(12) = True
        ' This write reads index 1 from moduloEsterno itself, so it carries the value built above
        ' only when StatusRegister is 1 for this module type.
        ScriviRegistro(moduloEsterno, moduloEsterno, 1)
        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        ' Reset is called with its default second argument here, unlike the methods that pass
        ' False.
        Reset(moduloEsterno)

    End Sub

    ''' <summary>
    ''' Copies registers 1 to 10, plus 26 to 33 on firmware 668 or later. It then sets position 7 of
    ''' the cleared status register, sends it through index 11, and resets the module.
    ''' </summary>
    Private Sub write_Z4TC_1(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        mNumOperazioni = 11
        ' Firmware 667 keeps the count at 11 and firmware 668 raises it to 19. Both values are one
        ' above the number of copied registers, 10 and 18.
        If moduloEsterno.FirmwareVersion >= 668 Then
            mNumOperazioni = 19
        End If
        mNum = 0
        ' The skipped argument takes ScriviRegistro's default, and only this first write passes
        ' True in the fifth position.
        ScriviRegistro(moduloInterno, moduloEsterno, 1, , True) 'Config
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 2) 'TC0_Registro
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 3) 'TC1_Registro
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 4) 'TC2_Registro
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 5) 'TC3_Registro
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 6) 'TC_MISC_Registro
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 7) 'MISC_GAIN
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 8) 'MISC_DO0_HI
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 9) 'MISC_DO0_LO
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 10) 'Pass_Temper
        updatePercent()

        ' This is the same version test as the count above; change both together if the threshold
        ' moves.
        If moduloEsterno.FirmwareVersion >= 668 Then
            ScriviRegistro(moduloInterno, moduloEsterno, 26) 'CHANNEL0_FILTER
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 27) 'CHANNEL1_FILTER
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 28) 'CHANNEL2_FILTER
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 29) 'CHANNEL3_FILTER
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 30) 'CHF_COFF_L0
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 31) 'CHF_COFF_L1
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 32) 'CHF_COFF_L2
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 33) 'CHF_COFF_L3
            updatePercent()
        End If
        ' Zeroing first means position 7 is the only flag this code sets in the value that index
        ' 11 then sends from moduloEsterno itself.
        moduloEsterno.Registri(moduloEsterno.StatusRegister).Valore = 0
        moduloEsterno.Registri(moduloEsterno.StatusRegister)(7) = True
        ScriviRegistro(moduloEsterno, moduloEsterno, 11)
        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno)

    End Sub

    ''' <summary>
    ''' Copies the 22 registers from 21 to 42 in index order. It then puts ZC24DI.CMD_SAVE_EEPROM in
    ''' the status register, sends it through index 43, and resets the module.
    ''' </summary>
    Private Sub write_ZC24DI(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' 23 is the 22 copied registers plus the command write, and each of those 23 writes is
        ' followed by updatePercent.
        mNumOperazioni = 23
        mNum = 0
        'LO = 101
        ScriviRegistro(moduloInterno, moduloEsterno, 21, True, False) 'DI_DELAY_TIME
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 22, False, False) 'DI_OFF_CH1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 23, False, False) 'DI_OFF_CH2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 24, False, False) 'DI_OFF_CH3
        updatePercent()
        ' Each pass writes a pair: i = 0 gives 25 and 26, and i = 7 gives 39 and 40, so the loop
        ' covers 25 to 40 with no gaps.
        For i = 0 To 7
            ScriviRegistro(moduloInterno, moduloEsterno, 25 + i * 2, False, False) 'CH1_OFF_HI+2*i
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 26 + i * 2, False, False) 'CH1_OFF_LO+2*i
            updatePercent()
        Next
        ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False) 'DI_ON_CH1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False) 'DI_ON_CH2
        updatePercent()

        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.ZC24DI.CMD_SAVE_EEPROM
        ' This reads index 43 from moduloEsterno itself, so the command set above is what is sent
        ' only if that index is the status register. The seven-argument form is the same one used
        ' for the command writes in write_Z5DI2DO, write_ZC24DO, write_ZC16DI8DO and
        ' write_ZDAQPID.
        ScriviRegistro(moduloEsterno, moduloEsterno, 43, False, 0, True, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies registers 7 to 16 from moduloInterno, sending 15 and 16 before 13 and 14. It then
    ''' sends ZC24DO.CMD_SAVE_EEPROM through index 17 and resets the module.
    ''' </summary>
    Private Sub write_ZC24DO(moduloEsterno As Moduli.Modulo, moduloInterno As Moduli.Modulo)
        ' 11 is the ten copied registers plus the command write.
        mNumOperazioni = 11
        mNum = 0

        'DO_MODE_CH0 (mappath su DIR che nella flash  IREG_DO_MODE_CH0_DI_INVERT_CH0  mentre in questa piattaforma c' solo il DI_INVERT
        ScriviRegistro(moduloInterno, moduloEsterno, 7, True, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 8, False, False) 'DO_MODE_CH1
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 9, False, False) 'DO_MODE_CH2
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 10, False, False) 'DO_MODE_CH3
        updatePercent()

        'DO_OFFSET_CH0
        ScriviRegistro(moduloInterno, moduloEsterno, 11, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 12, False, False) 'DO_OFFSET_CH1
        updatePercent()

        'DO_PFAIL_MODE_CH0_DO12
        ScriviRegistro(moduloInterno, moduloEsterno, 15, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 16, False, False) 'DO_PFAIL_MODE_CH1_DO13
        updatePercent()

        'DO_ON_CH2_DO10
        ScriviRegistro(moduloInterno, moduloEsterno, 13, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 14, False, False) 'DO_ON_CH3_DO11
        updatePercent()

        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.ZC24DO.CMD_SAVE_EEPROM
        ' As in the other command writes, moduloEsterno is its own source, so index 17 has to be
        ' the status register for the constant set above to be sent.
        ScriviRegistro(moduloEsterno, moduloEsterno, 17, False, 0, True, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies the 26 registers from 22 to 47 in the order 38, 39, 22–37, 40–43, 46, 47, 44, 45. It
    ''' then sends ZC16DI8DO.CMD_SAVE_EEPROM through index 48 and resets the module.
    ''' </summary>
    Private Sub write_ZC16DI8DO(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        ' 27 is those 26 registers plus the command write, and each write is followed by
        ' updatePercent.
        mNumOperazioni = 27
        mNum = 0
        'LO = 101

        'DI_DELAY
        ScriviRegistro(moduloInterno, moduloEsterno, 38, True, False)
        updatePercent()
        'DO_DELAY
        ScriviRegistro(moduloInterno, moduloEsterno, 39, False, False)
        updatePercent()
        ' i = 0 writes 22 and 23, and i = 7 writes 36 and 37, filling 22 to 37.
        For i = 0 To 7
            ScriviRegistro(moduloInterno, moduloEsterno, 22 + i * 2, False, False)
            updatePercent()
            ScriviRegistro(moduloInterno, moduloEsterno, 23 + i * 2, False, False)
            updatePercent()
        Next

        ScriviRegistro(moduloInterno, moduloEsterno, 40, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 41, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 42, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 43, False, False)
        updatePercent()
        ' 46 and 47 go out before 44 and 45.
        ScriviRegistro(moduloInterno, moduloEsterno, 46, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 47, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 44, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 45, False, False)
        updatePercent()


        moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.ZC16DI8DO.CMD_SAVE_EEPROM
        ScriviRegistro(moduloEsterno, moduloEsterno, 48, False, 0, True, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies four blocks from moduloInterno. On firmware 2175 or later it also sends
    ''' ZDAQPID.CMD_SAVE_EEPROM through the status register index, and then it resets the module.
    ''' </summary>
    Private Sub write_ZDAQPID(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        mNumOperazioni = 5
        mNum = 0

        ' If the second number is read as a count, the blocks line up end to end: 2+5 = 7, 7+8 =
        ' 15, 15+8 = 23, and the last block ends at 34. Only the first block passes True in the
        ' fifth position.
        ScriviRegistri(moduloInterno, moduloEsterno, 2, 5, True, 0, False, True)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 7, 8, False, 0, False, True)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 15, 8, False, 0, False, True)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 23, 11, False, 0, False, True)
        updatePercent()

        ' Firmware 2174 and below skip the command and go straight to the log and reset. The write
        ' uses StatusRegister as its index instead of a fixed number, so it sends the value just
        ' set.
        If moduloEsterno.FirmwareVersion >= 2175 Then
            moduloEsterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.ZDAQPID.CMD_SAVE_EEPROM
            ScriviRegistro(moduloEsterno, moduloEsterno, moduloEsterno.StatusRegister, False, 0, True, False)
            updatePercent()
        End If

        OnLog(Testi.TestiComuni.Modulo + moduloEsterno.ToString + ": " + TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies five blocks from moduloInterno and sends no command before the reset. Only the first
    ''' block passes True in the fifth position.
    ''' </summary>
    Private Sub write_ZSG2(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        mNumOperazioni = 6
        mNum = 0

        ' Read as start and count, the hex starts line up end to end: &H2+9 = &HB, &HB+10 = &H15,
        ' &H15+6 = &H1B and &H1B+6 = &H21. &H21+11 ends at &H2C, so indices 2 to 43 would be
        ' covered.
        ScriviRegistri(moduloInterno, moduloEsterno, &H2, &H9, True, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, &HB, 10, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, &H15, 6, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, &H1B, 6, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, &H21, 11, False, 0, False, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies registers 3 to 16, except 8, from moduloInterno in pairs plus a single write at 7. It
    ''' then sends T201DCHxxxM.CMD_SALVA_IN_FLASH and resets the module.
    ''' </summary>
    Private Sub write_T201DCHxxxM(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        mNumOperazioni = 9
        mNum = 0

        ' Only this first block passes True in the fifth position; the later writes pass False
        ' throughout.
        ScriviRegistri(moduloInterno, moduloEsterno, 3, 2, True, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 5, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 7, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 9, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 11, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 13, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 15, 2, False, 0, False, False)
        updatePercent()

        ' The command is stored in moduloInterno's register at moduloEsterno's status index
        ' because the write below takes moduloInterno as its source. That value stays in
        ' moduloInterno's register afterwards, and both modules need a register at that index.
        moduloInterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxM.CMD_SALVA_IN_FLASH
        ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

    ''' <summary>
    ''' Copies registers 13 to 35, except 18, from moduloInterno in pairs with single writes at 17
    ''' and 21. It then sends T201DCHxxxMU.CMD_SALVA_IN_FLASH and resets the module.
    ''' </summary>
    Private Sub write_T201DCHxxxMU(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo)
        mNumOperazioni = 14
        mNum = 0

        ScriviRegistri(moduloInterno, moduloEsterno, 13, 2, True, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 15, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistro(moduloInterno, moduloEsterno, 17, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 19, 2, False, 0, False, False)
        updatePercent()
        ' 21 is written alone, between the pair ending at 20 and the pair starting at 22.
        ScriviRegistro(moduloInterno, moduloEsterno, 21, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 22, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 24, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 26, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 28, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 30, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 32, 2, False, 0, False, False)
        updatePercent()
        ScriviRegistri(moduloInterno, moduloEsterno, 34, 2, False, 0, False, False)
        updatePercent()

        ' As in write_T201DCHxxxM, the command goes into moduloInterno's register at
        ' moduloEsterno's status index, since moduloInterno is the source of the write that
        ' follows.
        moduloInterno.Registri(moduloEsterno.StatusRegister).ValoreUnsigned = Moduli.T201DCHxxxMU.CMD_SALVA_IN_FLASH
        ScriviRegistro(moduloInterno, moduloEsterno, moduloEsterno.StatusRegister, False, False)
        updatePercent()

        OnLog(Testi.TestiComuni.Modulo & moduloEsterno.ToString & ": " & TestiNs.TestiLoc.frmMain.ScritturaEEPROM)
        OnProgress(TestiNs.TestiLoc.frmModuli.ResetModulo)
        Reset(moduloEsterno, False)
    End Sub

End Class
