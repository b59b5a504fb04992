' Describes a second fixed-address IIC module with the same channel layout as RTU1 but address 82.
' Address, register address and baud rate are constants whose setters discard the value. Output,
' input and selection channels are range-checked and mapped to bits of registers picked by NReg
' through Registri. Unlike RTU1 it has no modem or power reading, and its NReg list stops at
' VAL_DO.
Imports ZNET.TestiNs

Namespace Moduli
    Public Class RTU2
        Inherits Modulo


#Region "New"
        Public Sub New()
            ' The protocol is set once here and not changed anywhere else in the class.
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

        'INDIRIZZO REGISTRO
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' Register address and address are both the constant 82; writes to either are
                ' ignored.
                Return 82
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property
        'BAUDRATE
        Public Overrides Property BaudRate() As Integer
            Get
                Return 9600
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property
        'INDIRIZZO
        Public Overrides Property Indirizzo() As Integer
            Get
                Return 82
            End Get
            Set(ByVal Value As Integer)
                'nihil
            End Set
        End Property
        Default Public Property ValoreDO(ByVal i As Integer) As Boolean
            Get
                ' As the Default property, rtu(0) reads output channel 0. Indices outside 0 to 3
                ' throw with the localized channel-number message.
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
                ' Input states come from the STATUS register, channels 0 to 7 only.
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


#End Region

        ''' <summary>
        ''' Implicit values run from 0 (SEL_AI1) to 22 (VAL_DO). They match RTU1's numbering up to
        ''' that point, so both classes reach STATUS at 20 and VAL_DO at 22.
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
        End Enum


    End Class

End Namespace
