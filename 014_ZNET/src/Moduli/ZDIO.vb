' Models a ZDIO digital I/O module on top of Modulo, exposing its ten registers as typed
' properties. Operating mode and alarm delay are two-bit fields at the top of the DIPSWITCHES
' register, rewritten by masking the other bits back in. Inputs and outputs are single bits of the
' INPUTS and OUTPUTS registers, the delay registers hold tenths that are divided by 10, and
' address/parity and baud rate/delay each share one register.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections

Namespace Moduli
    Public Class ZDIO
        Inherits Modulo
        ''' <summary>
        ''' The two-bit mode in bits 14-15 of DIPSWITCHES; ValvolaMotorizzata (3) doubles as the
        ''' mask in Mode.
        ''' </summary>
        Public Enum Modes
            IO = 0
            ValvolaPneumatica
            Motore
            ValvolaMotorizzata
        End Enum

        Public Enum NReg
            MTYPEVERS = 0                   ' regC1
            DIPSWITCHES                     ' regC2
            RITARDO_DSW                     ' regC3
            RITARDO_MOTORE                  ' regC4
            RITARDO_VAL_PNEUMATICA          ' regC5
            RITARDO_VAL_MOT                 ' regC6
            ADDR_PARITY                     ' regC7
            BAUDR_DELAY                     ' regC8
            INPUTS                          ' regC9
            OUTPUTS                         ' regC10
        End Enum

        ''' <summary>
        ''' The two-bit alarm delay in bits 12-13 of DIPSWITCHES; Lungo (3) doubles as the mask in
        ''' RitardoAllarme.
        ''' </summary>
        Public Enum TipoRitardoAllarme
            EEPROM = 0
            Breve
            Medio
            Lungo
        End Enum

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            ' Returns Nothing rather than a list, so callers must handle a missing list.
            Return Nothing
        End Function

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Reports the index of ADDR_PARITY (6) as the status register.
                Return NReg.ADDR_PARITY
            End Get
        End Property


        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Registri(NReg.ADDR_PARITY).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.ADDR_PARITY).HiByte = Value
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR_DELAY).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR_DELAY).HiByte = Value
            End Set
        End Property


        Public Property Parità() As Integer
            Get
                ' Parity is the low two bits of the ADDR_PARITY low byte.
                Return Registri(NReg.ADDR_PARITY).LoByte And 3
            End Get
            Set(ByVal Value As Integer)
                ' Only the masked value is written, so the other six bits of the low byte are
                ' cleared; 6 is stored as 2.
                Me.Registri(NReg.ADDR_PARITY).LoByte = (Value And 3)
            End Set
        End Property

        Public Property RitardoComunicazione() As Integer

            Get
                Return Registri(NReg.BAUDR_DELAY).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR_DELAY).LoByte = Value
            End Set
        End Property

        Public Property Output2() As Boolean

            Get
                ' Output numbers run against bit order: Output2 is bit 0, Output1 bit 1 and the
                ' panel LED bit 2.
                Return Registri(NReg.OUTPUTS)(0)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.OUTPUTS)(0) = Value
            End Set
        End Property

        Public Property Output1() As Boolean
            Get
                Return Registri(NReg.OUTPUTS)(1)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.OUTPUTS)(1) = Value
            End Set
        End Property

        Public Property LEDAllarmePannello() As Boolean
            Get
                Return Registri(NReg.OUTPUTS)(2)
            End Get
            Set(ByVal Value As Boolean)
                Me.Registri(NReg.OUTPUTS)(2) = Value
            End Set
        End Property

        Public ReadOnly Property Input6() As Boolean
            Get
                ' Inputs occupy bits 10 to 15 in reverse: Input6 is bit 10 and Input1 bit 15.
                Return Registri(NReg.INPUTS)(10)
            End Get
        End Property

        Public ReadOnly Property Input5() As Boolean
            Get
                Return Registri(NReg.INPUTS)(11)
            End Get
        End Property

        Public ReadOnly Property Input4() As Boolean
            Get
                Return Registri(NReg.INPUTS)(12)
            End Get
        End Property

        Public ReadOnly Property Input3() As Boolean
            Get
                Return Registri(NReg.INPUTS)(13)
            End Get
        End Property

        Public ReadOnly Property Input2() As Boolean
            Get
                Return Registri(NReg.INPUTS)(14)
            End Get
        End Property

        Public ReadOnly Property Input1() As Boolean
            Get
                Return Registri(NReg.INPUTS)(15)
            End Get
        End Property

        Public Property Mode() As Modes
            Get
                ' Valore is signed, so the shift copies the sign bit; the And with 3 keeps just
                ' bits 14-15.
                Return (Registri(NReg.DIPSWITCHES).Valore >> 14) And Modes.ValvolaMotorizzata
            End Get
            Set(ByVal Value As Modes)
                ' Motore (2) becomes &H8000; the low 14 bits are kept from the current value and
                ' the result is written unsigned so bit 15 can be set.
                Dim m As Integer = (Value << 14)
                Dim vPrec As Integer = Me.Registri(NReg.DIPSWITCHES).Valore And &H3FFF
                Me.Registri(NReg.DIPSWITCHES).ValoreUnsigned = vPrec Or m
            End Set
        End Property

        Public Property RitardoAllarme() As TipoRitardoAllarme
            Get
                ' Same scheme as Mode, for bits 12-13.
                Return (Registri(NReg.DIPSWITCHES).Valore >> 12) And TipoRitardoAllarme.Lungo
            End Get
            Set(ByVal Value As TipoRitardoAllarme)
                Dim m As Integer = (Value << 12)
                ' &HCFFF clears only bits 12-13, keeping the mode bits and the low twelve bits.
                Dim vPrec As Integer = Me.Registri(NReg.DIPSWITCHES).Valore And &HCFFF
                Me.Registri(NReg.DIPSWITCHES).ValoreUnsigned = vPrec Or m
            End Set
        End Property

        Public ReadOnly Property RitardoDSW() As Single
            Get
                ' Delay registers hold tenths, so a register of 15 reads as 1.5.
                Return Registri(NReg.RITARDO_DSW).Valore / 10.0F
            End Get
        End Property

        Public Property RitardoMotore() As Single
            Get
                Return Registri(NReg.RITARDO_MOTORE).Valore / 10.0F
            End Get
            Set(ByVal Value As Single)
                ' CShort rounds ties to even, so 0.25 becomes 2.5, then 2, and reads back as 0.2;
                ' the two setters below behave the same.
                Me.Registri(NReg.RITARDO_MOTORE).Valore = CShort(Value * 10.0F)
            End Set
        End Property
        Public Property RitardoValPneumatica() As Single
            Get
                Return Registri(NReg.RITARDO_VAL_PNEUMATICA).Valore / 10.0F
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.RITARDO_VAL_PNEUMATICA).Valore = CShort(Value * 10.0F)
            End Set
        End Property
        Public Property RitardoValMot() As Single
            Get
                Return Registri(NReg.RITARDO_VAL_MOT).Valore / 10.0F
            End Get
            Set(ByVal Value As Single)
                Me.Registri(NReg.RITARDO_VAL_MOT).Valore = CShort(Value * 10.0F)
            End Set
        End Property

    End Class

End Namespace
