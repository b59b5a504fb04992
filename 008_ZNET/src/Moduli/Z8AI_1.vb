' Drives an eight-channel analog input module through the inherited Registri table, laid out in
' NReg order. That order is status, eight measurements (CH1NM = 2 to CH8NM = 9), two system
' registers, and then one six-register block per channel starting at 12 (ISM, FSM, IST, FST,
' FLT_VALUE, FLAGS). Indexed properties take 0-based channels and validate them through
' checkChannel before touching any register. GetScalatura returns the IST/FST pair for a
' measurement register.
Imports Landador.Utility


Namespace Moduli

    Public Class Z8AI_1
        Inherits Modulo

        Public Enum NReg
            MACHINE_ID
            STATUS
            CH1NM
            CH2NM
            CH3NM
            CH4NM
            CH5NM
            CH6NM
            CH7NM
            CH8NM

            SYSTEM1
            SYSTEM2

            ISM1
            FSM1
            IST1
            FST1
            FLT_VALUE1
            FLAGS1

            ISM2
            FSM2
            IST2
            FST2
            FLT_VALUE2
            FLAGS2

            ISM3
            FSM3
            IST3
            FST3
            FLT_VALUE3
            FLAGS3

            ISM4
            FSM4
            IST4
            FST4
            FLT_VALUE4
            FLAGS4

            ISM5
            FSM5
            IST5
            FST5
            FLT_VALUE5
            FLAGS5

            ISM6
            FSM6
            IST6
            FST6
            FLT_VALUE6
            FLAGS6

            ISM7
            FSM7
            IST7
            FST7
            FLT_VALUE7
            FLAGS7

            ISM8
            FSM8
            IST8
            FST8
            FLT_VALUE8
            FLAGS8

            FIRMWARE_VERSION

        End Enum

        Public Const MIN_mV As Integer = -10000
        Public Const MAX_mV As Integer = 10000
        Public Const MIN_uA As Integer = -20000
        Public Const MAX_uA As Integer = 20000

        Public Const CHANNEL_NUMBER As Integer = 8

        ' *** EPROM ***
        Public Property RitardoComunicazione() As Integer
            Get
                ' SYSTEM2 packs the baud rate (HiByte) with RitardoComunicazione (LoByte). SYSTEM1
                ' packs the address (HiByte) with the parity (low two bits of LoByte).
                Return Registri(NReg.SYSTEM2).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSTEM2).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter keeps the LoByte bits above bit 1. Value must be 0 to 3, or it changes those
        ''' bits.
        ''' </summary>
        Public Property Parity() As Integer
            Get
                Return Registri(NReg.SYSTEM1).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim u As Integer = Registri(NReg.SYSTEM1).LoByte \ 4
                Registri(NReg.SYSTEM1).LoByte = (Value + (u * 4))
            End Set
        End Property

        ' *** STATUS Register ***
        Public ReadOnly Property StatusError(ByVal i As Integer) As Boolean
            Get
                ' i selects a STATUS flag directly, with no range check.
                Return Registri(NReg.STATUS)(i)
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
                Return Registri(NReg.SYSTEM1).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSTEM1).HiByte = Value
            End Set
        End Property
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.SYSTEM2).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SYSTEM2).HiByte = Value
            End Set
        End Property

        ' *** Configurazione ***
        Public Property ChActive(ByVal i As Integer) As Boolean
            Get
                ' Channel i's flags are at FLAGS1 (17) + 6 × i, so channel 0 uses 17 and channel 7
                ' uses 59. Flag 7 is ChActive and flag 0 is ChIsCurrent.
                checkChannel(i)

                Return Registri(NReg.FLAGS1 + (6 * i))(7)
            End Get
            Set(ByVal Value As Boolean)
                checkChannel(i)

                Registri(NReg.FLAGS1 + (6 * i))(7) = Value
            End Set
        End Property
        Public Property ChIsCurrent(ByVal i As Integer) As Boolean
            Get
                checkChannel(i)

                Return Registri(NReg.FLAGS1 + (6 * i))(0)
            End Get
            Set(ByVal Value As Boolean)
                checkChannel(i)

                Registri(NReg.FLAGS1 + (6 * i))(0) = Value
            End Set
        End Property
        ''' <summary>
        ''' Two-bit field at bits 2 and 3 of the channel flags.
        ''' </summary>
        Public Property TempoMisura(ByVal i As Integer) As Integer
            Get
                checkChannel(i)

                Return (Registri(NReg.FLAGS1 + (6 * i)).Valore >> 2) And 3
            End Get
            Set(ByVal Value As Integer)
                checkChannel(i)

                ' The setter derives the two flags from Value: 1 sets bit 2, 2 sets bit 3 and 3
                ' sets both. Zero or any other value clears both, so writing 5 reads back as 0.
                Registri(NReg.FLAGS1 + (6 * i))(2) = ((Value = 1) OrElse (Value = 3))
                Registri(NReg.FLAGS1 + (6 * i))(3) = ((Value = 2) OrElse (Value = 3))
            End Set
        End Property

        ' *** Scalatura ***
        Public Property ISM(ByVal i As Integer) As Int16
            Get
                ' Scaling registers are located from IST1 (14) + 6 × i: ISM is two before it, FSM
                ' one before and FST one after. Channel 2, for example, reads ISM at 24.
                checkChannel(i)

                Return Registri(NReg.IST1 - 2 + (6 * i)).Valore
            End Get
            Set(ByVal Value As Int16)
                checkChannel(i)

                Registri(NReg.IST1 - 2 + (6 * i)).Valore = Value
            End Set
        End Property
        Public Property FSM(ByVal i As Integer) As Int16
            Get
                checkChannel(i)

                Return Registri(NReg.IST1 - 1 + (6 * i)).Valore
            End Get
            Set(ByVal Value As Int16)
                checkChannel(i)

                Registri(NReg.IST1 - 1 + (6 * i)).Valore = Value
            End Set
        End Property
        Public Property IST(ByVal i As Integer) As Int16
            Get
                checkChannel(i)

                Return Registri(NReg.IST1 + (6 * i)).Valore
            End Get
            Set(ByVal Value As Int16)
                checkChannel(i)

                Registri(NReg.IST1 + (6 * i)).Valore = Value
            End Set
        End Property
        Public Property FST(ByVal i As Integer) As Int16
            Get
                checkChannel(i)

                Return Registri(NReg.IST1 + 1 + (6 * i)).Valore
            End Get
            Set(ByVal Value As Int16)
                checkChannel(i)

                Registri(NReg.IST1 + 1 + (6 * i)).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' Measurement of channel i comes from CH1NM + i, so channel 7 is register 9.
        ''' </summary>
        Public Property Measure(ByVal i As Integer) As Int16
            Get
                checkChannel(i)

                Return Registri(NReg.CH1NM + i).Valore
            End Get
            Set(ByVal Value As Int16)
                checkChannel(i)

                Registri(NReg.CH1NM + i).Valore = Value
            End Set
        End Property

        ''' <summary>
        ''' Guard shared by every indexed channel property. Valid channels are 0 to CHANNEL_NUMBER -
        ''' 1 (0 to 7), and anything else throws with the localised channel-number message.
        ''' </summary>
        Private Sub checkChannel(ByVal i As Integer)
            If (i < 0) Or (i > (CHANNEL_NUMBER - 1)) Then
                Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
            End If
        End Sub

        ' *** Scalatura ***
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            Dim numAna As Integer


            ' GetScalatura does its own range test rather than calling checkChannel, so bad input
            ' gives isOk False instead of an exception. For example, varNumber 9 (CH8NM) gives
            ' numAna 7 and reads IST8 (56) and FST8 (57).
            If (varNumber >= NReg.CH1NM) AndAlso (varNumber < (NReg.CH1NM + CHANNEL_NUMBER)) Then

                numAna = varNumber - NReg.CH1NM

                isOk = True
                valIS = Registri(NReg.IST1 + (6 * numAna)).Valore
                valFS = Registri(NReg.FST1 + (6 * numAna)).Valore
            Else
                isOk = False
                valIS = 0
                valFS = 0
            End If

        End Sub

    End Class

End Namespace
