' Maps a device's numbered register table onto typed properties, so callers read and write
' configuration, calibration, energy counters and live measurements by name instead of by index.
' Every property goes through the inherited Registri collection indexed by NReg. Single-register
' settings are masked to a few bits, byte-packed settings use HiByte and LoByte, and 32-bit values
' are split across an M/L register pair through Converter. Read-only properties expose the STATUS
' flags and the live electrical quantities, which reflect whatever values Registri currently
' holds. Carica and Salva first delegate to the Modulo base, then select the given INI section
' before calling the private helpers.
Imports Landador.Configurazione
Imports Landador.Utils

Namespace Moduli
Public Class S203TAD
    Inherits Modulo

    ''' <summary>
    ''' Public sixteen-bit command word for callers; because it is a Const, its value is compiled
    ''' into each caller that uses it.
    ''' </summary>
    Public Const CMD_RESET As UInt16 = &HDEAD

    ''' <summary>
    ''' Register positions: no member has an explicit value, so each takes its declaration index
    ''' from 0, and the trailing numeric comments track those indices. Inserting, removing or
    ''' reordering a member shifts every later register and breaks every property below. Names
    ''' ending in _M or _MSW hold the high word, and names ending in _L or _LSW hold the low word of
    ''' one 32-bit value.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID                  'Identificativo della macchina
        CHECK_TA                    '1
        PHASE_RETR                  '2
        ''' <summary>
        ''' Pair 3/4 is read and written together by CT_Ratio, with M supplying the high half.
        ''' </summary>
        CT_RATIO_M                  'Rapporto di trasformazione
        CT_RATIO_L                  '4
        START_SCALE_M               'Scala minima
        START_SCALE_L               '6
        END_SCALE_M                 'Scala massima
        END_SCALE_L                 '8
        CHECK_FREQ                  '9
        ''' <summary>
        ''' Index 10 is shared by two properties: IndirizzoReg uses its high byte and Parità uses
        ''' its low byte.
        ''' </summary>
        ADDR_PARITY                 'Indirizzo e parità
        ''' <summary>
        ''' Index 11; BaudRate keeps its code in the high byte and forces the low byte to zero.
        ''' </summary>
        BAUDR                       '11
        INSERTION_TYPE              '12
        POWER_FREQENCY              '13
        ''' <summary>
        ''' Index 14 stores the literal count 1 or 2, which StopBits presents as 0 or 1.
        ''' </summary>
        STOP_BITS                   '14
        RETRASMISSION               '15
        OUT_START_SCALE_M           'Scala minima del trasduttore
        OUT_START_SCALE_L           '17
        OUT_END_SCALE_M             'Scala massima del trasduttore
        OUT_END_SCALE_L             '19
        DO_ENERGY_RATIO_M           'Rapporto energetico tra due consecutive attivazioni del sensore
        DO_ENERGY_RATIO_L           '21
        ENERGY_RATIO_M              'Rapporto energetico prodotto in un secondo
        ENERGY_RATIO_L              '23
        CMD_AUX_1                   '24
        CMD_AUX_2                   '25
        TV_RATIO_M                  'Rapporto di trasformazione del trasformatore di tensione
        TV_RATIO_L                  '27
        DO_PHASE                    '28
        TYPE_S203                   '29
        DO_NC                       '30
        ''' <summary>
        ''' Index 31, the position that StatusRegister reports.
        ''' </summary>
        COMMAND                     '31
        ''' <summary>
        ''' Index 32, a flag word tested bit by bit by the Is... properties; no setter in this class
        ''' writes it.
        ''' </summary>
        STATUS                      '32
        ''' <summary>
        ''' From here to index 82, registers come in MSW/LSW pairs, each read by one read-only
        ''' property that passes the LSW first.
        ''' </summary>
        VRMS_A_FL_MSW               '33 Tensione fase A M
        VRMS_A_FL_LSW               '34 Tensione fase A L
        VRMS_B_FL_MSW               '35 Tensione fase B M
        VRMS_B_FL_LSW               '36 Tensione fase B L
        VRMS_C_FL_MSW               '37 Tensione fase C M
        VRMS_C_FL_LSW               '38 Tensione fase C L
        VRMS_3PH_FL_MSW             '39 Tensione media M
        VRMS_3PH_FL_LSW             '40 Tensione media L
        IRMS_A_FL_MSW               '41
        IRMS_A_FL_LSW               '42
        IRMS_B_FL_MSW               '43
        IRMS_B_FL_LSW               '44
        IRMS_C_FL_MSW               '45
        IRMS_C_FL_LSW               '46
        IRMS_3PH_FL_MSW             '47
        IRMS_3PH_FL_LSW             '48
        WATT_A_FL_MSW               '49
        WATT_A_FL_LSW               '50
        WATT_B_FL_MSW               '51
        WATT_B_FL_LSW               '52
        WATT_C_FL_MSW               '53
        WATT_C_FL_LSW               '54
        WATT_3PH_FL_MSW             '55
        WATT_3PH_FL_LSW             '56
        VAR_A_FL_MSW                '57
        VAR_A_FL_LSW                '58
        VAR_B_FL_MSW                '59
        VAR_B_FL_LSW                '60
        VAR_C_FL_MSW                '61
        VAR_C_FL_LSW                '62
        VAR_3PH_FL_MSW              '63
        VAR_3PH_FL_LSW              '64
        VA_A_FL_MSW                 '65
        VA_A_FL_LSW                 '66
        VA_B_FL_MSW                 '67
        VA_B_FL_LSW                 '68
        VA_C_FL_MSW                 '69
        VA_C_FL_LSW                 '70
        VA_3PH_FL_MSW               '71
        VA_3PH_FL_LSW               '72
        cosF_A_FL_MSW               '73
        cosF_A_FL_LSW               '74
        cosF_B_FL_MSW               '75
        cosF_B_FL_LSW               '76
        cosF_C_FL_MSW               '77
        cosF_C_FL_LSW               '78
        cosF_3PH_FL_MSW             '79
        cosF_3PH_FL_LSW             '80
        FREQ_FL_MSW                 '81
        FREQ_FL_LSW                 '82
        DISPLAY_MODE                '83
        LANGUAGE                    '84
        ''' <summary>
        ''' Index 85; the scale pairs that start here, and every register after them, keep counting
        ''' on from the measurement block above.
        ''' </summary>
        VRMS_START_SCALE_M          'aggiunti per ST96 e ST96x2
        VRMS_START_SCALE_L          '86
        IRMS_START_SCALE_M          '87
        IRMS_START_SCALE_L          '88
        WATT_START_SCALE_M          '89
        WATT_START_SCALE_L          '90
        cosF_START_SCALE_M          '91
        cosF_START_SCALE_L          '92
        VRMS_END_SCALE_M            '93
        VRMS_END_SCALE_L            '94
        IRMS_END_SCALE_M            '95
        IRMS_END_SCALE_L            '96
        WATT_END_SCALE_M            '97
        WATT_END_SCALE_L            '98
        cosF_END_SCALE_M            '99
        cosF_END_SCALE_L            '100
        ''' <summary>
        ''' Index 101, limited to three bits by the DO_COUNTER property.
        ''' </summary>
        DO_COUNTER                  '101
        TARATURE_CURRENT_A_M        '102
        TARATURE_CURRENT_A_L        '103
        TARATURE_CURRENT_B_M        '104
        TARATURE_CURRENT_B_L        '105
        TARATURE_CURRENT_C_M        '106
        TARATURE_CURRENT_C_L        '107
        TARATURE_VOLTAGE_A_M        '108
        TARATURE_VOLTAGE_A_L        '109
        TARATURE_VOLTAGE_B_M        '110
        TARATURE_VOLTAGE_B_L        '111
        TARATURE_VOLTAGE_C_M        '112
        TARATURE_VOLTAGE_C_L        '113
        OUTPUT_TYPE                  '114
        ''' <summary>
        ''' Eight pairs follow, a positive and a negative counter for phases A, B, C and the
        ''' three-phase total, ending at index 130, the last NReg member.
        ''' </summary>
        PhA_POS_ENERGY_M             '115
        PhA_POS_ENERGY_L             '116
        PhA_NEG_ENERGY_M             '117
        PhA_NEG_ENERGY_L             '118
        PhB_POS_ENERGY_M             '119
        PhB_POS_ENERGY_L             '120
        PhB_NEG_ENERGY_M             '121
        PhB_NEG_ENERGY_L             '122
        PhC_POS_ENERGY_M             '123
        PhC_POS_ENERGY_L             '124
        PhC_NEG_ENERGY_M             '125
        PhC_NEG_ENERGY_L             '126
        Ph3_POS_ENERGY_M             '127
        Ph3_POS_ENERGY_L             '128
        Ph3_NEG_ENERGY_M             '129
        Ph3_NEG_ENERGY_L             '130
    End Enum

    ''' <summary>
    ''' Hands out the stored array itself, so a caller who changes an element changes the kept
    ''' counters. The setter replaces the array without checking its length or Nothing. No register
    ''' is read or written by this property.
    ''' </summary>
    Public Property SetPosEnergyCounters() As UInt32()
        Get
            Return mSetPosEnergyCounters
        End Get
        Set(ByVal value As UInt32())
            mSetPosEnergyCounters = value
        End Set
    End Property
    ''' <summary>
    ''' Declared with upper bound 5, so it starts as six zero counters at indices 0 to 5.
    ''' </summary>
    Private mSetPosEnergyCounters(5) As UInt32

    ''' <summary>
    ''' Does no setup of its own; the implicit MyBase.New call into Modulo is all that runs.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Overrides the base address with the high byte of ADDR_PARITY. The setter converts with
    ''' CByte, so the value must fit 0 to 255, and it writes only through HiByte, leaving the parity
    ''' byte to Parità.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.ADDR_PARITY).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR_PARITY).HiByte = CByte(value)
        End Set
    End Property

    ''' <summary>
    ''' 0=NESSUNA, 1=EVEN, 2=ODD
    ''' </summary>
    Public Property Parità() As Integer
        Get
            ' Mod 4 keeps only the two lowest bits of the low byte, so a stored 6 reads back as 2
            ' and any higher bits are ignored.
            Return Registri(NReg.ADDR_PARITY).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            ' The setter stores the raw value with no Mod, so writing 6 stores 6 yet reads back as
            ' 2; the value must still fit a byte for CByte.
            Registri(NReg.ADDR_PARITY).LoByte = CByte(value)
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            ' Reading ignores the low byte entirely; only the high byte carries the baud code.
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).HiByte = CByte(value)
            ' Writing forces the low byte to 0, so any change of baud code also clears whatever
            ' else was packed in that byte.
            Registri(NReg.BAUDR).LoByte = 0
        End Set
    End Property

    ''' <summary>
    '''  0=Linea   1=Carico
    ''' </summary>
    Public Property IsTACompensato() As Boolean
        Get
            ' Bit 0 of CHECK_TA; the register's other bits are neither read nor changed by this
            ' property.
            Return Registri(NReg.CHECK_TA)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.CHECK_TA)(0) = value
        End Set
    End Property
    Public Property FaseRitrasmessa() As Int32
        Get
            ' Returns the whole register with no mask. The setter's CShort requires the Int32 to
            ' lie in -32768..32767, or the conversion fails.
            Return Registri(NReg.PHASE_RETR).Valore
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.PHASE_RETR).Valore = CShort(value)
        End Set
    End Property
    Public Property CT_Ratio() As Single
        Get
            ' Rebuilt from pair 3/4, passing L first and M second to Shorts_To_Single. The setter
            ' mirrors this split, using LoShort for L and HiShort for M, so a get after a set
            ' returns what Converter round-trips.
            Return Converter.Shorts_To_Single(Registri(NReg.CT_RATIO_L).Valore, Registri(NReg.CT_RATIO_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.CT_RATIO_L).Valore = Converter.LoShort(value)
            Registri(NReg.CT_RATIO_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property StartScaleIN() As Single
        Get
            ' Input scale start over pair 5/6, using the same L-first layout as CT_Ratio.
            Return Converter.Shorts_To_Single(Registri(NReg.START_SCALE_L).Valore, Registri(NReg.START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property EndScaleIN() As Single
        Get
            ' Input scale end over pair 7/8; it is stored independently of StartScaleIN, and
            ' nothing here checks that end exceeds start.
            Return Converter.Shorts_To_Single(Registri(NReg.END_SCALE_L).Valore, Registri(NReg.END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property
    Public Property IsFreqCompensata() As Boolean
        Get
            ' Bit 0 of CHECK_FREQ (index 9), handled the same way as IsTACompensato.
            Return Registri(NReg.CHECK_FREQ)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.CHECK_FREQ)(0) = value
        End Set
    End Property

    Public Property InsertionType() As Int32
        Get
            ' Unmasked whole-register value, like FaseRitrasmessa; it is subject to the same Int16
            ' range limit when written.
            Return Registri(NReg.INSERTION_TYPE).Valore
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.INSERTION_TYPE).Valore = CShort(value)
        End Set
    End Property

    ''' <summary>
    ''' 0=50Hz   1=60Hz
    ''' </summary>
    Public Property PowerFrequency() As Int32
        Get
            ' And 1 on both read and write folds any value to its lowest bit, so writing 2 stores
            ' 0 and writing 3 stores 1.
            Return Registri(NReg.POWER_FREQENCY).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.POWER_FREQENCY).Valore = CShort(value And 1)
        End Set
    End Property

    Public Property StopBits() As Int32
        Get
            ' Only a stored 2 reads as 1; a stored 1, and any other value such as 0 or 3, reads as
            ' 0.
            If Registri(NReg.STOP_BITS).Valore = 2 Then Return 1 Else Return 0
        End Get
        Set(ByVal value As Int32)
            ' Zero selects one stop bit; every other input, including negative numbers, selects
            ' two.
            If value = 0 Then
                Registri(NReg.STOP_BITS).Valore = 1
            Else
                Registri(NReg.STOP_BITS).Valore = 2
            End If
        End Set
    End Property

    Public Property Retrasmission() As Int32
        Get
            ' Two-bit field: And 3 keeps 0..3 on both sides, so writing 6 stores 2.
            Return Registri(NReg.RETRASMISSION).Valore And 3
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.RETRASMISSION).Valore = CShort(value And 3)
        End Set
    End Property

    Public Property StartScaleOUT() As Single
        Get
            ' Output scale start over pair 16/17, with the same L-first split as the input scale.
            Return Converter.Shorts_To_Single(Registri(NReg.OUT_START_SCALE_L).Valore, Registri(NReg.OUT_START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.OUT_START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.OUT_START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property EndScaleOUT() As Single
        Get
            ' Output scale end over pair 18/19.
            Return Converter.Shorts_To_Single(Registri(NReg.OUT_END_SCALE_L).Valore, Registri(NReg.OUT_END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.OUT_END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.OUT_END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property


    Public Property DO_ENERGY_RATIO() As Single
        Get
            ' Pair 20/21, stored as a split 32-bit value like the scales.
            Return Converter.Shorts_To_Single(Registri(NReg.DO_ENERGY_RATIO_L).Valore, Registri(NReg.DO_ENERGY_RATIO_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.DO_ENERGY_RATIO_L).Valore = Converter.LoShort(value)
            Registri(NReg.DO_ENERGY_RATIO_M).Valore = Converter.HiShort(value)
        End Set
    End Property


    Public Property ENERGY_RATIO() As Single
        Get
            ' Pair 22/23; it is kept separately from DO_ENERGY_RATIO, and neither setter touches
            ' the other's registers.
            Return Converter.Shorts_To_Single(Registri(NReg.ENERGY_RATIO_L).Valore, Registri(NReg.ENERGY_RATIO_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.ENERGY_RATIO_L).Valore = Converter.LoShort(value)
            Registri(NReg.ENERGY_RATIO_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TV_Ratio() As Single
        Get
            ' Pair 26/27. The CMD_AUX registers at 24 and 25 between this pair and ENERGY_RATIO
            ' have no property here.
            Return Converter.Shorts_To_Single(Registri(NReg.TV_RATIO_L).Valore, Registri(NReg.TV_RATIO_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TV_RATIO_L).Valore = Converter.LoShort(value)
            Registri(NReg.TV_RATIO_M).Valore = Converter.HiShort(value)
        End Set
    End Property


    '===================================================================

    Public Property DO_PHASE() As Int32
        Get
            ' Two-bit field like Retrasmission: writing 5 stores 1.
            Return Registri(NReg.DO_PHASE).Valore And 3
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.DO_PHASE).Valore = CShort(value And 3)
        End Set
    End Property

    Public Property TypeS203() As Int32
        Get
            ' Single bit of TYPE_S203 (index 29); only 0 or 1 can be stored or read back.
            Return Registri(NReg.TYPE_S203).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.TYPE_S203).Valore = CShort(value And 1)
        End Set
    End Property


    Public Property LogicDO() As Int32
        Get
            ' Reads and writes bit 0 of the DO_NC register, even though the property is named
            ' differently.
            Return Registri(NReg.DO_NC).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.DO_NC).Valore = CShort(value And 1)
        End Set
    End Property

    Public Property DisplayMode() As Int32
        Get
            ' One-bit field at index 83; writing any even number stores 0.
            Return Registri(NReg.DISPLAY_MODE).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.DISPLAY_MODE).Valore = CShort(value And 1)
        End Set
    End Property

    Public Property Language() As Int32
        Get
            ' One-bit field at index 84, masked exactly like DisplayMode.
            Return Registri(NReg.LANGUAGE).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.LANGUAGE).Valore = CShort(value And 1)
        End Set
    End Property

    Public Property VRMS_START_SCALE() As Single
        Get
            ' The eight scale properties from here to COSF_END_SCALE use indices 85 to 100 in the
            ' same L-first pairing. Each start pair sits eight registers before its matching end
            ' pair, for example VRMS at 85/86 and 93/94.
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_START_SCALE_L).Valore, Registri(NReg.VRMS_START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.VRMS_START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.VRMS_START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property IRMS_START_SCALE() As Single
        Get
            ' Current scale start over pair 87/88.
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_START_SCALE_L).Valore, Registri(NReg.IRMS_START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.IRMS_START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.IRMS_START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property WATT_START_SCALE() As Single
        Get
            ' Power scale start over pair 89/90.
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_START_SCALE_L).Valore, Registri(NReg.WATT_START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.WATT_START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.WATT_START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property COSF_START_SCALE() As Single
        Get
            ' Power-factor scale start over pair 91/92, the last of the start values.
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_START_SCALE_L).Valore, Registri(NReg.cosF_START_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.cosF_START_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.cosF_START_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property VRMS_END_SCALE() As Single
        Get
            ' First end value, at pair 93/94.
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_END_SCALE_L).Valore, Registri(NReg.VRMS_END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.VRMS_END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.VRMS_END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property IRMS_END_SCALE() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_END_SCALE_L).Valore, Registri(NReg.IRMS_END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.IRMS_END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.IRMS_END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property WATT_END_SCALE() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_END_SCALE_L).Valore, Registri(NReg.WATT_END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.WATT_END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.WATT_END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property COSF_END_SCALE() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_END_SCALE_L).Valore, Registri(NReg.cosF_END_SCALE_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.cosF_END_SCALE_L).Valore = Converter.LoShort(value)
            Registri(NReg.cosF_END_SCALE_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property DO_COUNTER() As Int32
        Get
            ' And 7 limits the value to 0..7, so writing 9 stores 1.
            Return Registri(NReg.DO_COUNTER).Valore And 7
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.DO_COUNTER).Valore = CShort(value And 7)
        End Set
    End Property

    Public Property TARATURE_CURRENT_A() As Single
        Get
            ' The six calibration properties cover indices 102 to 113: currents A, B, C first,
            ' then voltages A, B, C, each as an M/L pair.
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_CURRENT_A_L).Valore, Registri(NReg.TARATURE_CURRENT_A_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_CURRENT_A_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_CURRENT_A_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TARATURE_CURRENT_B() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_CURRENT_B_L).Valore, Registri(NReg.TARATURE_CURRENT_B_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_CURRENT_B_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_CURRENT_B_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TARATURE_CURRENT_C() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_CURRENT_C_L).Valore, Registri(NReg.TARATURE_CURRENT_C_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_CURRENT_C_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_CURRENT_C_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TARATURE_VOLTAGE_A() As Single
        Get
            ' Voltage calibrations begin at pair 108/109, directly after current C.
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_VOLTAGE_A_L).Valore, Registri(NReg.TARATURE_VOLTAGE_A_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_VOLTAGE_A_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_VOLTAGE_A_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TARATURE_VOLTAGE_B() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_VOLTAGE_B_L).Valore, Registri(NReg.TARATURE_VOLTAGE_B_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_VOLTAGE_B_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_VOLTAGE_B_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property TARATURE_VOLTAGE_C() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.TARATURE_VOLTAGE_C_L).Valore, Registri(NReg.TARATURE_VOLTAGE_C_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.TARATURE_VOLTAGE_C_L).Valore = Converter.LoShort(value)
            Registri(NReg.TARATURE_VOLTAGE_C_M).Valore = Converter.HiShort(value)
        End Set
    End Property


    Public Property OUTPUT_TYPE() As Int32
        Get
            ' Single bit at index 114, the only unpaired register between the calibration and
            ' energy blocks.
            Return Registri(NReg.OUTPUT_TYPE).Valore And 1
        End Get
        Set(ByVal value As Int32)
            Registri(NReg.OUTPUT_TYPE).Valore = CShort(value And 1)
        End Set
    End Property

    Public Property PhA_POS_ENERGY() As Single
        Get
            ' Energy counters are writable as well as readable, so a caller can preset a value;
            ' phase A uses indices 115 to 118.
            Return Converter.Shorts_To_Single(Registri(NReg.PhA_POS_ENERGY_L).Valore, Registri(NReg.PhA_POS_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhA_POS_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhA_POS_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property PhA_NEG_ENERGY() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.PhA_NEG_ENERGY_L).Valore, Registri(NReg.PhA_NEG_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhA_NEG_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhA_NEG_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property PhB_POS_ENERGY() As Single
        Get
            ' Phase B counters occupy 119 to 122.
            Return Converter.Shorts_To_Single(Registri(NReg.PhB_POS_ENERGY_L).Valore, Registri(NReg.PhB_POS_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhB_POS_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhB_POS_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property PhB_NEG_ENERGY() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.PhB_NEG_ENERGY_L).Valore, Registri(NReg.PhB_NEG_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhB_NEG_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhB_NEG_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property PhC_POS_ENERGY() As Single
        Get
            ' Phase C counters occupy 123 to 126.
            Return Converter.Shorts_To_Single(Registri(NReg.PhC_POS_ENERGY_L).Valore, Registri(NReg.PhC_POS_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhC_POS_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhC_POS_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property PhC_NEG_ENERGY() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.PhC_NEG_ENERGY_L).Valore, Registri(NReg.PhC_NEG_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.PhC_NEG_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.PhC_NEG_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property Ph3_POS_ENERGY() As Single
        Get
            ' Three-phase totals at 127 to 130, the last registers in NReg; a new register must be
            ' appended after these to keep all earlier indices.
            Return Converter.Shorts_To_Single(Registri(NReg.Ph3_POS_ENERGY_L).Valore, Registri(NReg.Ph3_POS_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.Ph3_POS_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.Ph3_POS_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property

    Public Property Ph3_NEG_ENERGY() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.Ph3_NEG_ENERGY_L).Valore, Registri(NReg.Ph3_NEG_ENERGY_M).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.Ph3_NEG_ENERGY_L).Valore = Converter.LoShort(value)
            Registri(NReg.Ph3_NEG_ENERGY_M).Valore = Converter.HiShort(value)
        End Set
    End Property


    Public ReadOnly Property IsFeramError() As Boolean
        Get
            ' Flag at bit 15 of STATUS, the highest bit this class tests.
            Return Registri(NReg.STATUS)(15)
        End Get
    End Property

    Public ReadOnly Property IsVCok() As Boolean
        Get
            ' The voltage flags sit at bits 3, 4 and 5 for phases A, B and C; they are declared
            ' here in reverse order.
            Return Registri(NReg.STATUS)(5)
        End Get
    End Property

    Public ReadOnly Property IsVBok() As Boolean
        Get
            Return Registri(NReg.STATUS)(4)
        End Get
    End Property

    Public ReadOnly Property IsVAok() As Boolean
        Get
            Return Registri(NReg.STATUS)(3)
        End Get
    End Property

    Public ReadOnly Property IsICok() As Boolean
        Get
            ' The current flags sit at bits 7, 8 and 9 for A, B and C, again declared from C down
            ' to A.
            Return Registri(NReg.STATUS)(9)
        End Get
    End Property

    Public ReadOnly Property IsIBok() As Boolean
        Get
            Return Registri(NReg.STATUS)(8)
        End Get
    End Property

    Public ReadOnly Property IsIAok() As Boolean
        Get
            Return Registri(NReg.STATUS)(7)
        End Get
    End Property

    Public ReadOnly Property IsCommunicationError() As Boolean
        Get
            ' Bit 0 of STATUS; bits 1, 2, 6 and 10 to 14 are not exposed by any property.
            Return Registri(NReg.STATUS)(0)
        End Get
    End Property

    Public ReadOnly Property TensioneFaseA() As Single
        Get
            ' Read-only value rebuilt from pair 33/34; it changes only when those registers
            ' receive new contents.
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_A_FL_LSW).Valore, Registri(NReg.VRMS_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property TensioneFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_B_FL_LSW).Valore, Registri(NReg.VRMS_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property TensioneFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_C_FL_LSW).Valore, Registri(NReg.VRMS_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property TensioneMedia() As Single
        Get
            ' Average voltage from pair 39/40, kept as its own pair rather than computed from the
            ' three phases.
            Return Converter.Shorts_To_Single(Registri(NReg.VRMS_3PH_FL_LSW).Valore, Registri(NReg.VRMS_3PH_FL_MSW).Valore)
        End Get
    End Property

    '-------------------------------------------

    Public ReadOnly Property CorrenteFaseA() As Single
        Get
            ' Current readings use pairs 41 to 48 in the order A, B, C, then the average.
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_A_FL_LSW).Valore, Registri(NReg.IRMS_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CorrenteFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_B_FL_LSW).Valore, Registri(NReg.IRMS_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CorrenteFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_C_FL_LSW).Valore, Registri(NReg.IRMS_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CorrenteMedia() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.IRMS_3PH_FL_LSW).Valore, Registri(NReg.IRMS_3PH_FL_MSW).Valore)
        End Get
    End Property

    '-------------------------------------------

    Public ReadOnly Property PotenzaAttivaFaseA() As Single
        Get
            ' Active power uses pairs 49 to 56 in the same A, B, C, three-phase order as the other
            ' measurements.
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_A_FL_LSW).Valore, Registri(NReg.WATT_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaAttivaFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_B_FL_LSW).Valore, Registri(NReg.WATT_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaAttivaFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_C_FL_LSW).Valore, Registri(NReg.WATT_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaAttivaTrifase() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.WATT_3PH_FL_LSW).Valore, Registri(NReg.WATT_3PH_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaReattivaFaseA() As Single
        Get
            ' Reactive power occupies pairs 57 to 64.
            Return Converter.Shorts_To_Single(Registri(NReg.VAR_A_FL_LSW).Valore, Registri(NReg.VAR_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaReattivaFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VAR_B_FL_LSW).Valore, Registri(NReg.VAR_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaReattivaFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VAR_C_FL_LSW).Valore, Registri(NReg.VAR_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaReattivaTrifase() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VAR_3PH_FL_LSW).Valore, Registri(NReg.VAR_3PH_FL_MSW).Valore)
        End Get
    End Property

    '-------------------------------------------------------------------------

    Public ReadOnly Property PotenzaApparenteFaseA() As Single
        Get
            ' Apparent power occupies pairs 65 to 72.
            Return Converter.Shorts_To_Single(Registri(NReg.VA_A_FL_LSW).Valore, Registri(NReg.VA_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaApparenteFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VA_B_FL_LSW).Valore, Registri(NReg.VA_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaApparenteFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VA_C_FL_LSW).Valore, Registri(NReg.VA_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property PotenzaApparenteTrifase() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.VA_3PH_FL_LSW).Valore, Registri(NReg.VA_3PH_FL_MSW).Valore)
        End Get
    End Property

    '--------------------------------------------

    Public ReadOnly Property CosFiFaseA() As Single
        Get
            ' Power factor occupies pairs 73 to 80; like the other measurements, it is taken as
            ' stored and not computed from the power values.
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_A_FL_LSW).Valore, Registri(NReg.cosF_A_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CosFiFaseB() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_B_FL_LSW).Valore, Registri(NReg.cosF_B_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CosFiFaseC() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_C_FL_LSW).Valore, Registri(NReg.cosF_C_FL_MSW).Valore)
        End Get
    End Property

    Public ReadOnly Property CosFiTrifase() As Single
        Get
            Return Converter.Shorts_To_Single(Registri(NReg.cosF_3PH_FL_LSW).Valore, Registri(NReg.cosF_3PH_FL_MSW).Valore)
        End Get
    End Property

    '----------------------------------------------------------

    Public ReadOnly Property Frequenza() As Single
        Get
            ' Frequency from pair 81/82, the last of the read-only measurements.
            Return Converter.Shorts_To_Single(Registri(NReg.FREQ_FL_LSW).Valore, Registri(NReg.FREQ_FL_MSW).Valore)
        End Get
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the position of COMMAND (31) as an Integer; it does not read any register's
            ' contents.
            Return NReg.COMMAND
        End Get
    End Property

    ''' <summary>
    ''' Plain flag with no link to any register; it starts as False.
    ''' </summary>
    Private mResetEnergia As Boolean = False
    ''' <summary>
    ''' A Function/Sub overload pair acts as getter and setter, chosen by whether the Boolean
    ''' argument is passed.
    ''' </summary>
    Public Function ResetEnergia() As Boolean
        Return mResetEnergia
    End Function
    Public Sub ResetEnergia(ByVal value As Boolean)
        mResetEnergia = value
    End Sub


    Public Overrides Function ParametriStampa() As System.Collections.ArrayList
        ' A new empty list is built on every call, so callers always get nothing to print and can
        ' modify the result freely.
        Dim a As New ArrayList
        Return a
    End Function

    Private Sub readFromIni(ByVal ini As INI)
        ' Does nothing for Nothing. Otherwise it only reads the current section and assigns it
        ' back, loading no keys.
        If ini IsNot Nothing Then
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End If
    End Sub

    Private Sub writeToIni(ByVal ini As INI)
        ' Same shape as readFromIni: it skips Nothing and otherwise reassigns the current section
        ' without writing keys.
        If ini IsNot Nothing Then
            With ini
                Dim sezioneCorrente As String = .Sezione
                .Sezione = sezioneCorrente
            End With
        End If
    End Sub


    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String, ByVal oldZNET As Boolean)
        ' The base loads its own data first, with the caller's section and oldZNET passed through
        ' unchanged.
        MyBase.Carica(ini, sezione, oldZNET)

        ' Selecting the section dereferences ini, so Nothing fails here even though readFromIni
        ' would accept it. Setting it after the base call means readFromIni starts from sezione,
        ' whatever section the base left selected.
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub

    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
        ' This overload is for callers without the flag; it passes oldZNET as False.
        Me.Carica(ini, sezione, False)
    End Sub

    Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
        ' Base data is written first, then the section is reselected so writeToIni starts from
        ' sezione, whatever section the base call left active.
        MyBase.Salva(ini, sezione)

        ini.Sezione = sezione
        writeToIni(ini)
    End Sub


End Class
End Namespace
