' Exposes a four-channel analog input module as typed properties over the inherited Registri
' table. Each NReg member's position is its register index, from MACHINE_ID = 0 up to
' FIRMWARE_VERSION = 33. Configuration flags, serial address and baud rate, input types and
' per-channel scaling are read and written directly in those registers, so every property reflects
' whatever values the table currently holds. GetScalatura maps a channel measurement register to
' its IST/FST scaling pair for callers working through the base Modulo.
Imports Landador.Utility


Namespace Moduli

    Public Class Z4AI_1
        Inherits Modulo


        Public Enum NReg
            MACHINE_ID
            BAUDRATE
            EPRFLG
            INFILT1
            INFILT2
            INFILT3
            INFILT4
            FSCALE1
            FSCALE2
            FSCALE3
            FSCALE4
            ISCALE1
            ISCALE2
            ISCALE3
            ISCALE4
            STATUS

            CHANNEL1
            CHANNEL2
            CHANNEL3
            CHANNEL4

            ADC_CH1
            ADC_CH2
            ADC_CH3
            ADC_CH4

            IN_TYPE
            FST1
            FST2
            FST3
            FST4

            IST1
            IST2
            IST3
            IST4

            FIRMWARE_VERSION
        End Enum

        Public Const MIN_mV As Integer = -10000
        Public Const MAX_mV As Integer = 10000
        Public Const MIN_uA As Integer = 0
        Public Const MAX_uA As Integer = 20000

        ' *** EPROM ***
        Public Property NewMode() As Boolean
            Get
                ' NewMode, SampleSpeed, RitardoRisposta, ParityAttiva and ParityDispari all share
                ' the EPRFLG register, each at its own flag index from 0 to 4, so writing one
                ' property leaves the others untouched.
                Return Registri(NReg.EPRFLG)(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(0) = Value
            End Set
        End Property
        ''' <summary>
        ''' Exposes flag 1 as 0 or 1. The setter stores any nonzero Value as set, so writing 2 reads
        ''' back as 1.
        ''' </summary>
        Public Property SampleSpeed() As Integer
            Get
                If Registri(NReg.EPRFLG)(1) = True Then
                    Return 1
                Else
                    Return 0
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.EPRFLG)(1) = False
                Else
                    Registri(NReg.EPRFLG)(1) = True
                End If
            End Set
        End Property
        Public Property RitardoRisposta() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(2)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(2) = Value
            End Set
        End Property
        Public Property ParityAttiva() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(3)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(3) = Value
            End Set
        End Property
        Public Property ParityDispari() As Boolean
            Get
                Return Registri(NReg.EPRFLG)(4)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG)(4) = Value
            End Set
        End Property

        ' *** STATUS Register ***
        Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
            Get
                ' Overflow and underflow flags for channel i are interleaved from index 6: i = 0
                ' uses flags 6 and 7, and i = 3 uses 12 and 13. The value of i is not
                ' range-checked.
                Return Registri(NReg.STATUS)(6 + 2 * i)
            End Get
        End Property
        Public ReadOnly Property StatusErrInputUnderflow(ByVal i As Integer) As Boolean
            Get
                Return Registri(NReg.STATUS)(7 + 2 * i)
            End Get
        End Property

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return NReg.STATUS
            End Get
        End Property

        ' *** Registro di Comunicazione ***
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' Address and baud rate are packed into one register, the address in LoByte and
                ' the baud rate in HiByte, so both setters modify the same register.
                Return Registri(NReg.BAUDRATE).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDRATE).LoByte = Value
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDRATE).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDRATE).HiByte = Value
            End Set
        End Property

        ' *** InType ***
        Public Property InType(ByVal i As Integer) As Integer
            Get
                If Registri(NReg.IN_TYPE)(i) = True Then
                    Return 1
                Else
                    Return 0
                End If
            End Get
            Set(ByVal Value As Integer)
                ' Unlike the getter, the setter does not normalise Value to 0 or 1 before writing
                ' the flag at index i.
                Registri(NReg.IN_TYPE)(i) = Value
            End Set
        End Property

        ' *** Scalatura ***
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            Dim numAna As Integer


            ' Only CHANNEL1 to CHANNEL4 (indexes 16 to 19) have scaling. For example, varNumber 18
            ' gives numAna 2, which reads IST3 (index 31) and FST3 (index 27). Any other register
            ' reports isOk False with both limits at zero.
            If (varNumber >= NReg.CHANNEL1) AndAlso (varNumber < (NReg.CHANNEL1 + 4)) Then

                numAna = varNumber - NReg.CHANNEL1

                isOk = True
                valIS = Registri(NReg.IST1 + numAna).Valore
                valFS = Registri(NReg.FST1 + numAna).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If

        End Sub

    End Class

End Namespace
