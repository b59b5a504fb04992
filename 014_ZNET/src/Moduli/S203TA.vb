' Presents a metering module's numbered 16-bit registers as typed .NET properties, reading and
' writing the inherited Registri collection through positions named by the nested NReg enum.
' Settings are packed into single registers as high/low bytes or single bits, while each
' measurement is stored as a 32-bit value split across two consecutive registers and rejoined with
' the Landador converter helpers. Status flags are read-only bit views of the STATUS register, and
' a second block of single-register values sits after the split-word measurements. Loading and
' saving chain to the Modulo base first, then select this module's section and run local INI
' helpers that restore the section cursor when they finish.
Imports Landador
Imports Landador.Utils.Converter

Namespace Moduli
    ''' <summary>
    ''' Every property below reads or writes Registri directly, so nothing is cached except
    ''' mResetEnergia; values reflect whatever Registri holds at the moment of the call.
    ''' </summary>
    Public Class S203TA
        Inherits ZNET.Moduli.Modulo

#Region " Metodi e proprietà pubbliche "

        ''' <summary>
        ''' Uses only the high byte of register 10 (ADDR_PARITY); the low byte of the same register
        ''' belongs to Parità, so writing one leaves the other intact. With VB's default overflow
        ''' checking, CByte throws OverflowException for values outside 0–255.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri.Registro(NReg.ADDR_PARITY).HiByte
            End Get
            Set(ByVal value As Integer)
                Registri.Registro(NReg.ADDR_PARITY).HiByte = CByte(value)
            End Set
        End Property

        ''' <summary>
        ''' The getter keeps only the low byte modulo 4, so results are 0–3 (a stored low byte of 6
        ''' reads back as 2). The setter stores the whole byte, so any value from 0 to 255 is
        ''' accepted.
        ''' </summary>
        Public Property [Parità]() As Integer
            Get
                Return Registri.Registro(NReg.ADDR_PARITY).LoByte Mod 4
            End Get
            Set(ByVal value As Integer)
                Registri.Registro(NReg.ADDR_PARITY).LoByte = CByte(value)
            End Set
        End Property

        ''' <summary>
        ''' Raw high byte of register 11 (BAUDR_ANSDEL), returned as 0–255 without any conversion;
        ''' the low byte of the same register is RitardoComunicazione.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri.Registro(NReg.BAUDR_ANSDEL).HiByte
            End Get
            Set(ByVal value As Integer)
                Registri.Registro(NReg.BAUDR_ANSDEL).HiByte = CByte(value)
            End Set
        End Property

        ''' <summary>
        ''' Low byte of register 11; writing it leaves BaudRate in the high byte unchanged.
        ''' </summary>
        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri.Registro(NReg.BAUDR_ANSDEL).LoByte
            End Get
            Set(ByVal value As Integer)
                Registri.Registro(NReg.BAUDR_ANSDEL).LoByte = CByte(value)
            End Set
        End Property

        ''' <summary>
        ''' Single flag at index 15 - 5 = 10 of register 1 (CHECK_TA). The 15 - n form used in this
        ''' class counts n down from index 15, so n = 0 is index 15 and n = 15 is index 0.
        ''' </summary>
        Public Property IsTACompensato() As Boolean
            Get
                Return Registri.Registro(NReg.CHECK_TA)(15 - 5)
            End Get
            Set(ByVal value As Boolean)
                Registri.Registro(NReg.CHECK_TA)(15 - 5) = value
            End Set
        End Property

        ''' <summary>
        ''' Occupies the whole of register 2. CShort throws OverflowException for values outside
        ''' -32768 to 32767 instead of truncating them.
        ''' </summary>
        Public Property FaseRitrasmessa() As Integer
            Get
                Return Registri.Registro(NReg.PHASE_RETR).Valore
            End Get
            Set(ByVal value As Integer)
                Registri.Registro(NReg.PHASE_RETR).Valore = CShort(value)
            End Set
        End Property

        ''' <summary>
        ''' A 32-bit value spread over registers 3 (I_PRIM_FL_MSW) and 4 (I_PRIM_FL_LSW). The getter
        ''' passes the LSW register first to Shorts_To_Single, and the setter splits the value with
        ''' LoShort/HiShort into that same pair, so a value written here reads back from the same
        ''' two registers.
        ''' </summary>
        Public Property CorrenteNominaleTA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.I_PRIM_FL_LSW).Valore, Registri.Registro(NReg.I_PRIM_FL_MSW).Valore)
            End Get
            Set(ByVal value As Single)
                Registri.Registro(NReg.I_PRIM_FL_LSW).Valore = LoShort(value)
                Registri.Registro(NReg.I_PRIM_FL_MSW).Valore = HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Same split layout as CorrenteNominaleTA, using registers 5 (MSW) and 6 (LSW).
        ''' </summary>
        Public Property ValoreMinimoRitrasmesso() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.MINOUT_FL_LSW).Valore, Registri.Registro(NReg.MINOUT_FL_MSW).Valore)
            End Get
            Set(ByVal value As Single)
                Registri.Registro(NReg.MINOUT_FL_LSW).Valore = LoShort(value)
                Registri.Registro(NReg.MINOUT_FL_MSW).Valore = HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Same split layout, using registers 7 (MSW) and 8 (LSW).
        ''' </summary>
        Public Property ValoreMassimoRitrasmesso() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.MAXOUT_FL_LSW).Valore, Registri.Registro(NReg.MAXOUT_FL_MSW).Valore)
            End Get
            Set(ByVal value As Single)
                Registri.Registro(NReg.MAXOUT_FL_LSW).Valore = LoShort(value)
                Registri.Registro(NReg.MAXOUT_FL_MSW).Valore = HiShort(value)
            End Set
        End Property

        ''' <summary>
        ''' Flag at index 15 of register 9 (CHECK_FREQ), the position the 15 - n pattern gives for n
        ''' = 0.
        ''' </summary>
        Public Property IsFreqCompensata() As Boolean
            Get
                Return Registri.Registro(NReg.CHECK_FREQ)(15)
            End Get
            Set(ByVal value As Boolean)
                Registri.Registro(NReg.CHECK_FREQ)(15) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads index 15 of register 13 (STATUS). This and the next four flags have no setter, so
        ''' the status word can change only through Registri itself.
        ''' </summary>
        Public ReadOnly Property IsSaveError() As Boolean
            Get
                Return Registri.Registro(NReg.STATUS)(15)
            End Get
        End Property

        ''' <summary>
        ''' Returns the negation of index 15 - 9 = 6 of STATUS, so a cleared bit yields True and a
        ''' set bit yields False.
        ''' </summary>
        Public ReadOnly Property IsBCInverted() As Boolean
            Get
                Return Not Registri.Registro(NReg.STATUS)(15 - 9)
            End Get
        End Property

        ''' <summary>
        ''' IsVCok, IsVBok and IsVAok read indices 5, 4 and 3 of STATUS (15 minus 10, 11 and 12)
        ''' without negation.
        ''' </summary>
        Public ReadOnly Property IsVCok() As Boolean
            Get
                Return Registri.Registro(NReg.STATUS)(15 - 10)
            End Get
        End Property

        Public ReadOnly Property IsVBok() As Boolean
            Get
                Return Registri.Registro(NReg.STATUS)(15 - 11)
            End Get
        End Property

        Public ReadOnly Property IsVAok() As Boolean
            Get
                Return Registri.Registro(NReg.STATUS)(15 - 12)
            End Get
        End Property

        ''' <summary>
        ''' Reads registers 15 (LSW) and 14 (MSW). Every read-only measurement from here through
        ''' EnergiaAttivaTrifase follows this pattern, with phases A, B and C and then the
        ''' three-phase value at consecutive register pairs.
        ''' </summary>
        Public ReadOnly Property TensioneFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VRMS_A_FL_LSW).Valore, Registri.Registro(NReg.VRMS_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property TensioneFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VRMS_B_FL_LSW).Valore, Registri.Registro(NReg.VRMS_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property TensioneFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VRMS_C_FL_LSW).Valore, Registri.Registro(NReg.VRMS_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property TensioneMedia() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VRMS_3PH_FL_LSW).Valore, Registri.Registro(NReg.VRMS_3PH_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' The current block starts at register 22, directly after the voltage block ends at
        ''' register 21.
        ''' </summary>
        Public ReadOnly Property CorrenteFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.IRMS_A_FL_LSW).Valore, Registri.Registro(NReg.IRMS_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CorrenteFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.IRMS_B_FL_LSW).Valore, Registri.Registro(NReg.IRMS_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CorrenteFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.IRMS_C_FL_LSW).Valore, Registri.Registro(NReg.IRMS_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CorrenteMedia() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.IRMS_3PH_FL_LSW).Valore, Registri.Registro(NReg.IRMS_3PH_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' Active power occupies registers 30–37. Reactive power (38–45), apparent power (46–53)
        ''' and cos φ (54–61) follow in the same four-pair order.
        ''' </summary>
        Public ReadOnly Property PotenzaAttivaFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.WATT_A_FL_LSW).Valore, Registri.Registro(NReg.WATT_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaAttivaFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.WATT_B_FL_LSW).Valore, Registri.Registro(NReg.WATT_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaAttivaFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.WATT_C_FL_LSW).Valore, Registri.Registro(NReg.WATT_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaAttivaTrifase() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.WATT_3PH_FL_LSW).Valore, Registri.Registro(NReg.WATT_3PH_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaReattivaFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VAR_A_FL_LSW).Valore, Registri.Registro(NReg.VAR_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaReattivaFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VAR_B_FL_LSW).Valore, Registri.Registro(NReg.VAR_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaReattivaFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VAR_C_FL_LSW).Valore, Registri.Registro(NReg.VAR_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaReattivaTrifase() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VAR_3PH_FL_LSW).Valore, Registri.Registro(NReg.VAR_3PH_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaApparenteFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VA_A_FL_LSW).Valore, Registri.Registro(NReg.VA_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaApparenteFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VA_B_FL_LSW).Valore, Registri.Registro(NReg.VA_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaApparenteFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VA_C_FL_LSW).Valore, Registri.Registro(NReg.VA_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property PotenzaApparenteTrifase() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.VA_3PH_FL_LSW).Valore, Registri.Registro(NReg.VA_3PH_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CosFiFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.cosF_A_FL_LSW).Valore, Registri.Registro(NReg.cosF_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CosFiFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.cosF_B_FL_LSW).Valore, Registri.Registro(NReg.cosF_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CosFiFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.cosF_C_FL_LSW).Valore, Registri.Registro(NReg.cosF_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property CosFiTrifase() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.cosF_3PH_FL_LSW).Valore, Registri.Registro(NReg.cosF_3PH_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' The only single-pair quantity in the measurement block, at registers 62 (MSW) and 63
        ''' (LSW), between the cos φ and energy blocks.
        ''' </summary>
        Public ReadOnly Property Frequenza() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.FREQ_FL_LSW).Valore, Registri.Registro(NReg.FREQ_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' Energy occupies registers 64–71 and closes the split-word measurement block.
        ''' </summary>
        Public ReadOnly Property EnergiaAttivaFaseA() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.ENER_A_FL_LSW).Valore, Registri.Registro(NReg.ENER_A_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property EnergiaAttivaFaseB() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.ENER_B_FL_LSW).Valore, Registri.Registro(NReg.ENER_B_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property EnergiaAttivaFaseC() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.ENER_C_FL_LSW).Valore, Registri.Registro(NReg.ENER_C_FL_MSW).Valore)
            End Get
        End Property

        Public ReadOnly Property EnergiaAttivaTrifase() As Single
            Get
                Return Shorts_To_Single(Registri.Registro(NReg.ENER_3PH_FL_LSW).Valore, Registri.Registro(NReg.ENER_3PH_FL_MSW).Valore)
            End Get
        End Property

        ''' <summary>
        ''' The single-register values are returned as the raw Valore of one register with no word
        ''' combining. They are widened to the declared return type (Integer here, Single for the
        ''' phases and averages that follow) without any scaling factor.
        ''' </summary>
        Public ReadOnly Property TensioneScalataFaseA() As Integer
            Get
                Return Registri.Registro(NReg.VRMS_A_INT).Valore
            End Get
        End Property

        Public ReadOnly Property TensioneScalataFaseB() As Single
            Get
                Return Registri.Registro(NReg.VRMS_B_INT).Valore
            End Get
        End Property

        Public ReadOnly Property TensioneScalataFaseC() As Single
            Get
                Return Registri.Registro(NReg.VRMS_C_INT).Valore
            End Get
        End Property

        Public ReadOnly Property TensioneScalataMedia() As Single
            Get
                Return Registri.Registro(NReg.VRMS_3PH_INT).Valore
            End Get
        End Property

        Public ReadOnly Property CorrenteScalataFaseA() As Single
            Get
                Return Registri.Registro(NReg.IRMS_A_INT).Valore
            End Get
        End Property

        Public ReadOnly Property CorrenteScalataFaseB() As Single
            Get
                Return Registri.Registro(NReg.IRMS_B_INT).Valore
            End Get
        End Property

        Public ReadOnly Property CorrenteScalataFaseC() As Single
            Get
                Return Registri.Registro(NReg.IRMS_C_INT).Valore
            End Get
        End Property

        Public ReadOnly Property CorrenteScalataMedia() As Single
            Get
                Return Registri.Registro(NReg.IRMS_3PH_INT).Valore
            End Get
        End Property

        ''' <summary>
        ''' Register 96 (RETRANS_INT), the highest position in NReg, returned as a raw integer.
        ''' </summary>
        Public ReadOnly Property GrandezzaRitrasmessa() As Integer
            Get
                Return Registri.Registro(NReg.RETRANS_INT).Valore
            End Get
        End Property

        ''' <summary>
        ''' Overrides the base member with a fixed 12, the number NReg assigns to RESET_ZERO_ENER.
        ''' The status flags above read NReg.STATUS, which is 13.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 12
            End Get
        End Property

        ''' <summary>
        ''' An in-memory flag only; nothing in this class copies it into a register or persists it
        ''' through Salva.
        ''' </summary>
        Private mResetEnergia As Boolean = False
        ''' <summary>
        ''' The Function and Sub share a name but differ in parameters, so VB resolves them as
        ''' overloads: the call without arguments reads the flag and the call with a Boolean sets
        ''' it.
        ''' </summary>
        Public Function ResetEnergia() As Boolean
            Return mResetEnergia
        End Function

        Public Sub ResetEnergia(ByVal value As Boolean)
            mResetEnergia = value
        End Sub

#Region " Sottotipi "
        ''' <summary>
        ''' Register positions used as keys into Registri. Each split-word value takes two
        ''' consecutive positions with the MSW first, so each *_LSW is defined as its MSW + 1 to
        ''' keep the pair adjacent.
        ''' </summary>
        Enum NReg As Integer
            MACHINE_ID = 0
            CHECK_TA = 1
            PHASE_RETR = 2

            ''' <summary>
            ''' Positions 3–8 hold three split-word settings. Positions 9–13 are single-register
            ''' configuration and status words.
            ''' </summary>
            I_PRIM_FL_MSW = 3
            I_PRIM_FL_LSW = I_PRIM_FL_MSW + 1

            MINOUT_FL_MSW = 5
            MINOUT_FL_LSW = MINOUT_FL_MSW + 1

            MAXOUT_FL_MSW = 7
            MAXOUT_FL_LSW = MAXOUT_FL_MSW + 1

            CHECK_FREQ = 9
            ADDR_PARITY = 10
            BAUDR_ANSDEL = 11
            RESET_ZERO_ENER = 12
            STATUS = 13

            ''' <summary>
            ''' Measurement pairs run continuously from 14 to 71, giving 29 pairs in the order
            ''' voltage, current, active, reactive, apparent, cos φ, frequency, energy.
            ''' </summary>
            VRMS_A_FL_MSW = 14
            VRMS_A_FL_LSW = VRMS_A_FL_MSW + 1
            VRMS_B_FL_MSW = 16
            VRMS_B_FL_LSW = VRMS_B_FL_MSW + 1
            VRMS_C_FL_MSW = 18
            VRMS_C_FL_LSW = VRMS_C_FL_MSW + 1
            VRMS_3PH_FL_MSW = 20
            VRMS_3PH_FL_LSW = VRMS_3PH_FL_MSW + 1

            IRMS_A_FL_MSW = 22
            IRMS_A_FL_LSW = IRMS_A_FL_MSW + 1
            IRMS_B_FL_MSW = 24
            IRMS_B_FL_LSW = IRMS_B_FL_MSW + 1
            IRMS_C_FL_MSW = 26
            IRMS_C_FL_LSW = IRMS_C_FL_MSW + 1
            IRMS_3PH_FL_MSW = 28
            IRMS_3PH_FL_LSW = IRMS_3PH_FL_MSW + 1

            WATT_A_FL_MSW = 30
            WATT_A_FL_LSW = WATT_A_FL_MSW + 1
            WATT_B_FL_MSW = 32
            WATT_B_FL_LSW = WATT_B_FL_MSW + 1
            WATT_C_FL_MSW = 34
            WATT_C_FL_LSW = WATT_C_FL_MSW + 1
            WATT_3PH_FL_MSW = 36
            WATT_3PH_FL_LSW = WATT_3PH_FL_MSW + 1


            VAR_A_FL_MSW = 38
            VAR_A_FL_LSW = VAR_A_FL_MSW + 1
            VAR_B_FL_MSW = 40
            VAR_B_FL_LSW = VAR_B_FL_MSW + 1
            VAR_C_FL_MSW = 42
            VAR_C_FL_LSW = VAR_C_FL_MSW + 1
            VAR_3PH_FL_MSW = 44
            VAR_3PH_FL_LSW = VAR_3PH_FL_MSW + 1

            VA_A_FL_MSW = 46
            VA_A_FL_LSW = VA_A_FL_MSW + 1
            VA_B_FL_MSW = 48
            VA_B_FL_LSW = VA_B_FL_MSW + 1
            VA_C_FL_MSW = 50
            VA_C_FL_LSW = VA_C_FL_MSW + 1
            VA_3PH_FL_MSW = 52
            VA_3PH_FL_LSW = VA_3PH_FL_MSW + 1

            cosF_A_FL_MSW = 54
            cosF_A_FL_LSW = cosF_A_FL_MSW + 1
            cosF_B_FL_MSW = 56
            cosF_B_FL_LSW = cosF_B_FL_MSW + 1
            cosF_C_FL_MSW = 58
            cosF_C_FL_LSW = cosF_C_FL_MSW + 1
            cosF_3PH_FL_MSW = 60
            cosF_3PH_FL_LSW = cosF_3PH_FL_MSW + 1

            FREQ_FL_MSW = 62
            FREQ_FL_LSW = FREQ_FL_MSW + 1

            ENER_A_FL_MSW = 64
            ENER_A_FL_LSW = ENER_A_FL_MSW + 1
            ENER_B_FL_MSW = 66
            ENER_B_FL_LSW = ENER_B_FL_MSW + 1
            ENER_C_FL_MSW = 68
            ENER_C_FL_LSW = ENER_C_FL_MSW + 1
            ENER_3PH_FL_MSW = 70
            ENER_3PH_FL_LSW = ENER_3PH_FL_MSW + 1


            ''' <summary>
            ''' Positions 72–96 take one register each and repeat the quantity order of the
            ''' split-word block (without frequency and energy), ending with RETRANS_INT.
            ''' </summary>
            VRMS_A_INT = 72
            VRMS_B_INT = 73
            VRMS_C_INT = 74
            VRMS_3PH_INT = 75

            IRMS_A_INT = 76
            IRMS_B_INT = 77
            IRMS_C_INT = 78
            IRMS_3PH_INT = 79

            WATT_A_INT = 80
            WATT_B_INT = 81
            WATT_C_INT = 82
            WATT_3PH_INT = 83

            VAR_A_INT = 84
            VAR_B_INT = 85
            VAR_C_INT = 86
            VAR_3PH_INT = 87

            VA_A_INT = 88
            VA_B_INT = 89
            VA_C_INT = 90
            VA_3PH_INT = 91

            cosF_A_INT = 92
            cosF_B_INT = 93
            cosF_C_INT = 94
            cosF_3PH_INT = 95

            RETRANS_INT = 96
        End Enum
#End Region

#End Region

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList

            Dim output As New ArrayList

            Return output

        End Function

#Region "Carica/Salva"

        ''' <summary>
        ''' Returns at once for a null INI. Otherwise it saves the current section and restores it
        ''' in Finally, so whatever runs inside the Try leaves the caller's section selected; any
        ''' exception is swallowed by the Catch.
        ''' </summary>
        Private Sub readFromIni(ByVal ini As Configurazione.INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim idx = .Sezione
                Try
                Catch ex As Exception
                Finally : .Sezione = idx
                End Try
            End With
        End Sub

        ''' <summary>
        ''' Same save-and-restore of Sezione as readFromIni. There is no Catch here, so exceptions
        ''' reach Salva, but the section is still restored before they do.
        ''' </summary>
        Private Sub writeToIni(ByVal ini As Configurazione.INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim idx = .Sezione
                Try
                Finally : .Sezione = idx
                End Try
            End With
        End Sub

#Region " Interface "

        ''' <summary>
        ''' The base class loads first. Sezione is then set again so readFromIni reads this module's
        ''' section no matter where the base call left the cursor.
        ''' </summary>
        Public Overrides Sub Carica(ByVal ini As Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub
        ''' <summary>
        ''' Delegates to the three-argument overload with oldZNET set to False.
        ''' </summary>
        Public Overrides Sub Carica(ByVal ini As Configurazione.INI, ByVal sezione As String)
            Call Carica(ini, sezione, False)
        End Sub

        ''' <summary>
        ''' Mirrors Carica: the base saves first, then the section is reselected before writeToIni
        ''' runs.
        ''' </summary>
        Public Overrides Sub Salva(ByVal ini As Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub

#End Region

#End Region

    End Class

End Namespace
