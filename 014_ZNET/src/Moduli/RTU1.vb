' Describes a fixed-address module that uses the IIC protocol and exposes its registers as Boolean
' channels and one scaled reading. Address, register address and baud rate are constants, and
' their setters discard the value, so writing them has no effect. Each channel accessor checks its
' index range, then reads or writes one bit of a register chosen by an NReg member through
' Registri. ParametriStampa returns a new empty list on each call.
Imports ZNET.TestiNs

Namespace Moduli
    Public Class RTU1
        Inherits Modulo


#Region "New"
        Public Sub New()
            ' The protocol is fixed at construction; nothing else in the class changes it.
            mProtocollo = TipoProtocollo.IIC
        End Sub


#End Region

#Region " ParametriStampa "
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim a As New ArrayList
            Return a
        End Function
#End Region

#Region "Proprieta'"
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 10
            End Get
        End Property

        ''INDIRIZZO REGISTRO
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The getter always reports 80 and the setter does nothing, as with BaudRate and
                ' Indirizzo below.
                Return 80
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property
        ''BAUDRATE
        Public Overrides Property BaudRate() As Integer
            Get
                Return 9600
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property

        ''INDIRIZZO
        Public Overrides Property Indirizzo() As Integer
            Get
                Return 80
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property
        Default Public Property ValoreDO(ByVal i As Integer) As Boolean
            Get
                ' As the Default property, rtu(2) = True sets output channel 2. Valid channels are
                ' 0 to 3; anything else throws with the localized channel-number message.
                If i < 0 Or i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Return Registri(NReg.VAL_DO)(i)
            End Get
            Set(ByVal Value As Boolean)
                If i < 0 Or i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Registri(NReg.VAL_DO)(i) = Value
            End Set
        End Property

        Public ReadOnly Property StatoDI(ByVal i As Integer) As Boolean
            Get
                ' Input states are read from the STATUS register, not from SEL_DI, and only
                ' indices 0 to 7 are accepted; there is no setter.
                If i < 0 Or i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Return Registri(NReg.STATUS)(i)
            End Get
        End Property

        Public Property SelDI(ByVal i As Integer) As Boolean
            Get
                If i < 0 Or i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Return Registri(NReg.SEL_DI)(i)
            End Get
            Set(ByVal Value As Boolean)
                If i < 0 Or i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Registri(NReg.SEL_DI)(i) = Value
            End Set
        End Property

        Public Property SelDO(ByVal i As Integer) As Boolean
            Get
                If i < 0 Or i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Return Registri(NReg.SEL_DO)(i)
            End Get
            Set(ByVal Value As Boolean)
                If i < 0 Or i > 3 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
                Registri(NReg.SEL_DO)(i) = Value
            End Set
        End Property

        Public ReadOnly Property StatoModem() As Boolean
            Get
                ' StatoModem reads bit 7 and CmdModem bit 1 of the same MODEM register, so the
                ' command and the status never overwrite each other.
                Return Registri(NReg.MODEM)(7)
            End Get
        End Property

        Public Property CmdModem() As Boolean
            Get
                Return Registri(NReg.MODEM)(1)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.MODEM)(1) = Value
            End Set
        End Property

        Public ReadOnly Property PWRF() As Single
            Get
                ' The raw value is in tenths: a register value of 235 gives 23.5.
                Return Registri(NReg.MIS_PWRF).Valore / 10
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Members take implicit values from 0 in declaration order (STATUS is 20, VAL_DO 22, MODEM
        ''' 24), and those values select the register. Reordering or inserting a member therefore
        ''' moves every later register.
        ''' </summary>
        Public Enum NReg
            SEL_AI1
            SEL_AI2
            SEL_DI
            FILTER
            SEL_DO
            DURATA_DO1
            DURATA_DO2
            DURATA_DO3
            DURATA_DO4
            DURATA_PWRON
            MIS_AI1
            MIS_AI2
            MIS_DI1
            MIS_DI2
            MIS_DI3
            MIS_DI4
            MIS_DI5
            MIS_DI6
            MIS_DI7
            MIS_DI8
            STATUS
            VAL_PWM
            VAL_DO
            MIS_PWRF
            MODEM
        End Enum


    End Class

End Namespace
