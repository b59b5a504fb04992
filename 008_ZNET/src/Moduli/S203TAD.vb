' Wraps a device whose state lives in a numbered register array inherited from Modulo. NReg gives
' each register its index, and every property here reads or writes those registers instead of
' keeping a field of its own. Configuration values come in four forms: a byte or a bit of one
' register, a small masked code, or a 32-bit quantity spread over an _M/_L (or _MSW/_LSW) register
' pair that Converter joins and splits. Measurements, energy totals and STATUS bits are exposed
' read-only. Carica and Salva run the base load or save first, then point the INI at the section
' and run the class-specific step, and StatusRegister gives the base class the register index it
' should use.
Imports Landador.Utils
Imports Landador.Configurazione

Namespace Moduli

    ''' <summary>
    ''' Derives from Modulo, which supplies Registri, Carica, Salva and the overridable
    ''' IndirizzoReg, BaudRate and StatusRegister used below. Every register access goes through
    ''' Me.Registri indexed by an NReg value, so the enum order is the contract between this class
    ''' and the register array.
    ''' </summary>
    Public Class S203TAD

        Inherits Modulo
        ''' <summary>
        ''' Public 16-bit command code declared as UInt16 so it fits a register word. No member of
        ''' this class writes it anywhere itself; it is only exposed to callers.
        ''' </summary>
        Public Const CMD_RESET As UInt16 = &HDEAD


        ''' <summary>
        ''' Only MACHINE_ID has an explicit value; every later member takes its position as its
        ''' index. So CHECK_TA is 1, CT_RATIO_M is 3, COMMAND is 36, STATUS is 37 and
        ''' ReactiveNegativeEnergyTOT_L is 153. Inserting, removing or reordering a member shifts
        ''' every later index, and with it every register the properties below touch.
        ''' </summary>
        Public Enum NReg As Integer
            MACHINE_ID = 0
            CHECK_TA
            PHASE_RETR
            ''' <summary>
            ''' Two-word values are declared with the _M word first and the _L word at the next
            ''' index. For example, CT_RATIO_M is 3 and CT_RATIO_L is 4. The properties name both
            ''' halves explicitly, so they do not rely on this adjacency.
            ''' </summary>
            CT_RATIO_M
            CT_RATIO_L
            START_SCALE_M
            START_SCALE_L
            END_SCALE_M
            END_SCALE_L
            CHECK_FREQ

            ''' <summary>
            ''' ADDR_PARITY (10) and BAUDR_DELAY (11) each pack two settings into one register,
            ''' split by HiByte and LoByte in the properties below.
            ''' </summary>
            ADDR_PARITY
            BAUDR_DELAY
            INSERTION_TYPE
            POWER_FREQENCY
            STOP_BITS
            RETRASMISSION
            OUT_START_SCALE_M
            OUT_START_SCALE_L
            OUT_END_SCALE_M

            OUT_END_SCALE_L
            DO_ENERGY_RATIO_M
            DO_ENERGY_RATIO_L
            ACTIVE_ENERGY_RATIO_M
            ACTIVE_ENERGY_RATIO_L
            CMD_AUX_1
            CMD_AUX_2
            TV_RATIO_M
            TV_RATIO_L

            DO_PHASE
            TYPE_S203
            DO_NC
            REACTIVE_ENERGY_RATIO_M
            REACTIVE_ENERGY_RATIO_L
            CFG_FLAGS
            DEMAND_TIME
            CUT_OFF_CURRENT
            ''' <summary>
            ''' COMMAND is index 36. It is the value StatusRegister returns to the base class.
            ''' </summary>
            COMMAND

            ''' <summary>
            ''' STATUS is index 37. The diagnostic properties read individual bits of it.
            ''' </summary>
            STATUS
            ''' <summary>
            ''' The measurement block starts here at 38. Each quantity takes an MSW then an LSW
            ''' register, for phases A, B, C and then 3PH. So VRMS spans 38 to 45, IRMS 46 to 53,
            ''' WATT 54 to 61, VAR 62 to 69, VA 70 to 77 and cosF 78 to 85.
            ''' </summary>
            VRMS_A_FL_MSW
            VRMS_A_FL_LSW
            VRMS_B_FL_MSW
            VRMS_B_FL_LSW
            VRMS_C_FL_MSW
            VRMS_C_FL_LSW
            VRMS_3PH_FL_MSW
            VRMS_3PH_FL_LSW

            IRMS_A_FL_MSW
            IRMS_A_FL_LSW
            IRMS_B_FL_MSW
            IRMS_B_FL_LSW
            IRMS_C_FL_MSW
            IRMS_C_FL_LSW
            IRMS_3PH_FL_MSW
            IRMS_3PH_FL_LSW

            WATT_A_FL_MSW
            WATT_A_FL_LSW
            WATT_B_FL_MSW
            WATT_B_FL_LSW
            WATT_C_FL_MSW
            WATT_C_FL_LSW
            WATT_3PH_FL_MSW
            WATT_3PH_FL_LSW

            VAR_A_FL_MSW
            VAR_A_FL_LSW
            VAR_B_FL_MSW
            VAR_B_FL_LSW
            VAR_C_FL_MSW
            VAR_C_FL_LSW
            VAR_3PH_FL_MSW
            VAR_3PH_FL_LSW

            VA_A_FL_MSW
            VA_A_FL_LSW
            VA_B_FL_MSW
            VA_B_FL_LSW
            VA_C_FL_MSW
            VA_C_FL_LSW
            VA_3PH_FL_MSW
            VA_3PH_FL_LSW

            cosF_A_FL_MSW
            cosF_A_FL_LSW
            cosF_B_FL_MSW
            cosF_B_FL_LSW
            cosF_C_FL_MSW
            cosF_C_FL_LSW
            cosF_3PH_FL_MSW
            cosF_3PH_FL_LSW

            ''' <summary>
            ''' Frequency occupies 86 (MSW) and 87 (LSW), right after the cosF block.
            ''' </summary>
            FREQ_FL_MSW
            FREQ_FL_LSW
            DISPLAY_MODE
            LANGUAGE
            ABILITA_PASSWORD
            ''' <summary>
            ''' Scale limits start at 91. The start pairs run VRMS, IRMS, WATT, cosF from 91 to 98,
            ''' and the end pairs follow in the same order from 99 to 106.
            ''' </summary>
            VRMS_START_SCALE_M
            VRMS_START_SCALE_L
            IRMS_START_SCALE_M

            IRMS_START_SCALE_L
            WATT_START_SCALE_M
            WATT_START_SCALE_L
            cosF_START_SCALE_M
            cosF_START_SCALE_L
            VRMS_END_SCALE_M
            VRMS_END_SCALE_L
            IRMS_END_SCALE_M

            IRMS_END_SCALE_L
            WATT_END_SCALE_M
            WATT_END_SCALE_L
            cosF_END_SCALE_M
            cosF_END_SCALE_L
            DO_COUNTER
            ''' <summary>
            ''' The calibration pairs run from 108 to 119: currents A, B, C, then voltages A, B, C,
            ''' each as _M then _L.
            ''' </summary>
            TARATURE_CURRENT_A_M
            TARATURE_CURRENT_A_L
            TARATURE_CURRENT_B_M

            TARATURE_CURRENT_B_L
            TARATURE_CURRENT_C_M
            TARATURE_CURRENT_C_L
            TARATURE_VOLTAGE_A_M
            TARATURE_VOLTAGE_A_L
            TARATURE_VOLTAGE_B_M
            TARATURE_VOLTAGE_B_L
            TARATURE_VOLTAGE_C_M

            TARATURE_VOLTAGE_C_L
            FIRMWARE_VERSION
            OUTPUT_TYPE
            ''' <summary>
            ''' Energy counters run from 122 to 153 as sixteen _M/_L pairs. The order is active
            ''' positive/negative for A, B, C and TOT, then the same for reactive.
            ''' </summary>
            ActivePositiveEnergyA_M
            ActivePositiveEnergyA_L
            ActiveNegativeEnergyA_M
            ActiveNegativeEnergyA_L
            ActivePositiveEnergyB_M

            ActivePositiveEnergyB_L
            ActiveNegativeEnergyB_M
            ActiveNegativeEnergyB_L
            ActivePositiveEnergyC_M
            ActivePositiveEnergyC_L
            ActiveNegativeEnergyC_M
            ActiveNegativeEnergyC_L
            ActivePositiveEnergyTOT_M

            ActivePositiveEnergyTOT_L
            ActiveNegativeEnergyTOT_M
            ActiveNegativeEnergyTOT_L
            ReactivePositiveEnergyA_M
            ReactivePositiveEnergyA_L
            ReactiveNegativeEnergyA_M
            ReactiveNegativeEnergyA_L
            ReactivePositiveEnergyB_M

            ReactivePositiveEnergyB_L
            ReactiveNegativeEnergyB_M
            ReactiveNegativeEnergyB_L
            ReactivePositiveEnergyC_M
            ReactivePositiveEnergyC_L
            ReactiveNegativeEnergyC_M
            ReactiveNegativeEnergyC_L
            ReactivePositiveEnergyTOT_M

            ReactivePositiveEnergyTOT_L
            ReactiveNegativeEnergyTOT_M
            ReactiveNegativeEnergyTOT_L
        End Enum

        ''' <summary>
        ''' Typed As UShort, so each code stays within a 16-bit register word. Within each of the
        ''' two groups the codes are ordered positive A, B, C, then negative A, B, C.
        ''' </summary>
        Public Enum CMD_ENERGY As UShort
            ACTIVE_POSITIVE_A = &HBACA
            ACTIVE_POSITIVE_B = &HBACB
            ACTIVE_POSITIVE_C = &HBACC
            ACTIVE_NEGATIVE_A = &HBACD
            ACTIVE_NEGATIVE_B = &HBACE
            ACTIVE_NEGATIVE_C = &HBACF

            REACTIVE_POSITIVE_A = &HBADA
            REACTIVE_POSITIVE_B = &HBADB
            REACTIVE_POSITIVE_C = &HBADC
            REACTIVE_NEGATIVE_A = &HBADD
            REACTIVE_NEGATIVE_B = &HBADE
            REACTIVE_NEGATIVE_C = &HBADF
        End Enum

#Region "variabili private"

        ''' <summary>
        ''' Flag read and written only through the two ResetEnergia overloads. It is not backed by
        ''' any register, so register reads and writes never change it.
        ''' </summary>
        Private mResetEnergia As Boolean = False

        ''' <summary>
        ''' An upper bound of 5 gives six elements, all zero at construction. That is the same count
        ''' as the active codes in CMD_ENERGY.
        ''' </summary>
        Private mSetActiveEnergyCounters As UInteger() = New UInteger(5) {}
        ''' <summary>
        ''' Six elements, zero-initialised. That is the same count as the reactive codes in
        ''' CMD_ENERGY.
        ''' </summary>
        Private mSetReactiveEnergyCounters As UInteger() = New UInteger(5) {}
#End Region

#Region "properties"

        ''' <summary>
        ''' The getter hands out the array itself, so a caller that edits an element edits this
        ''' object's array. The setter stores whatever reference it receives, with no length check,
        ''' and Nothing is accepted.
        ''' </summary>
        Public Property SetActiveEnergyCounters As UInteger()
            Get
                Return mSetActiveEnergyCounters
            End Get
            Set(ByVal Value As UInteger())
                mSetActiveEnergyCounters = Value
            End Set
        End Property

        ''' <summary>
        ''' Same sharing rules as SetActiveEnergyCounters: returned by reference and replaced
        ''' without checks on length or Nothing.
        ''' </summary>
        Public Property SetReactiveEnergyCounters As UInteger()
            Get
                Return mSetReactiveEnergyCounters
            End Get
            Set(ByVal Value As UInteger())
                mSetReactiveEnergyCounters = Value
            End Set
        End Property
#End Region

#Region "campi di memoria dell' apparato non modificabili "


        ''' <summary>
        ''' The device address is the HiByte of ADDR_PARITY (index 10), and Parity uses the LoByte
        ''' of the same register. The two properties address different bytes of one register, so
        ''' setting one does not go through the other.
        ''' </summary>
        Public Overrides Property IndirizzoReg As Integer
            Get
                Return Me.Registri(NReg.ADDR_PARITY).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.ADDR_PARITY).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter reduces the low byte Mod 4, so it always returns 0 to 3. The setter stores
        ''' Value unreduced, so writing 6 reads back as 2.
        ''' </summary>
        Public Property Parity As Integer
            Get
                Return Me.Registri(NReg.ADDR_PARITY).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.ADDR_PARITY).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The HiByte of BAUDR_DELAY (index 11) is returned exactly as stored, with no translation
        ''' to or from another unit.
        ''' </summary>
        Public Overrides Property BaudRate As Integer
            Get
                Return Me.Registri(NReg.BAUDR_DELAY).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR_DELAY).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The communication delay is the LoByte of the same BAUDR_DELAY register that holds
        ''' BaudRate.
        ''' </summary>
        Public Property RitardoComunicazione As Integer
            Get
                Return Me.Registri(NReg.BAUDR_DELAY).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR_DELAY).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Only bit 0 of CHECK_TA (index 1) is read or written, through the register's bit indexer.
        ''' </summary>
        Public Property IsTACompensato As Boolean
            Get
                Return Me.Registri(NReg.CHECK_TA)(0)
            End Get
            Set(ByVal value As Boolean)
                Me.Registri(NReg.CHECK_TA)(0) = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the masked codes further down, PHASE_RETR (index 2) is passed through whole in
        ''' both directions.
        ''' </summary>
        Public Property FaseRitrasmessa As Integer
            Get
                Return Me.Registri(NReg.PHASE_RETR).Valore
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.PHASE_RETR).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter passes the _L register (4) first and the _M register (3) second to
        ''' Converter.Shorts_To_Single. The setter splits Value with LoShort into _L and HiShort
        ''' into _M. Every Single and UInteger pair property below follows this same pattern.
        ''' </summary>
        Public Property CT_Ratio As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.CT_RATIO_L).Valore, Me.Registri(NReg.CT_RATIO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                ' The low word is written before the high word. Between the two assignments the
                ' pair holds the new low half with the old high half.
                Me.Registri(NReg.CT_RATIO_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.CT_RATIO_M).Valore = Converter.HiShort(Value)

            End Set
        End Property

        ''' <summary>
        ''' Input scale start uses pair 5/6; EndScaleIN below uses 7/8.
        ''' </summary>
        Public Property StartScaleIN As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.START_SCALE_L).Valore, Me.Registri(NReg.START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property EndScaleIN As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.END_SCALE_L).Valore, Me.Registri(NReg.END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.END_SCALE_M).Valore = Converter.HiShort(Value)

            End Set
        End Property


        ''' <summary>
        ''' Only bit 0 of CHECK_FREQ (index 9) is used.
        ''' </summary>
        Public Property IsFreqCompensata As Boolean
            Get
                Return Me.Registri(NReg.CHECK_FREQ)(0)
            End Get
            Set(ByVal value As Boolean)
                Me.Registri(NReg.CHECK_FREQ)(0) = value
            End Set
        End Property

        ''' <summary>
        ''' INSERTION_TYPE (index 12) is read and written whole, with no mask.
        ''' </summary>
        Public Property InsertionType As Integer
            Get
                Return Me.Registri(NReg.INSERTION_TYPE).Valore
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.INSERTION_TYPE).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' Masked with &amp;H1 in both directions, so only 0 or 1 survives. Writing 2 stores 0 and
        ''' writing 3 stores 1.
        ''' </summary>
        Public Property PowerFrequency As Integer
            Get
                Return Me.Registri(NReg.POWER_FREQENCY).Valore And &H1
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.POWER_FREQENCY).Valore = Value And &H1
            End Set
        End Property

        ''' <summary>
        ''' The getter collapses any nonzero stored value to 1.
        ''' </summary>
        Public Property StopBits As Integer
            Get
                Dim ris As Integer
                If Me.Registri(NReg.STOP_BITS).Valore = 0 Then
                    ris = 0
                Else
                    ris = 1
                End If
                Return ris
            End Get
            Set(ByVal Value As Integer)
                ' The setter normalises the same way: 0 stays 0, and any other value, including -1
                ' or 2, is stored as 1.
                If Value = 0 Then
                    Me.Registri(NReg.STOP_BITS).Valore = 0
                Else
                    Me.Registri(NReg.STOP_BITS).Valore = 1
                End If
            End Set
        End Property

        ''' <summary>
        ''' &amp;H3 keeps the low two bits, so the range is 0 to 3. Writing 5 stores 1.
        ''' </summary>
        Public Property Retrasmission As Integer
            Get
                Return Me.Registri(NReg.RETRASMISSION).Valore And &H3
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.RETRASMISSION).Valore = Value And &H3
            End Set
        End Property

        ''' <summary>
        ''' Output scale start uses pair 16/17; EndScaleOUT below uses 18/19.
        ''' </summary>
        Public Property StartScaleOUT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.OUT_START_SCALE_L).Valore, Me.Registri(NReg.OUT_START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.OUT_START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.OUT_START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property EndScaleOUT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.OUT_END_SCALE_L).Valore, Me.Registri(NReg.OUT_END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.OUT_END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.OUT_END_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Same pair layout as the Single properties (20/21), but decoded with Shorts_To_UInteger,
        ''' so callers get a UInteger rather than a Single.
        ''' </summary>
        Public Property DO_ENERGY_RATIO As UInteger
            Get
                Return Converter.Shorts_To_UInteger(Me.Registri(NReg.DO_ENERGY_RATIO_L).Valore, Me.Registri(NReg.DO_ENERGY_RATIO_M).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Me.Registri(NReg.DO_ENERGY_RATIO_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.DO_ENERGY_RATIO_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Pair 22/23, decoded as a Single, unlike DO_ENERGY_RATIO just above.
        ''' </summary>
        Public Property ACTIVE_ENERGY_RATIO As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ACTIVE_ENERGY_RATIO_L).Valore, Me.Registri(NReg.ACTIVE_ENERGY_RATIO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.ACTIVE_ENERGY_RATIO_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.ACTIVE_ENERGY_RATIO_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Pair 31/32. It is not next to ACTIVE_ENERGY_RATIO in the enum, because DO_PHASE,
        ''' TYPE_S203 and DO_NC sit between them.
        ''' </summary>
        Public Property REACTIVE_ENERGY_RATIO As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.REACTIVE_ENERGY_RATIO_L).Valore, Me.Registri(NReg.REACTIVE_ENERGY_RATIO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.REACTIVE_ENERGY_RATIO_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.REACTIVE_ENERGY_RATIO_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Pair 26/27, placed after the CMD_AUX registers 24 and 25, which have no property here.
        ''' </summary>
        Public Property TV_Ratio As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TV_RATIO_L).Valore, Me.Registri(NReg.TV_RATIO_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TV_RATIO_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TV_RATIO_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' &amp;H7 keeps three bits, so the range is 0 to 7. Writing 9 stores 1.
        ''' </summary>
        Public Property DO_PHASE As Integer
            Get
                Return Me.Registri(NReg.DO_PHASE).Valore And &H7
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.DO_PHASE).Valore = Value And &H7
            End Set
        End Property

        ''' <summary>
        ''' &amp;H3 limits the type code to 0 to 3 in both directions.
        ''' </summary>
        Public Property TypeS203 As Integer
            Get
                Return Me.Registri(NReg.TYPE_S203).Valore And &H3
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.TYPE_S203).Valore = Value And &H3
            End Set
        End Property

        ''' <summary>
        ''' Backed by the DO_NC register (30), masked to 0 or 1.
        ''' </summary>
        Public Property LogicDO As Integer
            Get
                Return Me.Registri(NReg.DO_NC).Valore And &H1
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.DO_NC).Valore = Value And &H1
            End Set
        End Property

        ''' <summary>
        ''' DISPLAY_MODE (88) masked to its lowest bit.
        ''' </summary>
        Public Property DisplayMode As Integer
            Get
                Return Me.Registri(NReg.DISPLAY_MODE).Valore And &H1
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.DISPLAY_MODE).Valore = Value And &H1
            End Set
        End Property

        ''' <summary>
        ''' LANGUAGE (89) masked to its lowest bit, so only two values can be kept.
        ''' </summary>
        Public Property Language As Integer
            Get
                Return Me.Registri(NReg.LANGUAGE).Valore And &H1
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.LANGUAGE).Valore = Value And &H1
            End Set
        End Property

        ''' <summary>
        ''' The getter looks only at bit 0, so a register holding 2 reads as 0 and one holding 3
        ''' reads as 1.
        ''' </summary>
        Public Property AbilitaPassword As Integer
            Get
                If (Me.Registri(NReg.ABILITA_PASSWORD)(0) = True) Then
                    Return 1
                End If
                Return 0
            End Get
            Set(ByVal Value As Integer)
                ' The setter overwrites the whole register with 0 or 1, which clears every other
                ' bit rather than changing bit 0 alone.
                If Value = 0 Then
                    Me.Registri(NReg.ABILITA_PASSWORD).Valore = 0
                Else
                    Me.Registri(NReg.ABILITA_PASSWORD).Valore = 1
                End If ' forzo ad accendere il bit 0 
            End Set
        End Property

        ''' <summary>
        ''' VRMS start pair 91/92. The IRMS, WATT and cosF start pairs follow at 93/94, 95/96 and
        ''' 97/98.
        ''' </summary>
        Public Property VRMS_START_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_START_SCALE_L).Valore, Me.Registri(NReg.VRMS_START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.VRMS_START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.VRMS_START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property IRMS_START_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_START_SCALE_L).Valore, Me.Registri(NReg.IRMS_START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.IRMS_START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.IRMS_START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property WATT_START_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_START_SCALE_L).Valore, Me.Registri(NReg.WATT_START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.WATT_START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.WATT_START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property COSF_START_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_START_SCALE_L).Valore, Me.Registri(NReg.cosF_START_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.cosF_START_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.cosF_START_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' End-scale pairs begin here at 99/100 for VRMS, then 101/102, 103/104 and 105/106.
        ''' </summary>
        Public Property VRMS_END_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_END_SCALE_L).Valore, Me.Registri(NReg.VRMS_END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.VRMS_END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.VRMS_END_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property IRMS_END_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_END_SCALE_L).Valore, Me.Registri(NReg.IRMS_END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.IRMS_END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.IRMS_END_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property WATT_END_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_END_SCALE_L).Valore, Me.Registri(NReg.WATT_END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.WATT_END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.WATT_END_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property COSF_END_SCALE As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_END_SCALE_L).Valore, Me.Registri(NReg.cosF_END_SCALE_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.cosF_END_SCALE_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.cosF_END_SCALE_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' &amp;HF keeps four bits, so the range is 0 to 15. Writing 17 stores 1.
        ''' </summary>
        Public Property DO_COUNTER As Integer
            Get
                Return Me.Registri(NReg.DO_COUNTER).Valore And &HF
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.DO_COUNTER).Valore = Value And &HF
            End Set
        End Property
#End Region

#Region "cfg flags"
        ''' <summary>
        ''' Only bit 0 of CFG_FLAGS (33) is exposed; no property here reads the other bits.
        ''' </summary>
        Public Property BloccoModificaViaModbus As Boolean
            Get
                Return Me.Registri(NReg.CFG_FLAGS)(0)
            End Get
            Set(ByVal value As Boolean)
                Me.Registri(NReg.CFG_FLAGS)(0) = value
            End Set
        End Property
#End Region

#Region "altro"
        ''' <summary>
        ''' DEMAND_TIME (34) is passed through as a Short with no mask or range check.
        ''' </summary>
        Public Property DemandTime As Short
            Get
                Return Me.Registri(NReg.DEMAND_TIME).Valore
            End Get
            Set(ByVal Value As Short)
                Me.Registri(NReg.DEMAND_TIME).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' CUT_OFF_CURRENT (35) is passed through as a Short, like DemandTime.
        ''' </summary>
        Public Property CutOffCurrent As Short
            Get
                Return Me.Registri(NReg.CUT_OFF_CURRENT).Valore
            End Get
            Set(ByVal Value As Short)
                Me.Registri(NReg.CUT_OFF_CURRENT).Valore = Value
            End Set
        End Property



        ''' <summary>
        ''' Current calibration for phase A uses pair 108/109. B and C follow at 110/111 and
        ''' 112/113.
        ''' </summary>
        Public Property TARATURE_CURRENT_A As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_CURRENT_A_L).Valore, Me.Registri(NReg.TARATURE_CURRENT_A_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_CURRENT_A_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_CURRENT_A_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property TARATURE_CURRENT_B As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_CURRENT_B_L).Valore, Me.Registri(NReg.TARATURE_CURRENT_B_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_CURRENT_B_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_CURRENT_B_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property TARATURE_CURRENT_C As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_CURRENT_C_L).Valore, Me.Registri(NReg.TARATURE_CURRENT_C_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_CURRENT_C_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_CURRENT_C_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Voltage calibration for phase A uses pair 114/115. B and C follow at 116/117 and
        ''' 118/119.
        ''' </summary>
        Public Property TARATURE_VOLTAGE_A As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_VOLTAGE_A_L).Valore, Me.Registri(NReg.TARATURE_VOLTAGE_A_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_VOLTAGE_A_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_VOLTAGE_A_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property TARATURE_VOLTAGE_B As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_VOLTAGE_B_L).Valore, Me.Registri(NReg.TARATURE_VOLTAGE_B_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_VOLTAGE_B_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_VOLTAGE_B_M).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property TARATURE_VOLTAGE_C As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.TARATURE_VOLTAGE_C_L).Valore, Me.Registri(NReg.TARATURE_VOLTAGE_C_M).Valore)
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.TARATURE_VOLTAGE_C_L).Valore = Converter.LoShort(Value)
                Me.Registri(NReg.TARATURE_VOLTAGE_C_M).Valore = Converter.HiShort(Value)
            End Set
        End Property


        ''' <summary>
        ''' OUTPUT_TYPE (121) is masked to 0 or 1. FIRMWARE_VERSION at 120 has no property in this
        ''' class.
        ''' </summary>
        Public Property OUTPUT_TYPE As Integer
            Get
                Return Me.Registri(NReg.OUTPUT_TYPE).Valore And &H1
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.OUTPUT_TYPE).Valore = Value And &H1
            End Set
        End Property
#End Region

#Region "Energia"
        ''' <summary>
        ''' The energy totals have getters only. Each decodes its _L/_M pair through
        ''' Shorts_To_Single; this one uses 123 and 122.
        ''' </summary>
        Public ReadOnly Property ActivePositiveEnergyA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActivePositiveEnergyA_L).Valore, Me.Registri(NReg.ActivePositiveEnergyA_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActiveNegativeEnergyA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActiveNegativeEnergyA_L).Valore, Me.Registri(NReg.ActiveNegativeEnergyA_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActivePositiveEnergyB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActivePositiveEnergyB_L).Valore, Me.Registri(NReg.ActivePositiveEnergyB_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActiveNegativeEnergyB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActiveNegativeEnergyB_L).Valore, Me.Registri(NReg.ActiveNegativeEnergyB_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActivePositiveEnergyC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActivePositiveEnergyC_L).Valore, Me.Registri(NReg.ActivePositiveEnergyC_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActiveNegativeEnergyC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActiveNegativeEnergyC_L).Valore, Me.Registri(NReg.ActiveNegativeEnergyC_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' The phase total for active positive energy uses pair 134/135. It comes from the device
        ''' registers rather than being summed here from A, B and C.
        ''' </summary>
        Public ReadOnly Property ActivePositiveEnergyTOT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActivePositiveEnergyTOT_L).Valore, Me.Registri(NReg.ActivePositiveEnergyTOT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ActiveNegativeEnergyTOT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ActiveNegativeEnergyTOT_L).Valore, Me.Registri(NReg.ActiveNegativeEnergyTOT_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' The reactive counters start at pair 138/139 and keep the same positive/negative,
        ''' A/B/C/TOT order as the active ones.
        ''' </summary>
        Public ReadOnly Property ReactivePositiveEnergyA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactivePositiveEnergyA_L).Valore, Me.Registri(NReg.ReactivePositiveEnergyA_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ReactiveNegativeEnergyA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactiveNegativeEnergyA_L).Valore, Me.Registri(NReg.ReactiveNegativeEnergyA_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ReactivePositiveEnergyB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactivePositiveEnergyB_L).Valore, Me.Registri(NReg.ReactivePositiveEnergyB_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ReactiveNegativeEnergyB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactiveNegativeEnergyB_L).Valore, Me.Registri(NReg.ReactiveNegativeEnergyB_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ReactivePositiveEnergyC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactivePositiveEnergyC_L).Valore, Me.Registri(NReg.ReactivePositiveEnergyC_M).Valore)
            End Get
        End Property
        Public ReadOnly Property ReactiveNegativeEnergyC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactiveNegativeEnergyC_L).Valore, Me.Registri(NReg.ReactiveNegativeEnergyC_M).Valore)
            End Get
        End Property
        ''' <summary>
        ''' The reactive totals use 150/151 (positive) and 152/153 (negative), the last indices in
        ''' NReg.
        ''' </summary>
        Public ReadOnly Property ReactivePositiveEnergyTOT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactivePositiveEnergyTOT_L).Valore, Me.Registri(NReg.ReactivePositiveEnergyTOT_M).Valore)
            End Get
        End Property

        Public ReadOnly Property ReactiveNegativeEnergyTOT As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.ReactiveNegativeEnergyTOT_L).Valore, Me.Registri(NReg.ReactiveNegativeEnergyTOT_M).Valore)
            End Get
        End Property
#End Region

#Region "diagnostica"
        ''' <summary>
        ''' Each diagnostic flag is one bit of STATUS (37): bit 0 is communication error, bits 3 to
        ''' 5 are voltages A to C, bit 6 is phase order, bits 7 to 9 are currents A to C, and bit 15
        ''' is FERAM. Bits 1, 2 and 10 to 14 have no property.
        ''' </summary>
        Public ReadOnly Property IsCommunicationError As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(0)
            End Get
        End Property
        Public ReadOnly Property IsVAok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(3)
            End Get
        End Property
        Public ReadOnly Property IsVBok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(4)
            End Get
        End Property
        Public ReadOnly Property IsVCok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(5)
            End Get
        End Property
        Public ReadOnly Property IsOrderPhaseOK As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(6)
            End Get
        End Property
        Public ReadOnly Property IsIAok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(7)
            End Get
        End Property
        Public ReadOnly Property IsIBok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(8)
            End Get
        End Property
        Public ReadOnly Property IsICok As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(9)
            End Get
        End Property

        ''' <summary>
        ''' Bit 15 is the top bit of the 16-bit STATUS word.
        ''' </summary>
        Public ReadOnly Property IsFeramError As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(15)
            End Get
        End Property


#End Region

#Region "valori scalati in float"

        ''' <summary>
        ''' The measured values pass the LSW register first and the MSW second, matching the _L/_M
        ''' order of the configuration pairs. TensioneFaseA reads 39 then 38.
        ''' </summary>
        Public ReadOnly Property TensioneFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_A_FL_LSW).Valore, Me.Registri(NReg.VRMS_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property TensioneFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_B_FL_LSW).Valore, Me.Registri(NReg.VRMS_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property TensioneFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_C_FL_LSW).Valore, Me.Registri(NReg.VRMS_C_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' The three-phase value comes from its own pair (45/44) and is not averaged here from the
        ''' per-phase properties.
        ''' </summary>
        Public ReadOnly Property TensioneMedia As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VRMS_3PH_FL_LSW).Valore, Me.Registri(NReg.VRMS_3PH_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' Phase currents use 47/46, 49/48 and 51/50, and the three-phase current uses 53/52.
        ''' </summary>
        Public ReadOnly Property CorrenteFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_A_FL_LSW).Valore, Me.Registri(NReg.IRMS_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CorrenteFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_B_FL_LSW).Valore, Me.Registri(NReg.IRMS_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CorrenteFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_C_FL_LSW).Valore, Me.Registri(NReg.IRMS_C_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CorrenteMedia As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.IRMS_3PH_FL_LSW).Valore, Me.Registri(NReg.IRMS_3PH_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Active power uses 55/54, 57/56 and 59/58 for phases A to C, and 61/60 for the
        ''' three-phase total.
        ''' </summary>
        Public ReadOnly Property PotenzaAttivaFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_A_FL_LSW).Valore, Me.Registri(NReg.WATT_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaAttivaFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_B_FL_LSW).Valore, Me.Registri(NReg.WATT_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaAttivaFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_C_FL_LSW).Valore, Me.Registri(NReg.WATT_C_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaAttivaTrifase As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.WATT_3PH_FL_LSW).Valore, Me.Registri(NReg.WATT_3PH_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Reactive power follows the same pattern at 62 to 69.
        ''' </summary>
        Public ReadOnly Property PotenzaReattivaFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VAR_A_FL_LSW).Valore, Me.Registri(NReg.VAR_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaReattivaFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VAR_B_FL_LSW).Valore, Me.Registri(NReg.VAR_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaReattivaFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VAR_C_FL_LSW).Valore, Me.Registri(NReg.VAR_C_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaReattivaTrifase As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VAR_3PH_FL_LSW).Valore, Me.Registri(NReg.VAR_3PH_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Apparent power follows the same pattern at 70 to 77.
        ''' </summary>
        Public ReadOnly Property PotenzaApparenteFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VA_A_FL_LSW).Valore, Me.Registri(NReg.VA_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaApparenteFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VA_B_FL_LSW).Valore, Me.Registri(NReg.VA_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaApparenteFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VA_C_FL_LSW).Valore, Me.Registri(NReg.VA_C_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property PotenzaApparenteTrifase As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.VA_3PH_FL_LSW).Valore, Me.Registri(NReg.VA_3PH_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Power factor follows the same pattern at 78 to 85, decoded as a Single like the other
        ''' measurements.
        ''' </summary>
        Public ReadOnly Property CosFiFaseA As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_A_FL_LSW).Valore, Me.Registri(NReg.cosF_A_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CosFiFaseB As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_B_FL_LSW).Valore, Me.Registri(NReg.cosF_B_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CosFiFaseC As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_C_FL_LSW).Valore, Me.Registri(NReg.cosF_C_FL_MSW).Valore)
            End Get
        End Property
        Public ReadOnly Property CosFiTrifase As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.cosF_3PH_FL_LSW).Valore, Me.Registri(NReg.cosF_3PH_FL_MSW).Valore)
            End Get
        End Property
        ''' <summary>
        ''' Frequency reads LSW 87 then MSW 86.
        ''' </summary>
        Public ReadOnly Property Frequenza As Single
            Get
                Return Converter.Shorts_To_Single(Me.Registri(NReg.FREQ_FL_LSW).Valore, Me.Registri(NReg.FREQ_FL_MSW).Valore)
            End Get
        End Property

#End Region
        ''' <summary>
        ''' Two overloads share one name. The parameterless Function reads the flag and the Sub that
        ''' takes a Boolean sets it; VB picks between them by argument count.
        ''' </summary>
        Public Function ResetEnergia() As Boolean
            Return Me.mResetEnergia
        End Function

        Public Sub ResetEnergia(ByVal value As Boolean)
            Me.mResetEnergia = value
        End Sub


        ''' <summary>
        ''' Returns at once on Nothing. Otherwise it ends with ini on the same section that Carica
        ''' selected before calling it.
        ''' </summary>
        Private Sub readFromIni(ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim s As String = .Sezione
                .Sezione = s
            End With


        End Sub

        ''' <summary>
        ''' Mirrors readFromIni for saving and leaves ini on the section that Salva selected.
        ''' </summary>
        Private Sub writeToIni(ini As INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim s As String = .Sezione
                .Sezione = s
            End With
        End Sub

        ''' <summary>
        ''' The base load runs first. ini.Sezione is then set to the requested section, so the
        ''' class-specific read starts there wherever the base call left it. ini must not be
        ''' Nothing, because Sezione is set before readFromIni's own Nothing check.
        ''' </summary>
        Public Overrides Sub Carica(ini As INI, sezione As String)
            MyBase.Carica(ini, sezione)
            ini.Sezione = sezione
            Me.readFromIni(ini)

        End Sub


        ''' <summary>
        ''' The save mirrors Carica: base save first, then the section is reselected, then the
        ''' class-specific write. ini is dereferenced here, so it must not be Nothing.
        ''' </summary>
        Public Overrides Sub Salva(ini As INI, sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            Me.writeToIni(ini)

        End Sub

        ''' <summary>
        ''' Tells the base class which register index to use. It returns NReg.COMMAND, which is
        ''' index 36, as an Integer.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister As Integer
            Get
                Return NReg.COMMAND
            End Get
        End Property


    End Class
End Namespace
