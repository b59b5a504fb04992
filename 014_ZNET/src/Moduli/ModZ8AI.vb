' Three Modulo subclasses map the register tables of three module types onto typed properties:
' Z8AI and Z8AI_1 each serve eight input channels, with different register layouts, and Z3AO
' serves three output values. Each class declares an NReg enum whose values are indexes into the
' inherited Registri collection. Its properties read or write a whole register's Valore, its
' HiByte or LoByte, or a single bit through the register's indexer. Per-channel registers are
' found as the channel-1 index plus a stride times the channel offset. ParametriStampa flattens
' the settings into a list of Parametro label/value rows, and GetScalatura returns the IST/FST
' pair for a measure number.
Imports ZNET.DataRec
Imports ZNET.TestiNs

Namespace Moduli
''' <summary>
''' Register model for the layout with seven registers per channel; all channel arguments in this
''' class are 1-based (1..8).
''' </summary>
Public Class Z8AI
    Inherits Modulo

    ''' <summary>
    ''' Enum values are register indexes: the header registers occupy 0..12, so ISM1 is 13 and every
    ''' channel-indexed access below depends on this order.
    ''' </summary>
    Enum NReg
        MTYPEVERS = 0
        STATUS
        CH1NM
        CH2NM
        CH3NM
        CH4NM
        CH5NM
        CH6NM
        CH7NM
        CH8NM
        CAL
        SYSEPROM1
        SYSEPROM2
        ''' <summary>
        ''' Each channel block has seven registers, so channel n's ISM is at 13 + 7*(n-1); for
        ''' example, channel 3 gives 13 + 14 = 27 = ISM3.
        ''' </summary>
        ISM1            '    |
        FSM1            '    | Canale 1
        IST1            '    |
        FST1            '    |
        FLTVALUE1       '    |
        CHFLAGS1        '    |
        CALCOUNT1       '    |
        ISM2            '    |
        FSM2            '    | Canale 2
        IST2            '    |
        FST2            '    |
        FLTVALUE2       '    |
        CHFLAGS2        '    |
        CALCOUNT2       '    |
        ISM3            '    |
        FSM3            '    | Canale 3
        IST3            '    |
        FST3            '    |
        FLTVALUE3       '    |
        CHFLAGS3        '    |
        CALCOUNT3       '    |
        ISM4            '    |
        FSM4            '    | Canale 4
        IST4            '    |
        FST4            '    |
        FLTVALUE4       '    |
        CHFLAGS4        '    |
        CALCOUNT4       '    |
        ISM5            '    |
        FSM5            '    | Canale 5
        IST5            '    |
        FST5            '    |
        FLTVALUE5       '    |
        CHFLAGS5        '    |
        CALCOUNT5       '    |
        ISM6            '    |
        FSM6            '    | Canale 6
        IST6            '    |
        FST6            '    |
        FLTVALUE6       '    |
        CHFLAGS6        '    |
        CALCOUNT6       '    |
        ISM7            '    |
        FSM7            '    | Canale 7
        IST7            '    |
        FST7            '    |
        FLTVALUE7       '    |
        CHFLAGS7        '    |
        CALCOUNT7       '    |
        ISM8            '    |
        FSM8            '    | Canale 8
        IST8            '    |
        FST8            '    |
        FLTVALUE8       '    |
        CHFLAGS8        '    |
        CALCOUNT8       '    |
    End Enum

    ''' <summary>
    ''' Builds the printable settings: three communication rows, then per channel a blank separator
    ''' row, a heading row, five raw register values and seven flag descriptions.
    ''' </summary>
    Public Overrides Function ParametriStampa() As System.Collections.ArrayList
        ParametriStampa = New System.Collections.ArrayList

        ' BaudRate holds a code, not a rate, so IDToBaudrate turns it into the printable value.
        ParametriStampa.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
        ParametriStampa.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, IndirizzoReg.ToString))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.RitardoRispostaCar, RitardoComunicazione.ToString))

        Dim canale As Integer
        For canale = 1 To 8
            ParametriStampa.Add(New Parametro("", ""))
            ParametriStampa.Add(New Parametro(Landador.Testi.TestiComuni.Canale & " " & canale, ""))
            ' Adding 7*(canale-1) to a channel-1 enum value walks to the same register in channel
            ' canale's block; the same offset is used for the rows below.
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.ISM, Me.Registri(NReg.ISM1 + 7 * (canale - 1)).Valore.ToString))
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.FSM, Me.Registri(NReg.FSM1 + 7 * (canale - 1)).Valore.ToString))
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.IST, Me.Registri(NReg.IST1 + 7 * (canale - 1)).Valore.ToString))
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.FST, Me.Registri(NReg.FST1 + 7 * (canale - 1)).Valore.ToString))
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.FLTVALUE, Me.Registri(NReg.FLTVALUE1 + 7 * (canale - 1)).Valore.ToString))
            ' In VB CInt(True) is -1, so negating gives 1 and False stays 0; Math.Abs then leaves
            ' the 0/1 ID that GetNomeFromID looks up in the given language table.
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_Active, Math.Abs(-CInt(ACTIVE(canale)))))) ' la funzione di conversione non ha bool as argument
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_Mode, Math.Abs(-CInt(Me.Mode(canale)))))) ' la funzione di conversione non ha bool as argument
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_CM, Math.Abs(-CInt(CM(canale)))))) ' la funzione di conversione non ha bool as argument
            ' Prec is already a two-bit value 0..3, so it is passed without the Boolean
            ' conversion.
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.OPZIONI, GetNomeFromID(Config.TabLingua.Z8AI_Prec, Math.Abs(Prec(canale)))))
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_Diff, Math.Abs(-CInt(DIFF(canale)))))) ' la funzione di conversione non ha bool as argument
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_CMFLTEN, Math.Abs(-CInt(CMFLTEN(canale)))))) ' la funzione di conversione non ha bool as argument
            ParametriStampa.Add(New Parametro("", GetNomeFromID(Config.TabLingua.Z8AI_CMFLT, Math.Abs(-CInt(CMFLT(canale)))))) ' la funzione di conversione non ha bool as argument
        Next
        Return ParametriStampa
    End Function

    ''' <summary>
    ''' Returns the index of CAL (10) rather than STATUS (1).
    ''' </summary>
    Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.CAL
        End Get
    End Property

    ''' <summary>
    ''' The address is the high byte of SYSEPROM1, and the low byte of the same register carries
    ''' Parità.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.SYSEPROM1).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SYSEPROM1).HiByte = Value
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.SYSEPROM2).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SYSEPROM2).HiByte = Value
        End Set
    End Property

    ''' <summary>
    ''' Parity is the two low bits of SYSEPROM1's low byte; the setter keeps the upper six bits.
    ''' </summary>
    Property Parità() As Integer
        Get
            Return Registri(NReg.SYSEPROM1).LoByte Mod 4
        End Get
        Set(ByVal Value As Integer)
            ' RegEl keeps bits 2..7; for example, LoByte 29 with Value 2 gives RegEl 7 and writes
            ' 2 + 28 = 30. Value must be 0..3 or it carries into the kept bits.
            Dim RegEl As Integer = (Registri(NReg.SYSEPROM1).LoByte \ 4)
            Registri(NReg.SYSEPROM1).LoByte = (Value + RegEl * 4)
        End Set
    End Property

    ''' <summary>
    ''' Reply delay is the low byte of SYSEPROM2, which shares the register with BaudRate in the
    ''' high byte.
    ''' </summary>
    Property RitardoComunicazione() As Integer
        Get
            Return Registri(NReg.SYSEPROM2).LoByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SYSEPROM2).LoByte = Value
        End Set
    End Property


    ''' <summary>
    ''' Default indexer of the class; each channel accessor below checks i in 1..8 and addresses one
    ''' bit of that channel's CHFLAGS register, with Mode on bit 0.
    ''' </summary>
    Default Property Mode(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(0)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(0) = Value
        End Set
    End Property
    Property CM(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(1)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(1) = Value
        End Set
    End Property
    ''' <summary>
    ''' Precision occupies bits 2 and 3 of CHFLAGS, the only two-bit field in that register.
    ''' </summary>
    Property Prec(ByVal i As Integer) As Integer
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            ' The shift moves bits 2..3 down and the mask &H3 drops everything else, so any sign
            ' extension from CShort has no effect on the 0..3 result.
            Return (CShort(Registri(NReg.CHFLAGS1 + 7 * (i - 1)).Valore) >> 2) And &H3
        End Get
        Set(ByVal Value As Integer)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            ' Only the low two bits of Value survive, so 5 is stored as 1. &HFFF3S then clears
            ' bits 2..3 of the old value, so the addition acts as an OR; for example, flags &H81
            ' with Prec 3 become &H81 + 12 = &H8D.
            Value = ((Value And &H3) << 2)
            Dim tmp As Integer = (Registri(NReg.CHFLAGS1 + 7 * (i - 1)).Valore And &HFFF3S)

            Registri(NReg.CHFLAGS1 + 7 * (i - 1)).Valore = CType(tmp + Value, System.Int16)
        End Set
    End Property
    Property CMFLTEN(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(4)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(4) = Value
        End Set
    End Property

    Property CMFLT(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(5)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(5) = Value
        End Set
    End Property
    Property DIFF(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(6)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(6) = Value
        End Set
    End Property

    ''' <summary>
    ''' Bit 7 of CHFLAGS is the per-channel active flag, printed first among each channel's flag
    ''' rows in ParametriStampa.
    ''' </summary>
    Property ACTIVE(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.CHFLAGS1 + 7 * (i - 1))(7)
        End Get
        Set(ByVal Value As Boolean)
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Registri(NReg.CHFLAGS1 + 7 * (i - 1))(7) = Value
        End Set
    End Property

    ''' <summary>
    ''' Channel i's error is bit i-1 of STATUS, so channels 1..8 map to bits 0..7.
    ''' </summary>
    ReadOnly Property CMERR(ByVal i As Integer) As Boolean
        Get
            If i < 1 Or i > 8 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
            Return Registri(NReg.STATUS)(i - 1)
        End Get
    End Property
    ''' <summary>
    ''' Bit 15 of STATUS, outside the per-channel range 0..7.
    ''' </summary>
    ReadOnly Property ERRLAMP() As Boolean
        Get
            Return Registri(NReg.STATUS)(15)
        End Get
    End Property

    ''' <summary>
    ''' varNumber 2..9 coincides with the CH1NM..CH8NM register indexes, so it selects channel
    ''' varNumber-2 (0-based); any other number returns isOk False with both limits zero.
    ''' </summary>
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        If (varNumber < 2 Or varNumber >= 10) Then
            isOk = False
            valIS = 0
            valFS = 0
        Else
            ' Zero-based offset times the stride of 7; for example, varNumber 5 gives canale 3 and
            ' IST1 + 21 = 36 = IST4.
            Dim canale As Integer = varNumber - 2
            isOk = True
            valIS = Registri(NReg.IST1 + (canale * 7)).Valore
            valFS = Registri(NReg.FST1 + (canale * 7)).Valore
        End If
    End Sub

End Class


''' <summary>
''' Register model for the layout with six registers per channel and no CAL or CALCOUNT registers;
''' channel arguments here are 0-based (0..7), unlike Z8AI.
''' </summary>
Public Class Z8AI_1
    Inherits Modulo

    ''' <summary>
    ''' Without CAL, SYSTEM1 is index 10 and ISM1 is 12, and each channel block holds six registers,
    ''' so indexes do not match Z8AI's enum.
    ''' </summary>
    Enum NReg
        MACHINE_ID = 0          '/* Numero identificativo del modulo e versione del firmware */
        STATUS                 ' '/* Stato del modulo ingresso */
        CH1NM                   '/* Valore misurato dal Canale 1 A/D */
        CH2NM                  ' '/* Valore misurato dal Canale 2 A/D */
        CH3NM                  ' '/* Valore misurato dal Canale 3 A/D */
        CH4NM                  ' '/* Valore misurato dal Canale 4 A/D */
        CH5NM                  ' '/* Valore misurato dal Canale 5 A/D */
        CH6NM                   '/* Valore misurato dal Canale 6 A/D */
        CH7NM                   '/* Valore misurato dal Canale 7 A/D */
        CH8NM                   '/* Valore misurato dal Canale 8 A/D */
        SYSTEM1             '    '/* Indirizzo e Parity memorizzati in EEPROM */
        SYSTEM2               '  '/* Baud rate in EEPROM */
        ISM1                     '/* Inizio Scala Misure Canale 1 */
        FSM1                    '/* Fine Scala Misure Canale 1 */
        IST1                  '  '/* Inizio Scala Trimmer Canale 1 */
        FST1                 ' ' '/* Fine Scala Trimmer Canale 1 */
        FLT_VALUE1          '   '/* Valore di fault Canale 1 */
        FLAGS1               '  '/* Parametri di ingresso e uscita Canale 1 */
        ISM2                  ' '/* Inizio Scala Misure Canale 2 */
        FSM2                '   '/* Fine Scala Misure Canale 2 */
        IST2             '      '/* Inizio Scala Trimmer Canale 2 */
        FST2               '    '/* Fine Scala Trimmer Canale 2 */
        FLT_VALUE2           '  '/* Valore di fault Canale 2 */
        FLAGS2                   '/* Parametri di ingresso e uscita Canale 2 */
        ISM3             '      '/* Inizio Scala Misure Canale 3 */
        FSM3             '      '/* Fine Scala Misure Canale 3 */
        IST3           '        '/* Inizio Scala Trimmer Canale 3 */
        FST3        '           '/* Fine Scala Trimmer Canale 3 */
        FLT_VALUE3  '           '/* Valore di fault Canale 3 */
        FLAGS3      '           '/* Parametri di ingresso e uscita Canale 3 */
        ISM4                '   '/* Inizio Scala Misure Canale 4 */
        FSM4              '     '/* Fine Scala Misure Canale 4 */
        IST4           '        '/* Inizio Scala Trimmer Canale 4 */
        FST4              '     '/* Fine Scala Trimmer Canale 4 */
        FLT_VALUE4           '  '/* Valore di fault Canale 4 */
        FLAGS4             '    '/* Parametri di ingresso e uscita Canale 4 */
        ISM5              '     '/* Inizio Scala Misure Canale 5 */
        FSM5               '    '/* Fine Scala Misure Canale 5 */
        IST5           '        '/* Inizio Scala Trimmer Canale 5 */
        FST5                 ' ' '/* Fine Scala Trimmer Canale 5 */
        FLT_VALUE5        '     '/* Valore di fault Canale 5 */
        FLAGS5      '           '/* Parametri di ingresso e uscita Canale 5 */
        ISM6               '    '/* Inizio Scala Misure Canale 6 */
        FSM6          '         '/* Fine Scala Misure Canale 6 */
        IST6             '      '/* Inizio Scala Trimmer Canale 6 */
        FST6        '           '/* Fine Scala Trimmer Canale 6 */
        FLT_VALUE6         '    '/* Valore di fault Canale 6 */
        FLAGS6                  ''/* Parametri di ingresso e uscita Canale 6 */
        ISM7               '    '/* Inizio Scala Misure Canale 7 */
        FSM7            '        '/* Fine Scala Misure Canale 7 */
        IST7           '        '/* Inizio Scala Trimmer Canale 7 */
        FST7         '          '/* Fine Scala Trimmer Canale 7 */
        FLT_VALUE7      '       '/* Valore di fault Canale 7 */
        FLAGS7         '        '/* Parametri di ingresso e uscita Canale 7 */
        ISM8            '       '/* Inizio Scala Misure Canale 8 */
        FSM8         '          '/* Fine Scala Misure Canale 8 */
        IST8          '         '/* Inizio Scala Trimmer Canale 8 */
        FST8             '      '/* Fine Scala Trimmer Canale 8 */
        FLT_VALUE8     '        '/* Valore di fault Canale 8 */
        FLAGS8     '            '/* Parametri di ingresso e uscita Canale 8 */

    End Enum

    Public Const MIN_mV As Integer = -10000
    Public Const MAX_mV As Integer = 10000
    Public Const MIN_uA As Integer = 0
    Public Const MAX_uA As Integer = 20000

    ''' <summary>
    ''' Matches the 0..7 range enforced by checkChannel.
    ''' </summary>
    Public Const CHANNEL_NUMBER As Integer = 8

    ''' <summary>
    ''' The reply delay is the low byte of SYSTEM2; Value is narrowed to Byte, so it must fit
    ''' 0..255.
    ''' </summary>
    Property RitardoComunicazione() As Integer
        Get
            Return Me.Registri(NReg.SYSTEM2).LoByte
        End Get
        Set(ByVal Value As Integer)
            Me.Registri(NReg.SYSTEM2).LoByte = CType(Value, Byte)
        End Set
    End Property

    ''' <summary>
    ''' Same layout as Z8AI.Parità: bits 0..1 of SYSTEM1's low byte, with the upper six bits kept
    ''' and Value expected in 0..3.
    ''' </summary>
    Property Parity() As Integer
        Get
            Return Me.Registri(NReg.SYSTEM1).LoByte Mod 4
        End Get
        Set(ByVal Value As Integer)
            Dim tmpref As Integer = (Me.Registri(NReg.SYSTEM1).LoByte \ 4)
            Me.Registri(NReg.SYSTEM1).LoByte = Value + tmpref * 4
        End Set
    End Property

    ''' <summary>
    ''' Default indexer returning raw bit i of STATUS; unlike the channel accessors it does no range
    ''' check.
    ''' </summary>
    Default ReadOnly Property StatusError(ByVal i As Integer) As Boolean
        Get
            Return Registri(NReg.STATUS)(i)
        End Get
    End Property

    ''' <summary>
    ''' No Return statement: VB returns the value assigned to the function name, so callers get
    ''' these two rows only.
    ''' </summary>
    Public Overrides Function ParametriStampa() As System.Collections.ArrayList
        ParametriStampa = New System.Collections.ArrayList
        ParametriStampa.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
        ParametriStampa.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, IndirizzoReg.ToString))

    End Function

    ''' <summary>
    ''' STATUS is index 1 in this layout.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.STATUS
        End Get
    End Property

    ''' <summary>
    ''' Address and parity share SYSTEM1, with the address in the high byte; as with the delay,
    ''' Value is narrowed to Byte.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.SYSTEM1).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SYSTEM1).HiByte = CType(Value, Byte)
        End Set
    End Property

    ''' <summary>
    ''' Baud code and reply delay share SYSTEM2, with the baud code in the high byte.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.SYSTEM2).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SYSTEM2).HiByte = CType(Value, Byte)
        End Set
    End Property

    ''' <summary>
    ''' Bit 7 of channel i's FLAGS register; with i 0-based, i = 2 gives FLAGS1 + 12 = 29 = FLAGS3.
    ''' </summary>
    Property ChActive(ByVal i As Integer) As Boolean
        Get
            checkChannel(i)
            Return Me.Registri(NReg.FLAGS1 + 6 * i)(7)
        End Get
        Set(ByVal Value As Boolean)
            checkChannel(i)
            Me.Registri(NReg.FLAGS1 + 6 * i)(7) = Value
        End Set
    End Property
    ''' <summary>
    ''' Bit 0 of the channel's FLAGS register.
    ''' </summary>
    Property ChIsCurrent(ByVal i As Integer) As Boolean
        Get
            checkChannel(i)
            Return Me.Registri(NReg.FLAGS1 + 6 * i)(0)
        End Get
        Set(ByVal Value As Boolean)
            checkChannel(i)
            Me.Registri(NReg.FLAGS1 + 6 * i)(0) = Value
        End Set
    End Property
    ''' <summary>
    ''' Two-bit field in bits 2..3 of FLAGS, read the same way as Z8AI.Prec.
    ''' </summary>
    Property TempoMisura(ByVal i As Integer) As Integer
        Get
            checkChannel(i)
            Return (CShort(Me.Registri(NReg.FLAGS1 + 6 * i).Valore) >> 2) And &H3
        End Get
        Set(ByVal Value As Integer)
            ' Each bit is written separately: 1 sets bit 2, 2 sets bit 3, 3 sets both, and 0 or
            ' any value outside 0..3 clears both, so 4 reads back as 0.
            checkChannel(i)
            Me.Registri(NReg.FLAGS1 + 6 * i)(2) = (Value = 1 Or Value = 3)
            Me.Registri(NReg.FLAGS1 + 6 * i)(3) = (Value = 2 Or Value = 3)
        End Set
    End Property

    ''' <summary>
    ''' ISM, FSM, IST and FST each index the channel block with stride 6 from their channel-1
    ''' register.
    ''' </summary>
    Property ISM(ByVal i As Integer) As Int16
        Get
            checkChannel(i)
            Return Me.Registri(NReg.ISM1 + 6 * i).Valore
        End Get
        Set(ByVal Value As Int16)
            checkChannel(i)
            Me.Registri(NReg.ISM1 + 6 * i).Valore = Value
        End Set
    End Property
    Property FSM(ByVal i As Integer) As Int16
        Get
            checkChannel(i)
            Return Me.Registri(NReg.FSM1 + 6 * i).Valore
        End Get
        Set(ByVal Value As Int16)
            checkChannel(i)
            Me.Registri(NReg.FSM1 + 6 * i).Valore = Value
        End Set
    End Property
    Property IST(ByVal i As Integer) As Int16
        Get
            checkChannel(i)
            Return Me.Registri(NReg.IST1 + 6 * i).Valore
        End Get
        Set(ByVal Value As Int16)
            checkChannel(i)
            Me.Registri(NReg.IST1 + 6 * i).Valore = Value
        End Set
    End Property
    Property FST(ByVal i As Integer) As Int16
        Get
            checkChannel(i)
            Return Me.Registri(NReg.FST1 + 6 * i).Valore
        End Get
        Set(ByVal Value As Int16)
            checkChannel(i)
            Me.Registri(NReg.FST1 + 6 * i).Valore = Value
        End Set
    End Property

    ''' <summary>
    ''' The measured values are contiguous registers 2..9, so the channel offset is added without a
    ''' stride.
    ''' </summary>
    Property Measure(ByVal i As Integer) As Int16
        Get
            checkChannel(i)
            Return Me.Registri(NReg.CH1NM + i).Valore
        End Get
        Set(ByVal Value As Int16)
            checkChannel(i)
            Me.Registri(NReg.CH1NM + i).Valore = Value
        End Set
    End Property
    ''' <summary>
    ''' Shared guard for every 0-based channel accessor in this class; it throws for anything
    ''' outside 0..7.
    ''' </summary>
    Private Sub checkChannel(ByVal i As Integer)
        If i < 0 Or i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    ''' <summary>
    ''' Same contract as Z8AI.GetScalatura (varNumber 2..9, matching CH1NM..CH8NM) but with this
    ''' layout's stride of 6.
    ''' </summary>
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        If (varNumber < 2 Or varNumber >= 10) Then
            isOk = False
            valIS = 0
            valFS = 0
        Else
            ' For example, varNumber 3 gives canale 1 and IST1 + 6 = 20 = IST2.
            Dim canale As Integer = varNumber - 2
            isOk = True
            valIS = Registri(NReg.IST1 + (canale * 6)).Valore
            valFS = Registri(NReg.FST1 + (canale * 6)).Valore
        End If
    End Sub

End Class

''' <summary>
''' Register model for the module with three output values and eight registers, one of which packs
''' its configuration flags.
''' </summary>
Public Class Z3AO
    Inherits Modulo

    ''' <summary>
    ''' BAUDR packs both the baud code and the address, and EPRFLG is a bit field addressed through
    ''' the EPRFLG enum.
    ''' </summary>
    Enum NReg
        MTYPEVERS = 0       '    |
        BAUDR               '    |
        TIMEOUT             '    |
        EPRFLG              '    | DATI in EEPROM
        OUTCH1              '    | OUT VAL. CH 1
        OUTCH2              '    | OUT VAL. CH 2
        OUTCH3              '    | OUT VAL. CH 3
        STATUS              '    |------------> read only
    End Enum

    ''' <summary>
    ''' Values are bit positions inside the EPRFLG register: 2..4, then 6..11, with bits 0, 1 and 5
    ''' left unnamed.
    ''' </summary>
    Enum EPRFLG
        RitardoRisposta = 2
        ParitàAttiva
        ParitàDispari
        ResetTimer = 6
        AttivazioneSicurezza
        Ch1_4mA
        Ch2_4mA
        Ch3_4mA
        Ch1_20mA
    End Enum

    ''' <summary>
    ''' Default indexer reading or writing one EPRFLG bit, using the enum value as the bit number.
    ''' </summary>
    Default Property Flag(ByVal f As EPRFLG) As Boolean
        Get
            Return Registri(NReg.EPRFLG)(f)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.EPRFLG)(f) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns through the function name as well; Ch1 gets both range flags while outputs 2 and 3
    ''' only get the start-of-scale flag.
    ''' </summary>
    Public Overrides Function ParametriStampa() As System.Collections.ArrayList
        ParametriStampa = New System.Collections.ArrayList

        ParametriStampa.Add(New Parametro("Baud Rate", IDToBaudrate(Me.BaudRate).ToString))
        ParametriStampa.Add(New Parametro(Landador.Testi.TestiComuni.Indirizzo, IndirizzoReg.ToString))

        ' The / operator divides as a floating-point number, so a register value of 25 prints as
        ' 2.5, formatted by the current culture.
        ParametriStampa.Add(New Parametro("Timeout (sec)", (Registri(NReg.TIMEOUT).Valore / 10).ToString))
        ' Flags print through Boolean.ToString, giving True or False rather than a localized text.
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.RitardoRisposta, Flag(EPRFLG.RitardoRisposta).ToString))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.ResetTimeoutScritture, Flag(EPRFLG.ResetTimer).ToString))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.AttivazioneSicurezza, Flag(EPRFLG.AttivazioneSicurezza).ToString))

        ParametriStampa.Add(New Parametro("", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.Uscita & " 1", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.ValoreDefault, Registri(NReg.OUTCH1).Valore.ToString))
        ' Ch1_4mA (bit 8) chooses the start-of-scale text and Ch1_20mA (bit 11) the full-scale
        ' text; both apply only to output 1.
        If Flag(EPRFLG.Ch1_4mA) Then
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "4mA (1 o 2V)"))
        Else
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "0mA (0V)"))
        End If
        If Flag(EPRFLG.Ch1_20mA) Then
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.FondoScala, "20mA (10V)"))
        Else
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.FondoScala, "10mA (5V)"))
        End If

        ParametriStampa.Add(New Parametro("", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.Uscita & " 2", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.ValoreDefault, Registri(NReg.OUTCH2).Valore.ToString))
        ' Outputs 2 and 3 use bits 9 and 10 for the start of scale and have no full-scale row.
        If Flag(EPRFLG.Ch2_4mA) Then
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "4mA"))
        Else
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "0mA"))
        End If

        ParametriStampa.Add(New Parametro("", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.Uscita & " 3", ""))
        ParametriStampa.Add(New Parametro(TestiLoc.Moduli.ValoreDefault, Registri(NReg.OUTCH3).Valore.ToString))
        If Flag(EPRFLG.Ch3_4mA) Then
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "4mA"))
        Else
            ParametriStampa.Add(New Parametro(TestiLoc.Moduli.InizioScala, "0mA"))
        End If


    End Function

    ''' <summary>
    ''' STATUS is the last register, index 7.
    ''' </summary>
    Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.STATUS
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other two classes, the address is the low byte of BAUDR, and the baud code is its
    ''' high byte.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.BAUDR).LoByte = Value
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.BAUDR).HiByte = Value
        End Set
    End Property

    ''' <summary>
    ''' EEPROM and programming errors are bits 2 and 3 of STATUS.
    ''' </summary>
    ReadOnly Property StatusErrEEPROM() As Boolean
        Get
            Return Registri(NReg.STATUS)(2)
        End Get
    End Property
    ReadOnly Property StatusErrProgrammazione() As Boolean
        Get
            Return Registri(NReg.STATUS)(3)
        End Get
    End Property
End Class

End Namespace
