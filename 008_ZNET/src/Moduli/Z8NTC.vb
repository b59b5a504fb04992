Imports Landador.Utils.Converter
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Moduli
''' <summary>
''' Classe per gestire gli attributi del modulo Z8NTC
''' </summary>
''' <remarks></remarks>
Public Class Z8NTC
    Inherits Modulo


    'Comando AZZERAMENTO
    Public Const CMD_RESET As UShort = &HC1A0US

    ''' <summary>
    ''' Fixes the valid channel indexes 0 to 7 and the offset of the upper-limit bits in
    ''' MEAS_LIMIT_ERRORS.
    ''' </summary>
    Public Const CHANNEL_NUMBER As Integer = 8

    Private mWriteType As WriteTypeEnum
    Public Property WriteType() As WriteTypeEnum
        Get
            Return mWriteType
        End Get
        Set(ByVal value As WriteTypeEnum)
            mWriteType = value
        End Set
    End Property

    ''' <summary>
    ''' Valid indexes are 0 to CHANNEL_NUMBER - 1. Anything else throws a plain Exception, not
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub checkChannelNumber(ByVal i As Integer)
        If i < 0 OrElse i > CHANNEL_NUMBER - 1 Then
            Throw New Exception("Canale sbagliato!")
        End If
    End Sub

    Public Enum WriteTypeEnum
        FuturoComando
    End Enum

    ''' <summary>
    ''' Enumeration delle configurazioni dei canali
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum NReg
        ''' <summary>
        ''' Members are register indexes into Registri, numbered from 0 in declaration order. The
        ''' trailing comments must stay in step with that order.
        ''' </summary>
        MACHINE_ID           '0      (sola lettura)
        FW_CODE              '1      (sola lettura)
        COMMAND              '2      (sola scrittura)

        ''' <summary>
        ''' Six registers per channel: A, B and C, each high then low. Channel i's block starts at
        ''' CH1_COEF_A_H + i * 6, e.g. CH1_COEF_B_L (6) + 2 * 6 = 18 (CH3_COEF_B_L). Adding or
        ''' removing a member shifts every later index.
        ''' </summary>
        CH1_COEF_A_H         '3
        CH1_COEF_A_L         '4
        CH1_COEF_B_H         '5
        CH1_COEF_B_L         '6
        CH1_COEF_C_H         '7
        CH1_COEF_C_L         '8

        CH2_COEF_A_H         '9
        CH2_COEF_A_L         '10
        CH2_COEF_B_H         '11
        CH2_COEF_B_L         '12
        CH2_COEF_C_H         '13
        CH2_COEF_C_L         '14

        CH3_COEF_A_H         '15
        CH3_COEF_A_L         '16
        CH3_COEF_B_H         '17
        CH3_COEF_B_L         '18
        CH3_COEF_C_H         '19
        CH3_COEF_C_L         '20

        CH4_COEF_A_H         '21
        CH4_COEF_A_L         '22
        CH4_COEF_B_H         '23
        CH4_COEF_B_L         '24
        CH4_COEF_C_H         '25
        CH4_COEF_C_L         '26

        CH5_COEF_A_H         '27
        CH5_COEF_A_L         '28
        CH5_COEF_B_H         '29
        CH5_COEF_B_L         '30
        CH5_COEF_C_H         '31
        CH5_COEF_C_L         '32

        CH6_COEF_A_H         '33
        CH6_COEF_A_L         '34
        CH6_COEF_B_H         '35
        CH6_COEF_B_L         '36
        CH6_COEF_C_H         '37
        CH6_COEF_C_L         '38

        CH7_COEF_A_H         '39
        CH7_COEF_A_L         '40
        CH7_COEF_B_H         '41
        CH7_COEF_B_L         '42
        CH7_COEF_C_H         '43
        CH7_COEF_C_L         '44

        CH8_COEF_A_H         '45
        CH8_COEF_A_L         '46
        CH8_COEF_B_H         '47
        CH8_COEF_B_L         '48
        CH8_COEF_C_H         '49
        CH8_COEF_C_L         '50

        CH1_RANGE_CONF       '51
        CH2_RANGE_CONF       '52
        CH3_RANGE_CONF       '53
        CH4_RANGE_CONF       '54
        CH5_RANGE_CONF       '55
        CH6_RANGE_CONF       '56
        CH7_RANGE_CONF       '57
        CH8_RANGE_CONF       '58

        GENERAL_CONF         '59
        RS485_BAUDR          '60
        RS485_ADDR           '61

        ''' <summary>
        ''' Two registers per channel. Channel i's float pair starts at CH1_MEAS_FP_H + i * 2, e.g.
        ''' i = 3 gives 62 + 6 = 68 (CH4_MEAS_FP_H). The integer block at 79 uses the same stride.
        ''' </summary>
        CH1_MEAS_FP_H        '62
        CH1_MEAS_FP_L        '63
        CH2_MEAS_FP_H        '64
        CH2_MEAS_FP_L        '65
        CH3_MEAS_FP_H        '66
        CH3_MEAS_FP_L        '67
        CH4_MEAS_FP_H        '68
        CH4_MEAS_FP_L        '69
        CH5_MEAS_FP_H        '70
        CH5_MEAS_FP_L        '71
        CH6_MEAS_FP_H        '72
        CH6_MEAS_FP_L        '73
        CH7_MEAS_FP_H        '74
        CH7_MEAS_FP_L        '75
        CH8_MEAS_FP_H        '76
        CH8_MEAS_FP_L        '77
        ''' <summary>
        ''' One register of flags. Bit i is the lower-limit error of channel i; bit i +
        ''' CHANNEL_NUMBER (bits 8 to 15) is its upper-limit error.
        ''' </summary>
        MEAS_LIMIT_ERRORS    '78

        CH1_MEAS_INT_H       '79
        CH1_MEAS_INT_L       '80
        CH2_MEAS_INT_H       '81
        CH2_MEAS_INT_L       '82
        CH3_MEAS_INT_H       '83
        CH3_MEAS_INT_L       '84
        CH4_MEAS_INT_H       '85
        CH4_MEAS_INT_L       '86
        CH5_MEAS_INT_H       '87
        CH5_MEAS_INT_L       '88
        CH6_MEAS_INT_H       '89
        CH6_MEAS_INT_L       '90
        CH7_MEAS_INT_H       '91
        CH7_MEAS_INT_L       '92
        CH8_MEAS_INT_H       '93
        CH8_MEAS_INT_L       '94
    End Enum


#Region "Metodi e Proprieta'"

    ''' <summary>
    ''' [GET] Verifica se il canale i e' sotto il limite inferiore dell'ADC
    ''' </summary>
    ''' <param name="i"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property AdcUnderLowerLimit(ByVal i As Integer) As Boolean
        Get
            ' Reads the same bit as NTCLowerError(i); i is used directly as the bit index.
            Return Registri(NReg.MEAS_LIMIT_ERRORS)(i)
        End Get
    End Property

    ''' <summary>
    ''' [GET] Verifica se il canale i e' sopra il limite superiore dell'ADC
    ''' </summary>
    ''' <param name="i"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdcOverUpperLimit(ByVal i As Integer) As Boolean
        Get
            ' Bit i + 8, the same bit NTCHigherError(i) reads.
            Return Registri(NReg.MEAS_LIMIT_ERRORS)(i + CHANNEL_NUMBER)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - [SET] Stato del registro
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the index of the COMMAND register, not its content.
            Return NReg.COMMAND
        End Get
    End Property

    ''' <summary>
    ''' [GET] [SET] Indirizzo di rete
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address takes the whole RS485_ADDR register, not one byte of it.
            Return Registri(NReg.RS485_ADDR).Valore
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.RS485_ADDR).Valore = value
        End Set
    End Property


#Region "Configurazione generale"

    Public Property IsParityActive() As Boolean
        Get
            ' Bit 6 of GENERAL_CONF switches parity on; bit 7 (Parity) is the separate parity
            ' selector.
            Return Registri(NReg.GENERAL_CONF)(6)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.GENERAL_CONF)(6) = Value
        End Set
    End Property

    Public Property Parity() As Boolean
        Get
            Return Registri(NReg.GENERAL_CONF)(7)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.GENERAL_CONF)(7) = Value
        End Set
    End Property

    ''' <summary>
    ''' [GET] [SET] Velocit&agrave; di trasmissione della linea seriale.<br></br>
    ''' 0 : 1200bps<br></br>
    ''' 1 : 2400bps<br></br>
    ''' 2 : 4800bps(default)<br></br>
    ''' 3 : 9600bps<br></br>
    ''' 4 : 19200bps<br></br>
    ''' 5 : 38400bps<br></br>
    ''' 6 : 57600bps<br></br>
    ''' 7 : 115200bps<br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overrides Property BaudRate() As Integer
        Get
            ' Holds the rate code 0 to 7 listed above, not a bit rate.
            Return Registri(NReg.RS485_BAUDR).Valore
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.RS485_BAUDR).Valore = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Bit di stop in comunicazione RS485
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property StopBit() As Integer
        Get
            ' Stored as the single bit 8 of GENERAL_CONF.
            Return CType(Registri(NReg.GENERAL_CONF)(8), Integer)
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.GENERAL_CONF)(8) = value
        End Set
    End Property

    ''' <summary>
    ''' Verifica se il canale i ha un errore (Lower NTC limit error)
    ''' </summary>
    ''' <param name="i"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NTCLowerError(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            Return Registri(NReg.MEAS_LIMIT_ERRORS)(i)
        End Get
    End Property

    ''' <summary>
    ''' Verifica se il canale i ha un errore (Higher NTC limit error)
    ''' </summary>
    ''' <param name="i"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NTCHigherError(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            Return Registri(NReg.MEAS_LIMIT_ERRORS)(i + CHANNEL_NUMBER)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci la modalita' di misura<br></br>
    ''' 0 : Intero 16bit<br></br>
    ''' 1 : Reale 32bit<br></br>
    ''' 2 : ADC a 16bit<br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MeasureType() As Integer
        Get
            ' Two-bit code with bit 3 high and bit 2 low. Math.Abs turns a set bit into 1 in case
            ' it converts to -1, as a VB Boolean True does. Example: bit 3 set and bit 2 clear
            ' gives 2 (ADC 16bit).
            Return Math.Abs(CType(Registri(NReg.GENERAL_CONF)(3), Integer)) * 2 + Math.Abs(CType(Registri(NReg.GENERAL_CONF)(2), Integer))
        End Get
        Set(ByVal Value As Integer)
            ' Splits the code over the two bits, e.g. 1 gives bit 3 = 0 and bit 2 = 1. Only codes
            ' 0 to 3 fit in two bits.
            Registri(NReg.GENERAL_CONF)(3) = Value \ 2
            Registri(NReg.GENERAL_CONF)(2) = Value Mod 2
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Imposta la tipiologia del filtro<br></br>
    ''' 0 : filtro disabilitato<br></br>
    ''' 1 : filtro di classe U<br></br>
    ''' 2 : filtro di classe V<br></br>
    ''' 3: filtro di classe W<br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FilterType() As Integer
        Get
            ' Same two-bit encoding as MeasureType, on bit 5 (high) and bit 4 (low). Example: 3
            ' (class W) sets both.
            Return Math.Abs(CType(Registri(NReg.GENERAL_CONF)(5), Integer)) * 2 + Math.Abs(CType(Registri(NReg.GENERAL_CONF)(4), Integer))
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.GENERAL_CONF)(5) = Value \ 2
            Registri(NReg.GENERAL_CONF)(4) = Value Mod 2
        End Set
    End Property



    ''' <summary>
    ''' [GET] - [SET] Abilita il Dynamic Filter<br></br>
    ''' Questa funzione consente, al cambiamento di 0.2C o 0.2% della misura, di riportare il filtro
    ''' al valore definito dagli utenti, aumentando di conseguenza la frequenza di acquisizione del canale
    ''' allo scopo di tenere sotto controllo le variazioni repentine.<br></br>
    ''' La velocità di aggiornamento è di 4 cicli per i canali 1 e 2 e di 8 cicli per i rimanenti 6.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsDinamicFilterEnabled() As Boolean
        Get
            ' Bit 9 of GENERAL_CONF.
            Return Registri(NReg.GENERAL_CONF)(9)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.GENERAL_CONF)(9) = Value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci l'ordine dei byte in Small Endian<br></br>
    ''' <b>true</b> : ordine L(Lo) - L(Hi) - L(Hi) - L(Lo)<br></br>
    ''' <b>false(default)</b> : ordine L(Hi) - L(Lo) - L(Lo) - L(Hi)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsLittleEndianOrder() As Boolean
        Get
            ' Bit 1 of GENERAL_CONF. Only the measure properties consult it; the coefficient
            ' properties always pass the _L register as the low word.
            Return Registri(NReg.GENERAL_CONF)(1)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.GENERAL_CONF)(1) = Value
        End Set
    End Property

#End Region

#Region "Configurazione canali"

    ''' <summary>
    ''' [GET] - [SET] Imposta gli elementi del canale ADC in formato Reale<br />
    ''' <b>Range di valori</b> : [0, +16777215]<br />
    ''' <b>i</b> : da [0 a 7]
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FloatingPointChannelCoefficientA(ByVal i As Integer) As Single
        Get
            checkChannelNumber(i)
            ' Coefficients always pass _L as the low word and _H as the high word, whatever
            ' IsLittleEndianOrder says.
            Return Shorts_To_Single(Registri(NReg.CH1_COEF_A_L + i * 6).Valore, Registri(NReg.CH1_COEF_A_H + i * 6).Valore)
        End Get
        Set(ByVal value As Single)
            ' Uses the same per-channel stride of 6 as the getter; LoShort goes to _L and HiShort
            ' to _H.
            Registri(NReg.CH1_COEF_A_L + i * 6).Valore = LoShort(value)
            Registri(NReg.CH1_COEF_A_H + i * 6).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Imposta gli elementi del canale ADC in formato Reale<br />
    ''' <b>Range di valori</b> : [0, +16777215]<br />
    ''' <b>i</b> : da [0 a 7]
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FloatingPointChannelCoefficientB(ByVal i As Integer) As Single
        Get
            checkChannelNumber(i)
            Return Shorts_To_Single(Registri(NReg.CH1_COEF_B_L + i * 6).Valore, Registri(NReg.CH1_COEF_B_H + i * 6).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.CH1_COEF_B_L + i * 6).Valore = LoShort(value)
            Registri(NReg.CH1_COEF_B_H + i * 6).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Imposta gli elementi del canale ADC in formato Reale<br />
    ''' <b>Range di valori</b> : [0, +16777215]<br />
    ''' <b>i</b> : da [0 a 7]
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FloatingPointChannelCoefficientC(ByVal i As Integer) As Single
        Get
            checkChannelNumber(i)
            Return Shorts_To_Single(Registri(NReg.CH1_COEF_C_L + i * 6).Valore, Registri(NReg.CH1_COEF_C_H + i * 6).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.CH1_COEF_C_L + i * 6).Valore = LoShort(value)
            Registri(NReg.CH1_COEF_C_H + i * 6).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Ottieni la configurazione del canale ADC<br />
    ''' <b>i</b> : da [0 a 7]
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ChannelRangeConfiguration(ByVal i As Integer) As Short
        Get
            checkChannelNumber(i)
            ' One register per channel, so channel i is CH1_RANGE_CONF + i.
            Return Registri(NReg.CH1_RANGE_CONF + i).Valore
        End Get
        Set(ByVal value As Short)
            checkChannelNumber(i)
            Registri(NReg.CH1_RANGE_CONF + i).Valore = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] Leggi la misura in formato Floating Point del canale i<br />
    ''' <b>Range di valori</b> : [0, +16777215]<br />
    ''' <b>i</b> : da [0 a 7]<br />
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FloatingPointChannelMeasure(ByVal i As Integer) As Single
        Get
            checkChannelNumber(i)
            Dim result As Single

            ' With IsLittleEndianOrder set, the _H register is passed as the low word and _L as
            ' the high word; otherwise _L is low and _H is high. The flag comes from the cached
            ' GENERAL_CONF, so that register must be read before the measure registers are
            ' decoded.
            If (IsLittleEndianOrder) Then
                'Ordine LoHiHi LoHiLo
                result = Shorts_To_Single(Registri(NReg.CH1_MEAS_FP_H + i * 2).Valore, Registri(NReg.CH1_MEAS_FP_L + i * 2).Valore)
            Else
                'Ordine HiLoLoHi
                result = Shorts_To_Single(Registri(NReg.CH1_MEAS_FP_L + i * 2).Valore, Registri(NReg.CH1_MEAS_FP_H + i * 2).Valore)
            End If

            Return result
        End Get
    End Property

    ''' <summary>
    ''' [GET] Leggi la misura in formato Integer del canale i<br />
    ''' <b>Range di valori</b> : [0, +65535]<br />
    ''' <b>i</b> : da [0 a 7]<br />
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IntegerChannelMeasure(ByVal i As Integer) As Integer
        Get
            checkChannelNumber(i)
            Dim result As Integer

            ' Same word-order rule as FloatingPointChannelMeasure, applied to the integer block at
            ' CH1_MEAS_INT_H + i * 2.
            If (IsLittleEndianOrder) Then
                'Ordine LoHiHi LoHiLo
                result = Shorts_To_Integer(Registri(NReg.CH1_MEAS_INT_H + i * 2).Valore, Registri(NReg.CH1_MEAS_INT_L + i * 2).Valore)
            Else
                'Ordine HiLoLoHi
                result = Shorts_To_Integer(Registri(NReg.CH1_MEAS_INT_L + i * 2).Valore, Registri(NReg.CH1_MEAS_INT_H + i * 2).Valore)
            End If

            Return result
        End Get
    End Property


#End Region

#End Region
    Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
        If (ini IsNot Nothing) Then
            With ini
                Dim sezione As String = .Sezione
                .Sezione = sezione
            End With
        End If
    End Sub

    Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
        If (ini IsNot Nothing) Then
            With ini
                Dim sezione As String = .Sezione
                .Sezione = sezione
            End With
        End If
    End Sub

    ''' <summary>
    ''' ini must not be Nothing, because ini.Sezione is assigned here before readFromIni's own
    ''' Nothing check. The base class loads first, then the section is selected again for this
    ''' module's values.
    ''' </summary>
    Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        MyBase.Carica(ini, sezione)
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub

    ''' <summary>
    ''' Same order as Carica: base values are written first, then the section is selected again. ini
    ''' must not be Nothing.
    ''' </summary>
    Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub
End Class
End Namespace
