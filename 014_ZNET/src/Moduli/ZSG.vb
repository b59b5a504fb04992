' Two device modules, ZSG and Z8TC, both derived from Modulo, present a device's register table
' (Registri) as typed .NET properties. Each property reads or writes one piece of a register
' entry: the whole 16-bit value, its high or low byte, a bit mask, or single bits picked by index.
' Single-precision values span an _H/_L register pair; getters rebuild them with Shorts_To_Single,
' and setters split them back with LoShort and HiShort. Configuration load and save go through the
' Modulo base class, and each class then leaves the INI object on the section it was given.
Imports ZNet.Connessione
Imports Landador.Configurazione
Imports Landador.Utils
Imports ZNet.Moduli.Costanti
Imports ZNet.Utils

Namespace Moduli
    ''' <summary>
    ''' Module that maps a register table of 30 entries, indexed by NReg, onto settings, float
    ''' quantities, status flags and DIP-switch bits.
    ''' </summary>
    Public Class ZSG
        Inherits Modulo

#Region " Enumeratori "

        Enum Mode
            PesoCampione
            Fabbrica
        End Enum

        ''' <summary>
        ''' Indices into Registri. The trailing comments give each member's implicit value. Each
        ''' float quantity uses an _H/_L pair in which the _H register has the lower index.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID          ' 0
            FW_CODE             ' 1
            HW_REL              ' 2
            ADDR                ' 3
            BAUDR               ' 4
            SENSE_RATIO_FL_H    ' 5
            SENSE_RATIO_FL_L    ' 6
            FONDO_SCALA_FL_H    ' 7
            FONDO_SCALA_FL_L    ' 8
            PESO_NOTO_FL_H      ' 9
            PESO_NOTO_FL_L      '10 
            MAXOUT_FL_H         '11
            MAXOUT_FL_L         '12
            MINOUT_FL_H         '13
            MINOUT_FL_L         '14
            THRES_FL_H          '15
            THRES_FL_L          '16
            D_PESO_FL_H         '17
            D_PESO_FL_L         '18
            D_TIME              '19
            DIGITAL_OUT_TYPE    '20
            CONFIG_FREQ_REJ     '21
            NR_CAMPIONI_TARE    '22
            ADC_VAL             '23
            PESATA              '24
            PESATA_FL_H         '25
            PESATA_FL_L         '26
            STATUS              '27
            DIP_SWITCH          '28
            COMMAND             '29
        End Enum

#End Region

#Region " Proprieta' "

#Region " Proprieta' base "
        ''' <summary>
        ''' Device address, kept in the high byte of the ADDR register. Parità shares the same
        ''' register, in the low byte.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the two lowest bits of ADDR's low byte. The setter keeps the upper
        ''' six bits: with a low byte of 30 (x = 7), writing 1 stores 7*4+1 = 29. Value is not
        ''' masked, so only 0–3 leaves the upper bits unchanged.
        ''' </summary>
        Public Property Parità() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim x As Integer
                x = Registri(NReg.ADDR).LoByte \ 4
                Registri(NReg.ADDR).LoByte = Value + x * 4
            End Set
        End Property

        ''' <summary>
        ''' Baud-rate code, kept in the high byte of BAUDR. The low byte of the same register holds
        ''' RitardoComunicazione.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).HiByte = Value
            End Set
        End Property

        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property

        Public Property FirmwareCode() As Short
            Get
                Return Registri(NReg.FW_CODE).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(NReg.FW_CODE).Valore = Value
            End Set
        End Property

#End Region

#Region " SENSE_RATIO_FL "

        ''' <summary>
        ''' Each float property from here on joins two registers. Shorts_To_Single takes the _L
        ''' value first and the _H value second, and the setter writes LoShort into _L and HiShort
        ''' into _H.
        ''' </summary>
        Public Property SENSE_RATIO_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.SENSE_RATIO_FL_L).Valore, Registri(NReg.SENSE_RATIO_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.SENSE_RATIO_FL_L).Valore = LoShort(value)
                Registri(NReg.SENSE_RATIO_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " FONDO_SCALA_FL "

        Public Property FONDO_SCALA_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.FONDO_SCALA_FL_L).Valore, Registri(NReg.FONDO_SCALA_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.FONDO_SCALA_FL_L).Valore = LoShort(value)
                Registri(NReg.FONDO_SCALA_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " PESO_NOTO_FL "

        Public Property PESO_NOTO_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.PESO_NOTO_FL_L).Valore, Registri(NReg.PESO_NOTO_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.PESO_NOTO_FL_L).Valore = LoShort(value)
                Registri(NReg.PESO_NOTO_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " MAXOUT_FL "

        Public Property MAXOUT_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.MAXOUT_FL_L).Valore, Registri(NReg.MAXOUT_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.MAXOUT_FL_L).Valore = LoShort(value)
                Registri(NReg.MAXOUT_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " MINOUT_FL "

        Public Property MINOUT_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.MINOUT_FL_L).Valore, Registri(NReg.MINOUT_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.MINOUT_FL_L).Valore = LoShort(value)
                Registri(NReg.MINOUT_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " THRES_FL "

        Public Property THRES_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.THRES_FL_L).Valore, Registri(NReg.THRES_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.THRES_FL_L).Valore = LoShort(value)
                Registri(NReg.THRES_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " D_PESO_FL "

        Public Property D_PESO_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.D_PESO_FL_L).Valore, Registri(NReg.D_PESO_FL_H).Valore)
            End Get
            Set(ByVal value As Single)
                Registri(NReg.D_PESO_FL_L).Valore = LoShort(value)
                Registri(NReg.D_PESO_FL_H).Valore = HiShort(value)
            End Set
        End Property

#End Region

#Region " D_TIME "

        ''' <summary>
        ''' Stored as an unsigned count of tenths, so reading a raw value of 25 gives 2.5, and
        ''' setting 2.5 stores 25.
        ''' </summary>
        Public Property D_TIME() As Double
            Get
                Return Registri(NReg.D_TIME).ValoreUnsigned / 10
            End Get
            Set(ByVal value As Double)
                Registri(NReg.D_TIME).ValoreUnsigned = value * 10
            End Set
        End Property

#End Region

#Region " DIGITAL_OUT_TYPE "
        ''' <summary>
        ''' Bit 7 of DIGITAL_OUT_TYPE. That register also holds DigOutType in bits 0–1 and
        ''' Risoluzione and RisoluzioneInfinita in its high byte, so any writer must keep the other
        ''' fields intact.
        ''' </summary>
        Public Property DigOutNC() As Boolean
            Get
                Return Registri(NReg.DIGITAL_OUT_TYPE)(7)
            End Get
            Set(ByVal value As Boolean)
                Registri(NReg.DIGITAL_OUT_TYPE)(7) = value
            End Set
        End Property

#End Region

#Region " CONFIG_FREQ_REJ "

        ''' <summary>
        ''' Kept in bit 15 of DIGITAL_OUT_TYPE, the top bit of the high byte that Risoluzione also
        ''' uses.
        ''' </summary>
        Public Property RisoluzioneInfinita() As Boolean
            Get
                Return Registri(NReg.DIGITAL_OUT_TYPE)(15)
            End Get
            Set(ByVal value As Boolean)
                Registri(NReg.DIGITAL_OUT_TYPE)(15) = value
            End Set
        End Property

        ''' <summary>
        ''' Takes the low seven bits of DIGITAL_OUT_TYPE's high byte, and a value of zero reads as
        ''' 1. A high byte of &amp;H85 gives 5, and &amp;H80 gives 1.
        ''' </summary>
        Public Property Risoluzione() As Integer
            Get
                If (Registri(NReg.DIGITAL_OUT_TYPE).HiByte And &H7FS) > 0 Then Return Registri(NReg.DIGITAL_OUT_TYPE).HiByte And &H7FS
                Return 1
            End Get
            Set(ByVal value As Integer)
                ' The high-byte write below masks the value to seven bits, so it clears bit 15.
                ' The RisoluzioneInfinita flag is saved first and restored afterwards.
                Dim temp As Boolean
                temp = Registri(NReg.DIGITAL_OUT_TYPE)(15)
                Registri(NReg.DIGITAL_OUT_TYPE).HiByte = value And &H7FS
                Registri(NReg.DIGITAL_OUT_TYPE)(15) = temp
            End Set
        End Property

        ''' <summary>
        ''' Two-bit output type in bits 0–1 of DIGITAL_OUT_TYPE.
        ''' </summary>
        Public Property DigOutType() As Integer
            Get
                Return Registri(NReg.DIGITAL_OUT_TYPE).Valore And 3
            End Get
            Set(ByVal value As Integer)
                Dim temp As Integer
                ' Shifting right and then left by 6 keeps bits 6 and up, including the DigOutNC
                ' bit 7, but clears bits 2–5. With &H0185 and a value of 2, the result is &H0180 +
                ' 2 = &H0182.
                temp = (Registri(NReg.DIGITAL_OUT_TYPE).Valore >> 6)
                Registri(NReg.DIGITAL_OUT_TYPE).Valore = (value And 3) + (temp << 6)
            End Set
        End Property

        Public Property FreqCamp() As UShort
            Get
                Return Registri(NReg.CONFIG_FREQ_REJ).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.CONFIG_FREQ_REJ).ValoreUnsigned = Value
            End Set
        End Property

#End Region

#Region " NR_CAMPIONI_TARE "

        ''' <summary>
        ''' Sample count in the low byte of NR_CAMPIONI_TARE, clamped to 1–100 when read and when
        ''' written. A stored 0 reads as 1, and 200 reads as 100. The getter builds its result by
        ''' assigning to the property name.
        ''' </summary>
        Public Property Nr_Campioni() As Byte
            Get
                Nr_Campioni = Registri(NReg.NR_CAMPIONI_TARE).LoByte
                If Nr_Campioni < 1 Then Nr_Campioni = 1
                If Nr_Campioni > 100 Then Nr_Campioni = 100
            End Get
            Set(ByVal Value As Byte)
                If Value < 1 Then Value = 1
                If Value > 100 Then Value = 100
                Registri(NReg.NR_CAMPIONI_TARE).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Bit 8 of NR_CAMPIONI_TARE, the bit just above the sample-count byte.
        ''' </summary>
        Public Property TaraUltimoValore() As Boolean
            Get
                Return Registri(NReg.NR_CAMPIONI_TARE)(8)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.NR_CAMPIONI_TARE)(8) = Value
            End Set
        End Property

#End Region


#Region " VALORI SOLO LETTI (R) "

#Region " ADC_VAL "

        Public ReadOnly Property ADC_VAL() As Short
            Get
                Return Registri(NReg.ADC_VAL).Valore
            End Get
        End Property

#Region " PESATA "

        Public ReadOnly Property Pesata() As Short
            Get
                Return Registri(NReg.PESATA).Valore
            End Get
        End Property

        ''' <summary>
        ''' Read-only float built from the PESATA_FL_L/PESATA_FL_H pair, in the same way as the
        ''' writable float properties.
        ''' </summary>
        Public ReadOnly Property Pesata_FL() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.PESATA_FL_L).Valore, Registri(NReg.PESATA_FL_H).Valore)
            End Get
        End Property

#End Region

#End Region

#Region " STATUS_REG "

        ''' <summary>
        ''' Status flags are single bits of the STATUS register: bit 4 here, and bits 2, 1 and 0 in
        ''' the three properties that follow.
        ''' </summary>
        Public ReadOnly Property PesataStabile() As Boolean
            Get
                Return Registri(NReg.STATUS)(4)
            End Get
        End Property

        Public ReadOnly Property PesataLordaMinoreTara() As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property

        Public ReadOnly Property PesataMaggioreFondoScala() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property

        Public ReadOnly Property SuperamentoSoglia() As Boolean
            Get
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property

        ''' <summary>
        ''' Default indexer for the first DIP bank. Switch n from 1 to 8 maps to bit 16-n, so switch
        ''' 1 is bit 15 and switch 8 is bit 8, which is the high byte of DIP_SWITCH. Any other n
        ''' throws.
        ''' </summary>
        Default Public ReadOnly Property DIP1(ByVal n As Integer) As Boolean
            Get
                If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")
                Return Me.Registri(NReg.DIP_SWITCH)(16 - n)
            End Get
        End Property

        ''' <summary>
        ''' Second DIP bank in the low byte of DIP_SWITCH. Switch n maps to bit 8-n, so switch 1 is
        ''' bit 7 and switch 8 is bit 0. Both get and set reject n outside 1–8.
        ''' </summary>
        Public Property DIP2(ByVal n As Integer) As Boolean
            Get
                If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")
                Return Me.Registri(NReg.DIP_SWITCH)(8 - n)
            End Get
            Set(ByVal Value As Boolean)
                If n < 1 Or n > 8 Then Throw New Exception("Numero DIP-SWITCH sbagliato!!")
                Me.Registri(NReg.DIP_SWITCH)(8 - n) = Value
            End Set
        End Property

#End Region

#End Region

#End Region

#Region " Metodi pubblici "

        ''' <summary>
        ''' Returns a new, empty list on every call, so this module adds no print parameters.
        ''' </summary>
        Public Overloads Overrides Function ParametriStampa() As ArrayList
            Dim lista As New ArrayList
            Return lista
        End Function

        Private Sub readFromIni(ByVal ini As INI)
            If Not ini Is Nothing Then
                Dim sezStr As String
                With ini
                    sezStr = .Sezione
                    .Sezione = sezStr
                End With
            End If
        End Sub

        Private Sub writeToIni(ByVal ini As INI)
            If Not ini Is Nothing Then
                Dim sezStr As String
                With ini
                    sezStr = .Sezione
                    .Sezione = sezStr
                End With
            End If
        End Sub

        ''' <summary>
        ''' Lets the base class load the module, then sets ini.Sezione to sezione, so the caller
        ''' finds the INI object on this module's section.
        ''' </summary>
        Public Overloads Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
        End Sub

        ''' <summary>
        ''' Two-argument form; it forwards with oldZNET set to False.
        ''' </summary>
        Public Overloads Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            Carica(ini, sezione, False)
        End Sub

        ''' <summary>
        ''' Saves through the base class, then leaves ini on sezione, in the same way as Carica.
        ''' </summary>
        Public Overloads Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
        End Sub

#End Region

        ''' <summary>
        ''' Returns the COMMAND register index (29) as this module's status-register index.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.COMMAND
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Module with eight input channels grouped in four pairs. Channel checks accept 0–7 and pair
    ''' checks accept 0–3. Per-pair configuration is kept in CONF_CH1_CH2 + pair (indices 36–39),
    ''' and the two channels of a pair share one register.
    ''' </summary>
    Public Class Z8TC
        Inherits Modulo
        ''' <summary>
        ''' Indices into Registri, with the implicit values shown in the trailing comments. Several
        ''' properties below use these values as literal numbers (27, 36, 40, 41) instead of the
        ''' member names.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID      ' 0
            STATUS_INP      ' 1
            CHAN1_DEC      ' 2
            CHAN2_DEC      ' 3
            CHAN3_DEC      ' 4
            CHAN4_DEC      ' 5
            CHAN5_DEC      ' 6
            CHAN6_DEC      ' 7
            CHAN7_DEC      ' 8
            CHAN8_DEC      ' 9
            CHAN1_FLOAT_H  ' 10
            CHAN1_FLOAT_L  ' 11
            CHAN2_FLOAT_H  ' 12
            CHAN2_FLOAT_L  ' 13
            CHAN3_FLOAT_H  ' 14
            CHAN3_FLOAT_L  ' 15
            CHAN4_FLOAT_H  ' 16
            CHAN4_FLOAT_L  ' 17
            CHAN5_FLOAT_H  ' 18
            CHAN5_FLOAT_L  ' 19
            CHAN6_FLOAT_H  ' 20
            CHAN6_FLOAT_L  ' 21
            CHAN7_FLOAT_H  ' 22
            CHAN7_FLOAT_L  ' 23
            CHAN8_FLOAT_H  ' 24
            CHAN8_FLOAT_L  ' 25
            STATUS_INP_2   ' 26
            GIUNTO_DEC_IN1_2 ' 27
            GIUNTO_DEC_IN3_4 ' 28
            GIUNTO_DEC_IN5_6 ' 29
            GIUNTO_DEC_IN7_8 ' 30
            ERR_CH12_CH34 ' 31
            ERR_CH56_CH78 ' 32
            RESET         ' 33
            ADDR          ' 34
            BAUDR         ' 35
            CONF_CH1_CH2 ' 36
            CONF_CH3_CH4 ' 37
            CONF_CH5_CH6 ' 38
            CONF_CH7_CH8 ' 39
            AUX_SETTINGS ' 40
            VAL_FAULT_1  ' 41
            VAL_FAULT_2  ' 42
            VAL_FAULT_3  ' 43
            VAL_FAULT_4  ' 44
            VAL_FAULT_5  ' 45
            VAL_FAULT_6  ' 46
            VAL_FAULT_7  ' 47
            VAL_FAULT_8  ' 48
        End Enum

#Region " Proprieta' "

#Region " Proprieta' base "
        ''' <summary>
        ''' Address, parity, baud rate and delay use the same ADDR/BAUDR byte layout as in ZSG, but
        ''' the register indices here are 34 and 35.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property

        Public Property Parità() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim x As Integer
                x = Registri(NReg.ADDR).LoByte \ 4
                Registri(NReg.ADDR).LoByte = Value + x * 4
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

        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the RESET register index (33) as this module's status-register index.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.RESET
            End Get
        End Property

#End Region

#End Region

#Region " Metodi pubblici "

        ''' <summary>
        ''' Channel guard used by the channel-indexed properties. Any index outside 0–7 throws
        ''' before a register is touched.
        ''' </summary>
        Private Sub checkChannelNumber(ByVal i As Integer)
            If i < 0 OrElse i > 7 Then
                Throw New Exception("Canale sbagliato!")
            End If
        End Sub

        ''' <summary>
        ''' Pair guard for the properties indexed by channel pair. It accepts 0–3, and anything else
        ''' throws.
        ''' </summary>
        Private Sub checkNumberoCoppia(ByVal i As Integer)
            If i < 0 OrElse i > 3 Then
                Throw New Exception("Coppia sbagliata!")
            End If
        End Sub

#Region " STATUS "
        ''' <summary>
        ''' Default indexer. Channel i reads bit 11-i of STATUS_INP, so channel 0 is bit 11 and
        ''' channel 7 is bit 4.
        ''' </summary>
        Default Public ReadOnly Property GuastoTC(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)
                Return Registri(NReg.STATUS_INP)(11 - i)
            End Get
        End Property

        ''' <summary>
        ''' Pair i reads bit 15-i of STATUS_INP, which covers bits 15 to 12.
        ''' </summary>
        Public ReadOnly Property GuastoCanali(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Return Registri(NReg.STATUS_INP)(15 - i)
            End Get
        End Property

        ''' <summary>
        ''' Receive-error bit for pair i. Pairs 0 and 1 use bits 14 and 6 of ERR_CH12_CH34, and
        ''' pairs 2 and 3 use the same bits of ERR_CH56_CH78. The index is not checked here, and an
        ''' index outside 0–3 falls through to the default result, False.
        ''' </summary>
        Private ReadOnly Property erroreRic(ByVal i As Integer) As Boolean
            Get
                Select Case i
                    Case 0
                        Return Registri(NReg.ERR_CH12_CH34)(14)
                    Case 1
                        Return Registri(NReg.ERR_CH12_CH34)(6)
                    Case 2
                        Return Registri(NReg.ERR_CH56_CH78)(14)
                    Case 3
                        Return Registri(NReg.ERR_CH56_CH78)(6)
                End Select
            End Get
        End Property


        ''' <summary>
        ''' True if either the STATUS_INP bit 3-i or the pair's receive-error bit is set. For i = 2,
        ''' that is STATUS_INP bit 1 or ERR_CH56_CH78 bit 14.
        ''' </summary>
        Public ReadOnly Property ErroreComunicazione(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Return Me.Registri(NReg.STATUS_INP)(3 - i) OrElse Me.erroreRic(i)
            End Get
        End Property

        ''' <summary>
        ''' Supply error for pair i. Even pairs use bit 15 and odd pairs use bit 7 of the error
        ''' register that covers them.
        ''' </summary>
        Public ReadOnly Property ErroreAlimentazione(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Select Case i
                    Case 0
                        Return Registri(NReg.ERR_CH12_CH34)(15)
                    Case 1
                        Return Registri(NReg.ERR_CH12_CH34)(7)
                    Case 2
                        Return Registri(NReg.ERR_CH56_CH78)(15)
                    Case 3
                        Return Registri(NReg.ERR_CH56_CH78)(7)
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Combines three bits for each pair: 13, 12 and 8 for pairs 0 and 2, and 5, 4 and 0 for
        ''' pairs 1 and 3. Any one of them set reports an EEPROM error.
        ''' </summary>
        Public ReadOnly Property ErroreEEPROM(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Select Case i
                    Case 0
                        Return Me.Registri(NReg.ERR_CH12_CH34)(13) OrElse Me.Registri(NReg.ERR_CH12_CH34)(12) OrElse Me.Registri(NReg.ERR_CH12_CH34)(8)
                    Case 1
                        Return Me.Registri(NReg.ERR_CH12_CH34)(5) OrElse Me.Registri(NReg.ERR_CH12_CH34)(4) OrElse Me.Registri(NReg.ERR_CH12_CH34)(0)
                    Case 2
                        Return Me.Registri(NReg.ERR_CH56_CH78)(13) OrElse Me.Registri(NReg.ERR_CH56_CH78)(12) OrElse Me.Registri(NReg.ERR_CH56_CH78)(8)
                    Case 3
                        Return Me.Registri(NReg.ERR_CH56_CH78)(5) OrElse Me.Registri(NReg.ERR_CH56_CH78)(4) OrElse Me.Registri(NReg.ERR_CH56_CH78)(0)
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Reads GIUNTO_DEC_IN1_2 + i, with i from 0 to 3, as tenths and formats it with one
        ''' decimal, so a raw 253 gives "25.3". The decimal separator comes from the current
        ''' culture.
        ''' </summary>
        Public ReadOnly Property MisuraGiunto(ByVal i As Integer) As String
            Get
                checkNumberoCoppia(i)
                Return (Registri(27 + i).Valore / 10).ToString("0.0")
            End Get
        End Property

        ''' <summary>
        ''' Raw value of channel i, taken from CHAN1_DEC + i, which covers indices 2 to 9.
        ''' </summary>
        Public ReadOnly Property MisuraCanale(ByVal i As Integer) As Short
            Get
                checkChannelNumber(i)
                Return Registri(NReg.CHAN1_DEC + i).Valore
            End Get
        End Property

#End Region

#Region " CONFIGURAZIONE "

        ''' <summary>
        ''' Channel i uses the register of its pair, 36 + i \ 2. The even channel of the pair is bit
        ''' 15 and the odd channel is bit 14. For example, channel 5 is CONF_CH5_CH6 bit 14.
        ''' </summary>
        Public Property ChannelEnabled(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)
                Select Case i
                    Case 0
                        Return Registri(NReg.CONF_CH1_CH2)(15)
                    Case 1
                        Return Registri(NReg.CONF_CH1_CH2)(14)
                    Case 2
                        Return Registri(NReg.CONF_CH3_CH4)(15)
                    Case 3
                        Return Registri(NReg.CONF_CH3_CH4)(14)
                    Case 4
                        Return Registri(NReg.CONF_CH5_CH6)(15)
                    Case 5
                        Return Registri(NReg.CONF_CH5_CH6)(14)
                    Case 6
                        Return Registri(NReg.CONF_CH7_CH8)(15)
                    Case 7
                        Return Registri(NReg.CONF_CH7_CH8)(14)
                End Select
            End Get
            Set(ByVal value As Boolean)
                checkChannelNumber(i)
                Select Case i
                    Case 0
                        Registri(NReg.CONF_CH1_CH2)(15) = value
                    Case 1
                        Registri(NReg.CONF_CH1_CH2)(14) = value
                    Case 2
                        Registri(NReg.CONF_CH3_CH4)(15) = value
                    Case 3
                        Registri(NReg.CONF_CH3_CH4)(14) = value
                    Case 4
                        Registri(NReg.CONF_CH5_CH6)(15) = value
                    Case 5
                        Registri(NReg.CONF_CH5_CH6)(14) = value
                    Case 6
                        Registri(NReg.CONF_CH7_CH8)(15) = value
                    Case 7
                        Registri(NReg.CONF_CH7_CH8)(14) = value
                End Select
            End Set
        End Property

        ''' <summary>
        ''' These three flags apply to a whole pair in register 36 + i: bit 13 here, then bits 12
        ''' and 11 in the two properties that follow.
        ''' </summary>
        Public Property TipoMisura_mV(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Return Me.Registri(36 + i)(13)
            End Get
            Set(ByVal Value As Boolean)
                checkNumberoCoppia(i)
                Me.Registri(36 + i)(13) = Value
            End Set
        End Property

        Public Property CompensazioneGiuntoFreddoON(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Return Registri(36 + i)(12)
            End Get
            Set(ByVal Value As Boolean)
                checkNumberoCoppia(i)
                Registri(36 + i)(12) = Value
            End Set
        End Property

        Public Property Reiezione60Hz(ByVal i As Integer) As Boolean
            Get
                checkNumberoCoppia(i)
                Return Registri(36 + i)(11)
            End Get
            Set(ByVal Value As Boolean)
                checkNumberoCoppia(i)
                Registri(36 + i)(11) = Value
            End Set
        End Property

        ''' <summary>
        ''' Three-bit filter setting in bits 8–10, the low three bits of the pair register's high
        ''' byte.
        ''' </summary>
        Public Property Filtro(ByVal i As Integer) As Integer
            Get
                checkNumberoCoppia(i)
                Return Registri(36 + i).HiByte And &H7S
            End Get
            Set(ByVal value As Integer)
                checkNumberoCoppia(i)
                With Registri(36 + i)
                    ' The setter keeps the top five bits of the high byte and replaces the low
                    ' three. With a high byte of &H3D and a value of 2, it stores &H38 + 2 = &H3A.
                    .HiByte = (.HiByte And &HF8S) + (value And &H7S)
                End With
            End Set
        End Property

        ''' <summary>
        ''' Thermocouple type of channel i, kept in the low byte of pair register 36 + i \ 2. An
        ''' even channel uses bits 4–6 and an odd channel uses bits 0–2, so channel 3 is register
        ''' 37, bits 0–2.
        ''' </summary>
        Public Property TipoTC(ByVal i As Integer) As Integer
            Get
                checkChannelNumber(i)
                With Registri(36 + i \ 2)
                    If (i Mod 2) = 0 Then
                        Return (.LoByte >> 4) And &H7S
                    Else
                        Return .LoByte And &H7S
                    End If
                End With
            End Get
            Set(ByVal value As Integer)
                checkChannelNumber(i)
                With Registri(36 + i \ 2)
                    If (i Mod 2) = 0 Then
                        ' An even channel keeps the low nibble and clears bit 7 before adding its
                        ' shifted type. With a low byte of &H52 and type 3, it stores &H02 + &H30
                        ' = &H32.
                        .LoByte = (.LoByte And &HFS) + ((value And &H7S) << 4)
                    Else
                        ' An odd channel keeps the high nibble and replaces bits 0–3 with the
                        ' three-bit type.
                        .LoByte = (.LoByte And &HF0) + (value And &H7S)
                    End If
                End With
            End Set
        End Property

#End Region

#Region " AUX_SETTINGS "

        ''' <summary>
        ''' Bit 15 of AUX_SETTINGS (index 40).
        ''' </summary>
        Public Property LowWord_HighWord() As Boolean
            Get
                Return Registri(40)(15)
            End Get
            Set(ByVal Value As Boolean)
                Registri(40)(15) = Value
            End Set
        End Property

        ''' <summary>
        ''' Channel i maps to bit 7-i of AUX_SETTINGS, so channel 0 is bit 7 and channel 7 is bit 0.
        ''' </summary>
        Public Property AzioneFault(ByVal i As Integer) As Boolean
            Get
                checkChannelNumber(i)
                Return Registri(40)(7 - i)
            End Get
            Set(ByVal Value As Boolean)
                checkChannelNumber(i)
                Registri(40)(7 - i) = Value
            End Set
        End Property

#End Region

#Region " VAL_FAULT "

        ''' <summary>
        ''' Channel i maps to VAL_FAULT_1 + i, indices 41 to 48, and the getter validates i first.
        ''' </summary>
        Public Property ValoreFault(ByVal i As Integer) As Short
            Get
                checkChannelNumber(i)
                Return Registri(41 + i).Valore
            End Get
            Set(ByVal Value As Short)
                Registri(41 + i).Valore = Value
            End Set
        End Property

#End Region

#End Region

#Region " Metodi privati "

        Private Sub readFromIni(ByVal ini As INI)
            If Not ini Is Nothing Then
                Dim sezStr As String
                With ini
                    sezStr = .Sezione
                    .Sezione = sezStr
                End With
            End If
        End Sub

        Private Sub writeToIni(ByVal ini As INI)
            If Not ini Is Nothing Then
                Dim sezStr As String
                With ini
                    sezStr = .Sezione
                    .Sezione = sezStr
                End With
            End If
        End Sub
#End Region

#Region " Metodi pubblici "

        ''' <summary>
        ''' Returns a new, empty list on every call, the same as in ZSG.
        ''' </summary>
        Public Overloads Overrides Function ParametriStampa() As ArrayList
            Dim lista As New ArrayList
            Return lista
        End Function

        ''' <summary>
        ''' Loads through the base class, then sets ini.Sezione to sezione for the caller.
        ''' </summary>
        Public Overloads Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
        End Sub

        ''' <summary>
        ''' Two-argument form; it forwards with oldZNET set to False.
        ''' </summary>
        Public Overloads Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            Carica(ini, sezione, False)
        End Sub

        ''' <summary>
        ''' Saves through the base class, then leaves ini on the section that was given.
        ''' </summary>
        Public Overloads Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
        End Sub

#End Region

    End Class


End Namespace
